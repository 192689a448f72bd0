''' <summary>
''' Windows service whose start routine connects over TCP/IP to a terminal at the "TerminalIP" app
''' setting (port 4370), reads its firmware version, and writes "Connected." to the Application
''' event log only when both SDK calls return 0. The connection is then closed, and any exception
''' text goes to the same log. Stopping does nothing.
''' </summary>
Public Class Service1
    Protected Overrides Sub OnStart(ByVal args() As String)
        Dim firmwareVersion As String = ""
        Try
            Dim bioBridge As BioBridgeSDK.BioBridgeSDKX = New BioBridgeSDK.BioBridgeSDKXClass
            ' A return value of 0 is taken as success; any other value skips straight to
            ' Disconnect.
            If bioBridge.Connect_TCPIP("", 1, System.Configuration.ConfigurationManager.AppSettings("TerminalIP"), 4370, 0) = 0 Then

                If bioBridge.GetFirmwareVersion(1, firmwareVersion) = 0 Then
                    WriteEventLog("Connected.")
                End If
            End If
            bioBridge.Disconnect()
        Catch ex As Exception
            WriteEventLog(ex.ToString)
        End Try
    End Sub

    Protected Overrides Sub OnStop()
    End Sub

    Protected Sub WriteEventLog(ByVal message As String)
        Dim appNameString As String = "BioBridgeSDK"
        Dim logNameString As String = "Application"
        Dim warningMessageString As String = "Connection Event"
        Dim machineNameString As String = "."
        Dim logSourceData As New System.Diagnostics.EventSourceCreationData(appNameString, logNameString)
        ' The source is registered on the local machine on first use, so later calls only write.
        If Not System.Diagnostics.EventLog.SourceExists(appNameString, machineNameString) Then
            System.Diagnostics.EventLog.CreateEventSource(logSourceData)
        End If
        Using logger As New System.Diagnostics.EventLog(logNameString, machineNameString, appNameString)
            logger.WriteEntry(message)
            ' Every message is followed by a fixed warning entry with event ID 234 and category 3.
            logger.WriteEntry(warningMessageString, _
                                                  EventLogEntryType.Warning, 234, CType(3, Short))
        End Using
    End Sub
End Class
