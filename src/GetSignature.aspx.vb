''' <summary>
''' Second step of the signer's path: the first, non-postback load copies the form fields posted to
''' it into a Hashtable held in Session("USER_DATA"), and Save later reads that same entry, so Save
''' depends on the first load having run in the same session. Save inserts the entry's thirteen
''' values plus the decoded signature as one row of tblUserInformation. A failure goes to error.aspx
''' with its message in Session("ERROR_MESSAGE"). Success removes the entry and shows a thank-you on
''' Message.aspx. Back leaves the entry in place.
''' </summary>
Public Class GetSignature
    Inherits System.Web.UI.Page

#Region " Web Form Designer Generated Code "

    'This call is required by the Web Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

    End Sub

    Protected WithEvents frmGetSignature As System.Web.UI.HtmlControls.HtmlForm
    Protected WithEvents imgLogo As System.Web.UI.WebControls.Image
    Protected WithEvents lblHeader As System.Web.UI.WebControls.Label
    Protected WithEvents lblName As System.Web.UI.WebControls.Label
    Protected WithEvents hdnSignature As System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents lblMessage As System.Web.UI.WebControls.Label
    Protected WithEvents btnBack As System.Web.UI.WebControls.Button
    Protected WithEvents btnSave As System.Web.UI.WebControls.Button

    'NOTE: The following placeholder declaration is required by the Web Form Designer.
    Private designerPlaceholderDeclaration As System.Object

    Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
        'CODEGEN: This method call is required by the Web Form Designer
        'Do not modify it using the code editor.
        InitializeComponent()
    End Sub

#End Region

    '-- the keys of Session("USER_DATA"), in the column order of tblUserInformation
    Private Shared ReadOnly UserFields() As String = {"FirstName", "LastName", "SSN", "Email", "Phone", _
        "Address1", "Address2", "City", "State", "Zip", "Country", "CCNo", "CCExpDate"}

    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim objUser As Hashtable

        ' Anyone not signed in as type 2 is sent to the sign-in page; Response.Redirect ends the
        ' request here, so nothing below runs for them.
        If Session("USER_TYPE") <> "2" Then
            Response.Redirect("Default.aspx")
        End If

        If IsPostBack = False Then
            '-- reached by Server.Transfer from UserMain.aspx: keep the values it posted
            objUser = New Hashtable
            For Each field As String In UserFields
                objUser(field) = Request.Form("txt" & field)
            Next
            ' State and expiry come from drop-downs, so these lines overwrite whatever the loop
            ' stored under those two keys; month 07 and year 2025 give 07/2025.
            objUser("State") = Request.Form("ddlStates")
            objUser("CCExpDate") = Request.Form("ddlCCMM") & "/" & Request.Form("ddlCCYY")
            Session("USER_DATA") = objUser
            lblName.Text = objUser("FirstName") & " " & objUser("LastName")
        End If
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim dbCls As New DBCalls
        Dim connect As New OleDbConnection
        ' Thirteen field columns plus SignatureImage need fourteen placeholders, and the
        ' parameters below must be added in exactly the UserFields order because they are bound by
        ' position.
        Dim sqlCmd As New OleDbCommand("INSERT INTO tblUserInformation (" & String.Join(", ", UserFields) _
            & ", SignatureImage) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)", connect)
        Dim objUser As Hashtable = Session("USER_DATA")
        Dim errorMessage As String = String.Empty

        ' An empty signature is rejected before any connection is opened, so nothing is stored.
        If hdnSignature.Value = String.Empty Then
            lblMessage.Text = "Please sign on the pad before you save."
            Exit Sub
        End If

        Try
            If Not dbCls.Connect(connect) Then
                Throw New System.Exception(dbCls.ErrorMessage)
            End If
            For Each field As String In UserFields
                sqlCmd.Parameters.AddWithValue("?", objUser(field))
            Next
            '-- the pad hands the signature on as base64 JPEG
            sqlCmd.Parameters.AddWithValue("?", Convert.FromBase64String(hdnSignature.Value))
            sqlCmd.ExecuteNonQuery()
        Catch exp As Exception
            ' Any failure is caught here, including the FormatException that FromBase64String
            ' throws on a malformed value, so Finally still closes the connection before the
            ' redirect.
            errorMessage = exp.Message
        Finally
            sqlCmd.Dispose()
            dbCls.DisConnect(connect)
        End Try

        If errorMessage <> String.Empty Then
            Session("ERROR_MESSAGE") = errorMessage
            Response.Redirect("error.aspx")
        End If
        ' The entry is removed only after a successful insert, so a failed save leaves it in the
        ' session.
        Session.Remove("USER_DATA")
        Session("MESSAGE") = "Thank you, " & objUser("FirstName") & ". Your details and signature have been saved."
        Response.Redirect("Message.aspx")
    End Sub

    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click
        '-- UserMain.aspx fills the form again from Session("USER_DATA")
        Response.Redirect("UserMain.aspx")
    End Sub

End Class
