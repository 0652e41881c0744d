Public Class _Default
    Inherits System.Web.UI.Page

#Region " Web Form Designer Generated Code "

    'This call is required by the Web Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

    End Sub

    Protected WithEvents frmDefault As System.Web.UI.HtmlControls.HtmlForm
    Protected WithEvents imgLogo As System.Web.UI.WebControls.Image
    Protected WithEvents lblHeader As System.Web.UI.WebControls.Label
    Protected WithEvents txtLoginName As System.Web.UI.WebControls.TextBox
    Protected WithEvents txtPassword As System.Web.UI.WebControls.TextBox
    Protected WithEvents btnLogin As System.Web.UI.WebControls.Button
    Protected WithEvents lblMessage As System.Web.UI.WebControls.Label

    'NOTE: The following placeholder declaration is required by the Web Form Designer.
    Private designerPlaceholderDeclaration As System.Object

    Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
        'CODEGEN: This method call is required by the Web Form Designer
        'Do not modify it using the code editor.
        InitializeComponent()
    End Sub

#End Region

    Private Sub btnLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLogin.Click
        Dim dbCls As New DBCalls
        Dim connect As New OleDbConnection
        Dim sqlCmd As New OleDbCommand("SELECT UserType FROM tblLogin WHERE LoginName = ? AND Password = ?", connect)
        Dim userType As String

        '-- look the login name and password up in tblLogin
        If Not dbCls.Connect(connect) Then
            lblMessage.Text = dbCls.ErrorMessage
            Exit Sub
        End If
        Try
            sqlCmd.Parameters.AddWithValue("?", txtLoginName.Text)
            sqlCmd.Parameters.AddWithValue("?", txtPassword.Text)
            userType = Convert.ToString(sqlCmd.ExecuteScalar())
        Finally
            sqlCmd.Dispose()
            dbCls.DisConnect(connect)
        End Try

        '-- administrators (type 1) go to their home page, signers (type 2) to the form
        Select Case userType
            Case "1"
                Session("USER_TYPE") = userType
                Response.Redirect("AdminMain.aspx")
            Case "2"
                Session("USER_TYPE") = userType
                Response.Redirect("UserMain.aspx")
            Case Else
                lblMessage.Text = "The login name or password is not correct."
        End Select
    End Sub

End Class
