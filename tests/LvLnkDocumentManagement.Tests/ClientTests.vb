''' <summary>
''' A folder and a document stored, listed and read back, and the client's own branches:
''' Begin/End, ...Async with its Completed event, faults, cancelling and the header that comes
''' back.
''' </summary>
<Collection("service")>
Public Class ClientTests
    Private ReadOnly service As ServiceFixture

    Public Sub New(ByVal service As ServiceFixture)
        Me.service = service
    End Sub

    <Fact>
    Public Sub FolderDocumentListAndContents()
        Dim client As DocumentManagement = Me.service.Client()
        Dim root As Node = client.GetRootNode("EnterpriseWS")
        ' The store keeps one root node per root type, creating it on the first call under parent
        ' -1, which is what makes it a container; later calls return the same ID.
        Assert.Equal(root.ID, client.GetRootNode("EnterpriseWS").ID)
        Assert.True(root.IsContainer)
        ' The GUID makes the name new on every run: the root is shared by all tests, and a
        ' repeated name under one parent faults.
        Dim folder As Node = client.CreateFolder(root.ID, "Docs " & Guid.NewGuid().ToString("N"), "a folder", Nothing)
        Assert.Equal(root.ID, folder.ParentID)
        Dim bytes() As Byte = System.Text.Encoding.UTF8.GetBytes("hello")
        Dim doc As Node = client.CreateDocument(folder.ID, "hello.txt", Nothing, False, Nothing, New Attachment With {.FileName = "hello.txt", .Contents = bytes})
        ' A new document's first version is 1 (no earlier version, so 0 + 1), and its size is the
        ' attachment's length: "hello" is 5 bytes in UTF-8.
        Assert.Equal(1, doc.VersionInfo.VersionNum)
        Assert.Equal(5L, doc.VersionInfo.FileDataSize)
        Assert.Equal("hello.txt", client.GetNode(doc.ID).Name)
        Dim listed() As Node = client.ListNodes(folder.ID, False)
        Assert.Equal(New Integer() {doc.ID}, listed.Select(Function(n) n.ID).ToArray())
        Assert.Equal(1, client.GetNode(folder.ID).ContainerInfo.ChildCount)
        ' With partialData True the listing clears VersionInfo and Metadata on each node.
        Assert.Null(client.ListNodes(folder.ID, True)(0).VersionInfo)
        Assert.Equal(bytes, client.GetVersionContents(doc.ID, 1).Contents)
    End Sub

    <Fact>
    Public Sub BeginEndReturnsTheResult()
        Dim client As DocumentManagement = Me.service.Client()
        Dim root As Node = client.GetRootNode("EnterpriseWS")
        ' Begin without a callback or state; End blocks until the answer arrives and hands back
        ' the node.
        Dim pending As IAsyncResult = client.BeginGetNode(root.ID, Nothing, Nothing)
        Assert.Equal("EnterpriseWS", client.EndGetNode(pending).Name)
    End Sub

    <Fact>
    Public Sub AsyncRaisesCompletedWithResultAndUserState()
        Dim client As DocumentManagement = Me.service.Client()
        Dim root As Node = client.GetRootNode("EnterpriseWS")
        ' The Completed event may be raised on another thread, so the test waits on this signal,
        ' up to 10 s, before reading the captured args.
        Dim done As New System.Threading.ManualResetEventSlim()
        Dim args As GetNodeCompletedEventArgs = Nothing
        AddHandler client.GetNodeCompleted, Sub(sender, e)
                                                args = e
                                                done.Set()
                                            End Sub
        client.GetNodeAsync(root.ID, "state")
        Assert.True(done.Wait(10000))
        Assert.Null(args.Error)
        ' The state given to GetNodeAsync comes back as UserState, which tells one call's
        ' completion from another's.
        Assert.Equal("state", args.UserState)
        Assert.Equal(root.ID, args.Result.ID)
    End Sub

    <Fact>
    Public Sub FaultReachesBlockingAndAsyncCallers()
        Dim client As DocumentManagement = Me.service.Client()
        ' The missing ID arrives as a SoapException whose message names it, as Store.Find's fault
        ' does.
        Dim fault As System.Web.Services.Protocols.SoapException = Assert.Throws(Of System.Web.Services.Protocols.SoapException)(Sub() client.GetNode(12345678))
        Assert.Contains("12345678", fault.Message)
        Assert.Throws(Of System.Web.Services.Protocols.SoapException)(Sub() client.EndGetNode(client.BeginGetNode(12345678, Nothing, Nothing)))
        Dim done As New System.Threading.ManualResetEventSlim()
        Dim args As GetNodeCompletedEventArgs = Nothing
        AddHandler client.GetNodeCompleted, Sub(sender, e)
                                                args = e
                                                done.Set()
                                            End Sub
        client.GetNodeAsync(12345678)
        Assert.True(done.Wait(10000))
        Assert.IsType(Of System.Web.Services.Protocols.SoapException)(args.Error)
        ' With Error set, reading Result throws, wrapped in a TargetInvocationException, as
        ' AsyncCompletedEventArgs does.
        Assert.Throws(Of System.Reflection.TargetInvocationException)(Function() args.Result)
    End Sub

    <Fact>
    Public Sub MissingTokenIsAFault()
        Dim client As DocumentManagement = Me.service.Client()
        ' With the authentication header removed, even a root lookup is expected to fault.
        client.OTAuthenticationValue = Nothing
        Assert.Throws(Of System.Web.Services.Protocols.SoapException)(Function() client.GetRootNode("EnterpriseWS"))
    End Sub

    <Fact>
    Public Sub CancelAsyncReportsCancelled()
        ' The stand-in as the README starts it, in a process of its own: there a thread's unhandled
        ' exception ends the stand-in, where the test host would keep it to itself.
        Dim url As String = ServiceFixture.FreeUrl()
        Dim start As New ProcessStartInfo("mono", """" & IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "DocManServer.exe") & """ " & url) With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Using standIn As Process = Process.Start(start)
            Try
                ' Blocks until the process writes its first output line, so requests go out only
                ' after that.
                standIn.StandardOutput.ReadLine()
                Dim client As DocumentManagement = Me.service.Client()
                client.Url = url
                ' Completions can come from several threads, hence a concurrent bag; the countdown
                ' holds one round of 20.
                Dim cancelled As New System.Collections.Concurrent.ConcurrentBag(Of GetRootNodeCompletedEventArgs)
                Dim done As New System.Threading.CountdownEvent(20)
                AddHandler client.GetRootNodeCompleted, Sub(sender, e)
                                                            cancelled.Add(e)
                                                            done.Signal()
                                                        End Sub
                ' Twenty at a time, each with a state of its own: some callers go away before their
                ' request is read, some while their answer is written; the stand-in must stay up.
                For round As Integer = 0 To 19
                    ' Reset restores the count to 20, since the previous round's Wait left it at
                    ' 0.
                    done.Reset()
                    For i As Integer = 0 To 19
                        ' States run from 0 to 399 and never repeat, because the client refuses a
                        ' state already held by a pending call; each CancelAsync names only the
                        ' call just started.
                        client.GetRootNodeAsync("EnterpriseWS", round * 20 + i)
                        client.CancelAsync(round * 20 + i)
                    Next
                    Assert.True(done.Wait(10000))
                Next
                Assert.Equal(400, cancelled.Count)
                Assert.All(cancelled, Sub(e) Assert.True(e.Cancelled))
                ' A cancelled completion throws InvalidOperationException from Result instead of
                ' giving a value.
                Assert.Throws(Of InvalidOperationException)(Function() cancelled.First().Result)
                Assert.Equal("EnterpriseWS", client.GetRootNode("EnterpriseWS").Name)
                ' False means the process is still running half a second after all the cancelled
                ' calls.
                Assert.False(standIn.WaitForExit(500))
            Finally
                If Not standIn.HasExited Then standIn.Kill()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub ReturnedHeaderReplacesTheToken()
        Dim client As DocumentManagement = Me.service.Client()
        Dim sent As OTAuthentication = client.OTAuthenticationValue
        client.GetRootNode("EnterpriseWS")
        ' The reply's authentication header replaces the client's value with a new object holding
        ' "token".
        Assert.NotSame(sent, client.OTAuthenticationValue)
        Assert.Equal("token", client.OTAuthenticationValue.AuthenticationToken)
    End Sub
End Class
