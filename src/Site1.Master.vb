''' <summary>
''' Gives the master page's own editor the same image manager folders: view ~/Images, upload to
''' ~/Images/New, delete in ~/Images/New/Articles and ~/Images/New/News, assigned only when not a
''' postback.
''' </summary>
Public Class Site1
    Inherits System.Web.UI.MasterPage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim DeletePaths() As String = {"~/Images/New/Articles", "~/Images/New/News"}
        Dim ViewPaths() As String = {"~/Images"}
        Dim UploadPaths() As String = {"~/Images/New"}

        If Not IsPostBack Then
            RadEditor1.ImageManager.ViewPaths = ViewPaths
            RadEditor1.ImageManager.UploadPaths = UploadPaths
            RadEditor1.ImageManager.DeletePaths = DeletePaths
        End If
    End Sub

End Class
