''' <summary>
''' Starts the stand-in service once on a free loopback port and hands out clients of it.
''' </summary>
Public Class ServiceFixture
    Implements IDisposable

    Public ReadOnly Server As New DocManServer.Server()
    Public ReadOnly Url As String

    Public Sub New()
        Me.Url = ServiceFixture.FreeUrl()
        Me.Server.Start(Me.Url)
    End Sub

    ''' <summary>
    ''' A loopback prefix on a port that is free now.
    ''' </summary>
    Public Shared Function FreeUrl() As String
        Dim probe As New System.Net.Sockets.TcpListener(System.Net.IPAddress.Loopback, 0)
        probe.Start()
        Dim port As Integer = CType(probe.LocalEndpoint, System.Net.IPEndPoint).Port
        probe.Stop()
        Return "http://127.0.0.1:" & port & "/"
    End Function

    ''' <summary>
    ''' A client as a caller sets it up: the service's Url and a token.
    ''' </summary>
    Public Function Client() As DocumentManagement
        Return New DocumentManagement With {.Url = Me.Url, .OTAuthenticationValue = New OTAuthentication With {.AuthenticationToken = "token"}}
    End Function

    ''' <summary>
    ''' A new folder of its own under the Enterprise volume, so that tests stay independent.
    ''' </summary>
    Public Function Folder(ByVal client As DocumentManagement) As Node
        Dim root As Node = client.GetRootNode("EnterpriseWS")
        Return client.CreateFolder(root.ID, Guid.NewGuid().ToString("N"), Nothing, Nothing)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Me.Server.Stop()
    End Sub
End Class

<CollectionDefinition("service")>
Public Class ServiceCollection
    Implements ICollectionFixture(Of ServiceFixture)
End Class
