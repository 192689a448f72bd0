' Tests the Windows service: how the installer registers it, and what OnStart writes to the event
' log with and without a terminal script listening. StartService points the log at a new temporary
' directory through MONO_EVENTLOG_TYPE, runs OnStart, then reads back whatever the BioBridgeSDK
' source wrote.
Imports System.IO
Imports System.ServiceProcess

Public Class ServiceTests

    Private Class StartedService
        Inherits BioBridgeSDKService.Service1

        ''' <summary>
        ''' OnStart is protected, so this subclass exposes it to the tests.
        ''' </summary>
        Public Sub Start()
            OnStart(New String() {})
        End Sub
    End Class

    Private Function StartService() As EventLogEntry()
        ' A random directory gives each call an empty log, so only this start's entries are
        ' counted.
        Dim logDir As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Environment.SetEnvironmentVariable("MONO_EVENTLOG_TYPE", "local:" & logDir)
        Call New StartedService().Start()
        ' If the service wrote nothing, the source was never created, so an empty array is
        ' returned without opening the log.
        If Not EventLog.SourceExists("BioBridgeSDK") Then Return New EventLogEntry() {}
        Dim log As New EventLog("Application", ".", "BioBridgeSDK")
        ' A bound of Count - 1 gives exactly Count slots. With zero entries the bound is -1, which
        ' gives an empty array.
        Dim entries(log.Entries.Count - 1) As EventLogEntry
        log.Entries.CopyTo(entries, 0)
        Return entries
    End Function

    <Test()>
    Public Sub InstallerRegistersTheServiceAsLocalSystemUnderItsName()
        Dim installer As New BioBridgeSDKService.ProjectInstaller()
        Dim process = installer.Installers.OfType(Of ServiceProcessInstaller)().Single()
        Dim service = installer.Installers.OfType(Of ServiceInstaller)().Single()
        Assert.AreEqual(ServiceAccount.LocalSystem, process.Account)
        Assert.AreEqual(New BioBridgeSDKService.Service1().ServiceName, service.ServiceName)
    End Sub

    ''' <summary>
    ''' Starts the terminal stand-in with the given arguments and waits until it listens.
    ''' </summary>
    Friend Shared Function StartTerminal(arguments As String) As Process
        Dim terminalScript As String = Path.Combine(TestContext.CurrentContext.TestDirectory, "..", "..", "..", "..", "stubs", "terminal.py")
        Dim terminal As Process = Process.Start("python3", """" & terminalScript & """ " & arguments)
        ' Waiting a fixed second, without checking the port, gives the script time to begin
        ' listening before the caller connects.
        Threading.Thread.Sleep(1000)
        Return terminal
    End Function

    <Test()>
    Public Sub StartWritesConnectedAndTheWarningWhenTheTerminalAnswers()
        Dim terminal As Process = StartTerminal("""Ver 6.60""")
        Try
            Dim entries = StartService()
            ' The test expects exactly two entries, in this order: the connect message, then the
            ' warning.
            Assert.AreEqual(2, entries.Length)
            Assert.AreEqual("Connected.", entries(0).Message)
            Assert.AreEqual("Connection Event", entries(1).Message)
            Assert.AreEqual(EventLogEntryType.Warning, entries(1).EntryType)
            Assert.AreEqual(234, entries(1).InstanceId)
            Assert.AreEqual(3, entries(1).CategoryNumber)
        Finally
            terminal.Kill()
            terminal.WaitForExit()
        End Try
    End Sub

    <Test()>
    Public Sub StartWritesNothingWhenNoTerminalListens()
        ' With no script listening, OnStart must write nothing at all.
        Assert.AreEqual(0, StartService().Length)
    End Sub

End Class
