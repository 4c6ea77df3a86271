' Stand-in for Telerik UI for ASP.NET AJAX, which its maker sells and no registry serves: only the
' controls and members that the site names. The managers render nothing; RadEditor is a plain text
' area with an image manager that lists, uploads and deletes images within its paths.
Public Class RadStyleSheetManager : Inherits Control : End Class
Public Class RadScriptManager : Inherits Control : End Class
Public Class RadAjaxManager : Inherits Control : End Class
Public Class RadSkinManager : Inherits Control : End Class

<Serializable>
Public Class ImageManagerPaths
    Public Property ViewPaths As String() = {}
    Public Property UploadPaths As String() = {}
    Public Property DeletePaths As String() = {}
End Class

Public Class RadEditor
    Inherits Control

    ' Kept in view state, so that paths set on the first load come back on every postback.
    Public ReadOnly Property ImageManager As ImageManagerPaths
        Get
            If ViewState("ImageManager") Is Nothing Then ViewState("ImageManager") = New ImageManagerPaths
            Return ViewState("ImageManager")
        End Get
    End Property

    ' True where the virtual path is one of the roots or lies below one.
    Private Function Inside(ByVal virtualPath As String, ByVal roots As String()) As Boolean
        Dim Full = MapPathSecure(virtualPath) & "/"
        Return roots.Any(Function(root) Full.StartsWith(MapPathSecure(root) & "/"))
    End Function

    ' The virtual paths of the files or folders below a root, sub-folders included.
    Private Function Below(ByVal root As String, ByVal files As Boolean) As IEnumerable(Of String)
        Dim Folder = MapPathSecure(root)
        Dim Found = If(files, Directory.GetFiles(Folder, "*", SearchOption.AllDirectories), Directory.GetDirectories(Folder, "*", SearchOption.AllDirectories))
        Return Found.Select(Function(f) root & f.Substring(Folder.Length))
    End Function

    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        MyBase.OnLoad(e)
        Page.Form.Enctype = "multipart/form-data"
        Dim Target = Page.Request.Form(UniqueID & "$delete")
        If Target IsNot Nothing AndAlso Inside(Target, ImageManager.DeletePaths) Then File.Delete(MapPathSecure(Target))
        Dim Upload = Page.Request.Files(UniqueID & "$file")
        Dim Folder = Page.Request.Form(UniqueID & "$folder")
        If Upload IsNot Nothing AndAlso Upload.ContentLength > 0 AndAlso Inside(Folder, ImageManager.UploadPaths) Then
            Upload.SaveAs(Path.Combine(MapPathSecure(Folder), Path.GetFileName(Upload.FileName)))
        End If
    End Sub

    Protected Overrides Sub Render(ByVal writer As HtmlTextWriter)
        writer.Write("<textarea name=""{0}"">{1}</textarea><div>", UniqueID, HttpUtility.HtmlEncode(Page.Request.Form(UniqueID)))
        For Each Image In ImageManager.ViewPaths.SelectMany(Function(root) Below(root, True))
            writer.Write("<p><img src=""{0}"" height=""40""/> {1}", ResolveUrl(Image), HttpUtility.HtmlEncode(Image))
            If Inside(Image, ImageManager.DeletePaths) Then writer.Write(" <button name=""{0}$delete"" value=""{1}"">Delete</button>", UniqueID, HttpUtility.HtmlAttributeEncode(Image))
        Next
        writer.Write("</div><input type=""file"" name=""{0}$file""/><select name=""{0}$folder"">", UniqueID)
        For Each Folder In ImageManager.UploadPaths.SelectMany(Function(root) Below(root, False).Prepend(root))
            writer.Write("<option>{0}</option>", HttpUtility.HtmlEncode(Folder))
        Next
        writer.Write("</select><button>Upload</button>")
    End Sub
End Class
