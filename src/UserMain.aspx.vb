Imports System.Collections

Public Class UserMain
    Inherits System.Web.UI.Page

#Region " Web Form Designer Generated Code "

    'This call is required by the Web Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

    End Sub

    'NOTE: The following placeholder declaration is required by the Web Form Designer.
    'Do not delete or move it.
    Private designerPlaceholderDeclaration As System.Object

    Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
        'CODEGEN: This method call is required by the Web Form Designer
        'Do not modify it using the code editor.
        InitializeComponent()
    End Sub

#End Region

    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Put user code to initialize the page here
        Dim objUser As Hashtable
        Dim strDate() As String
        Dim strExpDate As String

        ' Redirect ends the request, so nothing below runs for other user types.
        If Session("USER_TYPE") <> "2" Then

            ' return back to default.aspx unless the user type is 2

            Response.Redirect("Default.aspx")
        End If

        If Not IsPostBack Then

            If Not (Session("USER_DATA") Is Nothing) Then

                ' fill up the page with existing user data

                objUser = Session("USER_DATA")

                txtFirstName.Text = objUser("FirstName")
                txtLastName.Text = objUser("LastName")
                txtSSN.Text = objUser("SSN")
                txtEmail.Text = objUser("Email")
                txtPhone.Text = objUser("Phone")
                txtAddress1.Text = objUser("Address1")
                txtAddress2.Text = objUser("Address2")
                txtCity.Text = objUser("City")
                txtZip.Text = objUser("Zip")
                ' Empty states are skipped so SelectedValue is never set to a value missing from
                ' the list.
                If (CStr(objUser("State")) <> "") Then
                    ddlStates.SelectedValue = objUser("State")
                End If
                txtCountry.Text = objUser("Country")
                txtCCNo.Text = objUser("CCNo")
                If (CStr(objUser("CCExpDate")) <> "") Then
                    strExpDate = objUser("CCExpDate")
                    ' The stored date must contain a slash, as in "07/2025" giving "07" and
                    ' "2025". Each part must match an item value in its list, or setting
                    ' SelectedValue throws.
                    strDate = strExpDate.Split("/"c)
                    ddlCCMM.SelectedValue = strDate(0)
                    ddlCCYY.SelectedValue = strDate(1)
                End If

                objUser = Nothing

                ' remove the user data from the session object after fill up the page

                Session.Remove("USER_DATA")
                Session.Item("USER_DATA") = Nothing
            End If

            ' If DoValidate returns false, the browser never posts back.
            btnContinue.Attributes.Add("onclick", "return DoValidate()")

        End If
    End Sub

    Private Sub btnContinue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnContinue.Click
        ' Server.Transfer runs GetSignature.aspx within this same request, so the values posted by
        ' this form can still be read there.
        Server.Transfer("GetSignature.aspx")
    End Sub

End Class
