''' <summary>
''' On first load only, not on postbacks, sets the page's editor image manager folders: browsing
''' covers ~/Images, uploads go to ~/Images/New, and deletion is set to its Articles and News
''' subfolders.
''' </summary>
Public Class _Default
    Inherits System.Web.UI.Page

    Private Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim DeletePaths() As String = {"~/Images/New/Articles", "~/Images/New/News"}
        Dim ViewPaths() As String = {"~/Images"}
        Dim UploadPaths() As String = {"~/Images/New"}

        If IsPostBack = False Then
            RadEditor1.ImageManager.ViewPaths = ViewPaths
            RadEditor1.ImageManager.UploadPaths = UploadPaths
            RadEditor1.ImageManager.DeletePaths = DeletePaths
        End If

    End Sub
End Class
