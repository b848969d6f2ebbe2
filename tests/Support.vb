''' <summary>
''' The stand-in service from stubs/, started in this process on a free loopback port.
''' </summary>
Public Class StandIn
    Implements IDisposable

    Public Const Key As String = "demo-key"
    Public ReadOnly Url As String
    Private ReadOnly service As ServicioTimbradoStub.Servicio

    Public Sub New()
        Dim port As Integer = FreePort()
        Me.service = New ServicioTimbradoStub.Servicio("http://127.0.0.1:" & port & "/ws/", Key, 1000)
        Me.service.Iniciar()
        Me.Url = "http://127.0.0.1:" & port & "/ws/servicio.do"
    End Sub

    ''' <summary>A loopback port where nothing listens once this returns.</summary>
    Public Shared Function FreePort() As Integer
        Dim probe As New Sockets.TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        FreePort = CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Me.service.Detener()
    End Sub
End Class

Public Module Waiting
    ''' <summary>The result of a Completed event's task, failing the test when it never comes.</summary>
    Public Async Function Within(Of T)(ByVal completed As Task(Of T)) As Task(Of T)
        Assert.Same(completed, Await Task.WhenAny(completed, Task.Delay(30000)))
        Return completed.Result
    End Function
End Module
