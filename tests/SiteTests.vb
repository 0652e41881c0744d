''' <summary>
''' End-to-end tests that drive the running site over HTTP through Visitor objects, each keeping its
''' own session. They cover sign-in routing, logout, the error page, and the signer's fill, sign and
''' save path. They also cover the administrator's list that shows a saved record and serves its
''' image. FillForm posts the signer form and checks that the signature page greets the name. Each
''' record gets a fresh GUID-based name, so a test can find its own row among rows stored earlier in
''' the same database. The accounts admin and signer are expected to use their login names as
''' passwords.
''' </summary>
Public Class SiteTests

    Private Shared Function SignIn(ByVal name As String, ByVal password As String) As Visitor
        Dim visitor As New Visitor
        visitor.Open("Default.aspx")
        visitor.Post("txtLoginName", name, "txtPassword", password, "btnLogin", "Login")
        Return visitor
    End Function

    '-- a signer who has filled UserMain.aspx and pressed Continue
    Private Shared Function FillForm(ByVal firstName As String) As Visitor
        Dim signer As Visitor = SignIn("signer", "signer")
        signer.Post("txtFirstName", firstName, "txtLastName", "Tester", "txtSSN", "123-45-6789", _
            "txtEmail", "t@example.com", "txtPhone", "555-0100", "txtAddress1", "1 Main St", "txtAddress2", "", _
            "txtCity", "Springfield", "txtZip", "12345", "ddlStates", "CA", "txtCountry", "USA", _
            "txtCCNo", "4111111111111111", "ddlCCMM", "07", "ddlCCYY", "2025", "btnContinue", "Continue")
        Assert.Contains(firstName & " Tester", signer.Page)
        Return signer
    End Function

    Private Shared Function NewName() As String
        Return "Signer" & Guid.NewGuid().ToString("N")
    End Function

    <Theory>
    <InlineData("admin", "/AdminMain.aspx")>
    <InlineData("signer", "/UserMain.aspx")>
    Public Sub SignInSendsEachTypeToItsPage(ByVal name As String, ByVal page As String)
        ' The login name doubles as password, so admin/admin must end on /AdminMain.aspx once
        ' HttpClient has followed the redirect.
        Assert.Equal(page, SignIn(name, name).Url)
    End Sub

    <Fact>
    Public Sub WrongPasswordStaysOnSignInWithMessage()
        Dim visitor As Visitor = SignIn("admin", "wrong")
        Assert.Equal("/Default.aspx", visitor.Url)
        Assert.Contains("not correct", visitor.Page)
    End Sub

    <Fact>
    Public Sub LogoutEndsTheSession()
        Dim signer As Visitor = SignIn("signer", "signer")
        Assert.Contains("logged out", signer.Open("Logout.aspx"))
        signer.Open("UserMain.aspx")
        Assert.Equal("/Default.aspx", signer.Url)
    End Sub

    <Fact>
    Public Sub UnhandledErrorLandsOnErrorPageWhoseLinkGoesHome()
        Dim admin As Visitor = SignIn("admin", "admin")
        admin.Open("Default.aspx")
        ' A garbled view state makes the postback fail unhandled, and the test expects that
        ' failure to land on error.aspx, whose home link then goes by the signed-in user's type.
        admin.Post("__VIEWSTATE", "broken", "btnLogin", "Login")
        Assert.Equal("/error.aspx", admin.Url)
        Assert.Contains("An unknown application error has occured.", admin.Page)
        admin.Post("__EVENTTARGET", "lnkHome")
        Assert.Equal("/AdminMain.aspx", admin.Url)
    End Sub

    '-- the signer's whole path, and the administrator's list that shows the stored record
    <Fact>
    Public Sub SignedRecordIsStoredAndShown()
        Dim name As String = NewName()
        Dim signer As Visitor = FillForm(name)
        ' Sixteen random bytes are posted as base64 and must come back unchanged from
        ' ShowImage.aspx.
        Dim signature() As Byte = Guid.NewGuid().ToByteArray()
        signer.Post("hdnSignature", Convert.ToBase64String(signature), "btnSave", "Save")
        Assert.Equal("/Message.aspx", signer.Url)
        Assert.Contains("saved", signer.Page)
        ' A second visit to Message.aspx is expected to end on the sign-in page.
        signer.Open("Message.aspx")
        Assert.Equal("/Default.aspx", signer.Url)

        Dim admin As Visitor = SignIn("admin", "admin")
        ' The lazy .*? takes the first ShowImage link after this record's name, which is in the
        ' same table row; Groups(1) holds the UserID digits.
        Dim userID As String = Regex.Match(admin.Page, name & " Tester.*?ShowImage\.aspx\?UserID=(\d+)").Groups(1).Value
        Dim image As HttpResponseMessage = admin.Client.GetAsync("ShowImage.aspx?UserID=" & userID).Result
        Assert.Equal("image/jpeg", image.Content.Headers.ContentType.MediaType)
        Assert.Equal(signature, image.Content.ReadAsByteArrayAsync().Result)
        ' A signer, type 2, is expected to be sent away from the image page.
        signer.Open("ShowImage.aspx?UserID=" & userID)
        Assert.Equal("/Default.aspx", signer.Url)
    End Sub

    <Fact>
    Public Sub SaveWithoutSignatureStoresNothing()
        Dim name As String = NewName()
        Dim signer As Visitor = FillForm(name)
        signer.Post("hdnSignature", "", "btnSave", "Save")
        Assert.Contains("Please sign", signer.Page)
        ' The unique name being absent from the administrator's list shows that no row was
        ' inserted.
        Assert.DoesNotContain(name, SignIn("admin", "admin").Page)
    End Sub

    <Fact>
    Public Sub BackFillsTheFormAgain()
        Dim name As String = NewName()
        Dim signer As Visitor = FillForm(name)
        signer.Post("btnBack", "Back")
        Assert.Equal("/UserMain.aspx", signer.Url)
        ' Back must restore both the text boxes and the selected drop-down items from the session
        ' entry.
        Assert.Contains("value=""" & name & """", signer.Page)
        Assert.Contains("value=""USA""", signer.Page)
        Assert.Contains("selected=""selected"" value=""CA""", signer.Page)
        Assert.Contains("selected=""selected"" value=""07""", signer.Page)
        Assert.Contains("selected=""selected"" value=""2025""", signer.Page)
    End Sub

    <Fact>
    Public Sub FailedSaveShowsItsReasonOnceOnErrorPage()
        Dim signer As Visitor = FillForm(NewName())
        ' The malformed value makes the save fail; its message, containing Base-64, appears on
        ' error.aspx only once, and a reload shows the generic text instead.
        signer.Post("hdnSignature", "not base64!", "btnSave", "Save")
        Assert.Equal("/error.aspx", signer.Url)
        Assert.Contains("Base-64", signer.Page)
        Assert.Contains("An unknown application error has occured.", signer.Open("error.aspx"))
        signer.Post("__EVENTTARGET", "lnkHome")
        Assert.Equal("/Default.aspx", signer.Url)
    End Sub

    <Theory>
    <InlineData("")>
    <InlineData("?UserID=999999999")>
    Public Sub ShowImageWithoutAStoredRecordSaysSo(ByVal query As String)
        ' A missing UserID and an ID with no stored row are both expected to give the same
        ' message.
        Assert.Contains("Could not generate the image", SignIn("admin", "admin").Open("ShowImage.aspx" & query))
    End Sub

    <Fact>
    Public Sub SignerIsSentAwayFromAdminMain()
        Dim signer As Visitor = SignIn("signer", "signer")
        signer.Open("AdminMain.aspx")
        Assert.Equal("/Default.aspx", signer.Url)
    End Sub

End Class
