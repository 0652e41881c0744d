Imports System
Imports System.ComponentModel
Imports System.Drawing
Imports System.Web
Imports System.Web.SessionState
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls

Public Class Message
	Inherits System.Web.UI.Page

#Region " Web Form Designer Generated Code "

	'This call is required by the Web Form Designer.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

	End Sub

	Protected WithEvents frmMessage As System.Web.UI.HtmlControls.HtmlForm
	Protected WithEvents imgLogo As System.Web.UI.WebControls.Image
	Protected WithEvents lblHeader As System.Web.UI.WebControls.Label
	Protected WithEvents lblMessageHeader As System.Web.UI.WebControls.Label
	Protected WithEvents lblMessage As System.Web.UI.WebControls.Label
	Protected WithEvents lnkHome As System.Web.UI.WebControls.LinkButton

	'NOTE: The following placeholder declaration is required by the Web Form Designer.
	Private designerPlaceholderDeclaration As System.Object

	Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
		'CODEGEN: This method call is required by the Web Form Designer
		'Do not modify it using the code editor.
		InitializeComponent()
	End Sub

#End Region

	Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		Dim userMessage As String = String.Empty

		If Session("USER_TYPE") <> "1" And Session("USER_TYPE") <> "2" Then
			Response.Redirect("Default.aspx")
		End If

		If IsPostBack = False Then
			If Session("USER_TYPE") = 2 Then
				lnkHome.Text = "Click here to go back to the login page"
			Else
				lnkHome.Text = "Click here to go back to the home page"
			End If
			'-- get the message and display it on the message to the user at the top of the page
			userMessage = Convert.ToString(Session("MESSAGE"))
			If userMessage = String.Empty Then
				Response.Redirect("Default.aspx")
			End If

			ShowMessage(userMessage)
			'-- Remove the MESSAGE set from the other page before they redirected to this page
			Session.Remove("MESSAGE")
		End If
	End Sub

	'---------------------------------------------------------------------
	' showMessage() - Display the message to the user
	'---------------------------------------------------------------------
	Private Sub ShowMessage(ByVal inMessage As String)
		lblMessage.Text = inMessage
	End Sub

	Private Sub lnkHome_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lnkHome.Click
		Select Case CStr(Session("USER_TYPE"))
			Case "1"
				Response.Redirect("AdminMain.aspx")
			Case "2"
				'-- go back to the login page from here by setting the USER_TYPE to Nothing
				Session.Remove("USER_TYPE")
				Response.Redirect("Default.aspx")
			Case Else
				Response.Redirect("Default.aspx")
		End Select
	End Sub
End Class
