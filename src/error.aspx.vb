Public Class _Error
    Inherits System.Web.UI.Page

#Region " Web Form Designer generated code "

    'NOTE: The following procedure is required by the Web Form Designer
    'It can be modified using the Web Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

    End Sub

    Protected WithEvents frmError As System.Web.UI.HtmlControls.HtmlForm
    Protected WithEvents imgLogo As System.Web.UI.WebControls.Image
    Protected WithEvents lblHeader As System.Web.UI.WebControls.Label
    Protected WithEvents imgError As System.Web.UI.WebControls.Image
    Protected WithEvents lblErrorInfo As System.Web.UI.WebControls.Label
    Protected WithEvents lblErrorDetails As System.Web.UI.WebControls.Label
    Protected WithEvents lblMessage As System.Web.UI.WebControls.Label
    Protected WithEvents lnkHome As System.Web.UI.WebControls.LinkButton

    'NOTE: The following placeholder declaration is required by the Web Form Designer.
    'Do not delete or move it.
    Private designerPlaceholderDeclaration As System.Object

#End Region

#Region "Page Events"

    Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
        'CODEGEN: This method call is required by the Web Form Designer
        'Do not modify it using the code editor.
        InitializeComponent()
    End Sub

    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim strMessage As String = String.Empty

        ' Only types "1" (administrator) and "2" (signer) may see this page. Redirect ends the
        ' request, so nothing below runs for anyone else.
        If Session("USER_TYPE") <> "1" And _
        Session("USER_TYPE") <> "2" Then
            Response.Redirect("Default.aspx")
        End If
        ' The link click posts back here, so the message is read and cleared only on the first
        ' request.
        If IsPostBack = False Then
            If Session("USER_TYPE") = 2 Then
                lnkHome.Text = "Click here to go back to the login page"
            Else
                lnkHome.Text = "Click here to go back to the home page"
            End If

            ' A missing message converts to an empty string and gets the default below.
            strMessage = Convert.ToString(Session("ERROR_MESSAGE"))
            If strMessage = String.Empty Then
                strMessage = "An unknown application error has occured."
            End If
            ShowMessage(strMessage)
            ' Cleared once shown, so a later visit without a new message shows the default text.
            Session.Remove("ERROR_MESSAGE")
        End If
    End Sub


#End Region

#Region "Show Message"

    Private Sub ShowMessage(ByVal inMessage As String)
        lblMessage.Text = inMessage
    End Sub

#End Region

#Region "Button Event"

    Private Sub lnkHome_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lnkHome.Click
        Dim UserType As String = Session("USER_TYPE")

        Select Case UserType
            Case "1"
                Response.Redirect("AdminMain.aspx")
            Case "2"
                ' A signer's type is dropped before going to login, so coming back to this page
                ' sends them straight to Default.aspx.
                Session.Remove("USER_TYPE")
                Response.Redirect("Default.aspx")
            Case Else
                Response.Redirect("Default.aspx")
        End Select
    End Sub

#End Region

End Class
