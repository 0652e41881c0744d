Public Class AdminMain
    Inherits System.Web.UI.Page

#Region " Web Form Designer Generated Code "

    'This call is required by the Web Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

    End Sub

    Protected WithEvents frmAdminMain As System.Web.UI.HtmlControls.HtmlForm
    Protected WithEvents imgLogo As System.Web.UI.WebControls.Image
    Protected WithEvents lblHeader As System.Web.UI.WebControls.Label
    Protected WithEvents hypLogout As System.Web.UI.WebControls.HyperLink
    Protected WithEvents tblRecords As System.Web.UI.WebControls.Table

    'NOTE: The following placeholder declaration is required by the Web Form Designer.
    Private designerPlaceholderDeclaration As System.Object

    Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
        'CODEGEN: This method call is required by the Web Form Designer
        'Do not modify it using the code editor.
        InitializeComponent()
    End Sub

#End Region

    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dbCls As New DBCalls
        Dim connect As New OleDbConnection
        Dim sqlCmd As New OleDbCommand("SELECT UserID, FirstName, LastName FROM tblUserInformation ORDER BY UserID", connect)
        Dim dr As OleDbDataReader = Nothing
        Dim row As TableRow
        Dim signature As System.Web.UI.WebControls.Image

        If Session("USER_TYPE") <> "1" Then
            Response.Redirect("Default.aspx")
        End If

        '-- one row for each stored record: the signer's name and the signature from ShowImage.aspx
        Try
            If Not dbCls.Connect(connect) Then
                Throw New System.Exception(dbCls.ErrorMessage)
            End If
            dr = sqlCmd.ExecuteReader()
            While dr.Read()
                row = New TableRow
                row.Cells.Add(New TableCell)
                row.Cells(0).Text = Server.HtmlEncode(dr("FirstName") & " " & dr("LastName"))
                signature = New System.Web.UI.WebControls.Image
                signature.ImageUrl = "ShowImage.aspx?UserID=" & dr("UserID")
                row.Cells.Add(New TableCell)
                row.Cells(1).Controls.Add(signature)
                tblRecords.Rows.Add(row)
            End While
        Finally
            If Not (dr Is Nothing) Then dr.Close()
            sqlCmd.Dispose()
            dbCls.DisConnect(connect)
        End Try
    End Sub

End Class
