' Drives the pages over HTTP on the running site (./run.sh test), as an author's browser would.
Public Class EditorTests
    ''' <summary>
    ''' Each request goes to the site already running on this port, so the tests fail if it has not
    ''' been started.
    ''' </summary>
    Private Shared ReadOnly Client As New HttpClient With {.BaseAddress = New Uri("http://127.0.0.1:8080/")}
    ''' <summary>
    ''' Four levels up from the test binaries is the site's src folder, where the tests read and
    ''' clean up image files directly.
    ''' </summary>
    Private Shared ReadOnly Site As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../src"))
    ''' <summary>
    ''' This GIF supplies the bytes of every upload and the file copied outside the editor's paths.
    ''' </summary>
    Private Shared ReadOnly Blank As String = Site & "/Images/New/News/blank.gif"

    ' Posts the page back with its hidden fields and one editor field, plus an image when one is named.
    Private Shared Function PostBack(ByVal page As String, ByVal html As String, ByVal field As String, ByVal value As String, Optional ByVal upload As String = Nothing) As String
        Dim Form As New MultipartFormDataContent
        ' The hidden fields, view state included, are sent back decoded, because the editor keeps
        ' its image paths in view state; without them every path check on the postback would see
        ' empty lists.
        For Each Hidden As Match In Regex.Matches(html, "type=""hidden"" name=""(\w+)"" id=""\w+"" value=""([^""]*)""")
            Form.Add(New StringContent(WebUtility.HtmlDecode(Hidden.Groups(2).Value)), Hidden.Groups(1).Value)
        Next
        ' The textarea name is the editor's UniqueID, and the field suffixes such as "$folder" and
        ' "$delete" are appended to it to match the names OnLoad reads.
        Dim Editor = Regex.Match(html, "<textarea name=""([^""]+)""").Groups(1).Value
        Form.Add(New StringContent(value), Editor & field)
        If upload IsNot Nothing Then Form.Add(New ByteArrayContent(File.ReadAllBytes(Blank)), Editor & "$file", upload)
        Return Client.PostAsync(page, Form).Result.Content.ReadAsStringAsync().Result
    End Function

    ''' <summary>
    ''' Render writes this button only for images inside the delete paths, so its presence shows
    ''' that an image may be deleted.
    ''' </summary>
    Private Shared Function DeleteButton(ByVal image As String) As String
        Return "value=""" & image & """>Delete</button>"
    End Function

    Private Shared Sub UploadAndDelete(ByVal page As String, ByVal folder As String)
        Dim Image = folder & "/uploaded.gif"
        Try
            Dim Html = Client.GetStringAsync(page).Result
            Assert.Contains(DeleteButton("~/Images/New/Articles/blank.gif"), Html)
            Assert.Contains(DeleteButton("~/Images/New/News/blank.gif"), Html)
            Html = PostBack(page, Html, "$folder", folder, "uploaded.gif")
            Assert.Contains(DeleteButton(Image), Html)
            ' The delete posts the page returned by the upload, so its view state is the current
            ' one.
            Assert.DoesNotContain(Image, PostBack(page, Html, "$delete", Image))
        Finally
            ' Dropping the leading "~" turns "~/Images/…" into a path under Site, and this runs
            ' even when an assertion fails.
            File.Delete(Site & Image.Substring(1))
        End Try
    End Sub

    <Fact>
    Public Sub DefaultUploadsAndDeletesInArticles()
        UploadAndDelete("Default.aspx", "~/Images/New/Articles")
    End Sub

    <Fact>
    Public Sub WebForm1UploadsAndDeletesInNews()
        UploadAndDelete("WebForm1.aspx", "~/Images/New/News")
    End Sub

    <Fact>
    Public Sub RefusesDeleteAndUploadOutsideTheirPaths()
        Dim Outside = Site & "/Images/New/outside.gif"
        File.Copy(Blank, Outside)
        Try
            Dim Html = Client.GetStringAsync("Default.aspx").Result
            ' Images/New is visible to the viewer but not deletable, so the file is listed without
            ' a button.
            Assert.Contains("~/Images/New/outside.gif", Html)
            Assert.DoesNotContain(DeleteButton("~/Images/New/outside.gif"), Html)
            PostBack("Default.aspx", Html, "$delete", "~/Images/New/outside.gif")
            PostBack("Default.aspx", Html, "$delete", "~/Images/New/Articles/../outside.gif")
            Assert.True(File.Exists(Outside))
            ' "~/Images" is above every upload root, so the upload must be refused.
            PostBack("Default.aspx", Html, "$folder", "~/Images", "outside.gif")
            Assert.False(File.Exists(Site & "/Images/outside.gif"))
        Finally
            File.Delete(Outside)
            File.Delete(Site & "/Images/outside.gif")
        End Try
    End Sub
End Class
