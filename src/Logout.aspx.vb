Public Class Logout
	Inherits System.Web.UI.Page

#Region " Web Form Designer Generated Code "

	'This call is required by the Web Form Designer.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

	End Sub

	Protected WithEvents frmLogout As System.Web.UI.HtmlControls.HtmlForm
	Protected WithEvents imgLogo As System.Web.UI.WebControls.Image
	Protected WithEvents lblHeader As System.Web.UI.WebControls.Label
	Protected WithEvents lblLogoutMsg1 As System.Web.UI.WebControls.Label
	Protected WithEvents hypCreateUser As System.Web.UI.WebControls.HyperLink

	'NOTE: The following placeholder declaration is required by the Web Form Designer.
	Private designerPlaceholderDeclaration As System.Object

	Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
		'CODEGEN: This method call is required by the Web Form Designer
		'Do not modify it using the code editor.
		InitializeComponent()
	End Sub

#End Region

	Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		If Session("USER_TYPE") <> "1" And Session("USER_TYPE") <> "2" Then
			Response.Redirect("Default.aspx")
		End If

		Session.Contents.Clear()
		Session.Abandon()
	End Sub

End Class
