''' <summary>
''' Stores a short text in a new folder of the service at the URL given as the argument, lists
''' the folder and reads the text back.
''' </summary>
Module Example
    Sub Main(ByVal args() As String)
        Dim client As New DocumentManagement()
        client.Url = args(0)
        client.OTAuthenticationValue = New OTAuthentication With {.AuthenticationToken = "example"}
        Dim root As Node = client.GetRootNode("EnterpriseWS")
        Dim folder As Node = client.CreateFolder(root.ID, "Example " & Date.Now.ToString("yyyyMMddHHmmss"), "made by the example", Nothing)
        Console.WriteLine("Folder {0} ({1}) in {2}", folder.Name, folder.ID, root.Name)
        Dim text() As Byte = System.Text.Encoding.UTF8.GetBytes("Hello from the example.")
        Dim attach As New Attachment With {.FileName = "hello.txt", .Contents = text, .FileSize = text.Length, .CreatedDate = Date.Now, .ModifiedDate = Date.Now}
        Dim document As Node = client.CreateDocument(folder.ID, "hello.txt", Nothing, False, Nothing, attach)
        For Each child As Node In client.ListNodes(folder.ID, False)
            Console.WriteLine("  {0} ({1}, {2}, version {3})", child.Name, child.ID, child.Type, child.VersionInfo.VersionNum)
        Next
        Dim contents As Attachment = client.GetVersionContents(document.ID, document.VersionInfo.VersionNum)
        Console.WriteLine("{0}: {1}", contents.FileName, System.Text.Encoding.UTF8.GetString(contents.Contents))
    End Sub
End Module
