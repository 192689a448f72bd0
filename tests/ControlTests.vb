' Tests the COM event bridge and the ActiveX wrapper. The first test hands an event provider a
' fake connection point container, then raises events straight on the sink the provider advised,
' checking that delivery follows AddHandler and RemoveHandler and that Dispose unadvises. The
' second test connects the SDK control to a Python terminal script on localhost, started by
' ServiceTests.StartTerminal. The third checks that the service's user control hosts the wrapper.
Imports System.Runtime.InteropServices.ComTypes
Imports BioBridgeSDK

Public Class ControlTests

    ''' <summary>
    ''' A control's connection point that records the sink advised to it.
    ''' </summary>
    Private Class RecordingConnectionPoint
        Implements IConnectionPointContainer, IConnectionPoint

        ''' <summary>
        ''' Iid keeps the interface id the provider asked for. Sink keeps the object passed to
        ''' Advise, and Unadvise clears it.
        ''' </summary>
        Public Iid As Guid
        Public Sink As Object

        ''' <summary>
        ''' Returning itself as the connection point makes the provider's Advise call land on this
        ''' same object, where the test can read it.
        ''' </summary>
        Public Sub FindConnectionPoint(ByRef riid As Guid, ByRef ppCP As IConnectionPoint) Implements IConnectionPointContainer.FindConnectionPoint
            Iid = riid
            ppCP = Me
        End Sub

        Public Sub Advise(pUnkSink As Object, ByRef pdwCookie As Integer) Implements IConnectionPoint.Advise
            Sink = pUnkSink
            ' The cookie is fixed at 1. Unadvise ignores the cookie it gets and always clears
            ' Sink.
            pdwCookie = 1
        End Sub

        Public Sub Unadvise(dwCookie As Integer) Implements IConnectionPoint.Unadvise
            Sink = Nothing
        End Sub

        Public Sub EnumConnectionPoints(ByRef ppEnum As IEnumConnectionPoints) Implements IConnectionPointContainer.EnumConnectionPoints
            Throw New NotImplementedException()
        End Sub

        Public Sub GetConnectionInterface(ByRef pIID As Guid) Implements IConnectionPoint.GetConnectionInterface
            Throw New NotImplementedException()
        End Sub

        Public Sub GetConnectionPointContainer(ByRef ppCPC As IConnectionPointContainer) Implements IConnectionPoint.GetConnectionPointContainer
            Throw New NotImplementedException()
        End Sub

        Public Sub EnumConnections(ByRef ppEnum As IEnumConnections) Implements IConnectionPoint.EnumConnections
            Throw New NotImplementedException()
        End Sub
    End Class

    <Test()>
    Public Sub AttTransactionRaisedOnTheAdvisedSinkReachesTheAddedHandler()
        Dim control As New RecordingConnectionPoint()
        Dim provider As New IBioBridgeSDKXEvents_EventProvider(control)
        Dim calls As New List(Of String)
        Dim handler As IBioBridgeSDKXEvents_OnAttTransactionEventHandler =
            Sub(EnrollNumber, Valid, AttSatus, VerifyMode, Year, Month, Day, Hour, Minute, Second, Workcode) _
                calls.Add(String.Join(" ", EnrollNumber, Valid, AttSatus, VerifyMode, Year, Month, Day, Hour, Minute, Second, Workcode))
        ' The test expects adding the first handler to make the provider advise a sink on the
        ' control. The cast and the Iid check on the next lines depend on that.
        AddHandler provider.OnAttTransaction, handler
        Dim sink = DirectCast(control.Sink, IBioBridgeSDKXEvents)
        Assert.AreEqual(GetType(IBioBridgeSDKXEvents).GUID, control.Iid)

        sink.OnAttTransaction("42", 1, 0, 1, 2026, 12, 23, 8, 30, 5, 7)
        RemoveHandler provider.OnAttTransaction, handler
        ' This event is raised after the handler was removed, so it must not reach calls. The
        ' single-element assert below checks that only the "42" event arrived.
        sink.OnAttTransaction("43", 1, 0, 1, 2026, 12, 23, 8, 31, 0, 7)

        Assert.AreEqual({"42 1 0 1 2026 12 23 8 30 5 7"}, calls.ToArray())
        ' Dispose is expected to unadvise, which sets Sink back to Nothing in the recording point.
        provider.Dispose()
        Assert.IsNull(control.Sink)
    End Sub

    <Test()>
    Public Sub GetSysOptionsHandsTheTerminalsValueBackInValue()
        ' Port 4370 matches the Connect_TCPIP call below. The test expects GetSysOptions to return
        ' the ~Platform=ZEM510 pair passed here.
        Dim terminal As Process = ServiceTests.StartTerminal("""Ver 6.60"" 4370 ~Platform=ZEM510")
        Try
            Dim control As BioBridgeSDKX = New BioBridgeSDKXClass()
            Assert.AreEqual(0, control.Connect_TCPIP("", 1, "127.0.0.1", 4370, 0))
            Dim value As String = ""
            ' value is filled through the ByRef argument, and the Boolean result reports success.
            Assert.IsTrue(control.GetSysOptions(1, "~Platform", value))
            Assert.AreEqual("ZEM510", value)
            control.DisConnect()
        Finally
            ' Because this runs in Finally, a failed assert still ends the Python process and
            ' frees the port for the next test.
            terminal.Kill()
            terminal.WaitForExit()
        End Try
    End Sub

    <Test()>
    Public Sub NewBioBirdgeHoldsItsActiveXControl()
        Using userControl As New BioBridgeSDKService.BioBirdge()
            ' Single throws if the control holds no wrapper or more than one.
            Dim hosted = userControl.Controls.OfType(Of BioBridgeSDKService.AxBioBridgeSDKLib.AxBioBridgeSDK)().Single()
            Assert.AreEqual("AxBioBridgeSDK1", hosted.Name)
        End Using
    End Sub

End Class
