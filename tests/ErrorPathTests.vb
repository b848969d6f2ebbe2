''' <summary>
''' The client's error paths that need no service: its Url points at a loopback port where
''' nothing listens.
''' </summary>
Public Class ErrorPathTests
    ''' <summary>
    ''' FreePort stops its probe listener before returning, so a connection to that loopback port is
    ''' normally refused and the call fails in transport before any SOAP reply exists.
    ''' </summary>
    Private Shared Function ClientWithoutService() As ServicioTimbradoWS
        Return New ServicioTimbradoWS() With {.Url = "http://127.0.0.1:" & StandIn.FreePort() & "/ws/servicio.do"}
    End Function

    <Fact>
    Public Sub BlockingCallThrowsWebException()
        Assert.Throws(Of WebException)(Function() ClientWithoutService().consultarCreditosDisponibles("demo-key"))
    End Sub

    <Fact>
    Public Async Function AsyncCallRaisesCompletedWithErrorAndResultThrows() As Task
        Dim client As ServicioTimbradoWS = ClientWithoutService()
        Dim completed As New TaskCompletionSource(Of consultarCreditosDisponiblesCompletedEventArgs)()
        AddHandler client.consultarCreditosDisponiblesCompleted, Sub(sender, e) completed.SetResult(e)
        client.consultarCreditosDisponiblesAsync("demo-key")
        Dim args As consultarCreditosDisponiblesCompletedEventArgs = Await Within(completed.Task)
        Assert.IsType(Of WebException)(args.Error)
        Assert.False(args.Cancelled)
        ' Result raises the stored Error wrapped in TargetInvocationException, which is what
        ' AsyncCompletedEventArgs.RaiseExceptionIfNecessary does when Error is set.
        Assert.Throws(Of Reflection.TargetInvocationException)(Function() args.Result)
    End Function
End Class
