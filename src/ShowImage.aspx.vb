Imports System
Imports System.ComponentModel
Imports System.Drawing
Imports System.Web
Imports System.Web.SessionState
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports System.Data.OleDb

Public Class ShowImage
    Inherits System.Web.UI.Page

#Region " Web Form Designer Generated Code "

	'This call is required by the Web Form Designer.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

	End Sub

	Protected WithEvents frmShowImage As System.Web.UI.HtmlControls.HtmlForm

	'NOTE: The following placeholder declaration is required by the Web Form Designer.
	Private designerPlaceholderDeclaration As System.Object

	Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
		'CODEGEN: This method call is required by the Web Form Designer
		'Do not modify it using the code editor.
		InitializeComponent()
	End Sub

#End Region

    Dim m_errorMessage As String

	Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		Dim image As Byte()

		'-- only administrators see the stored signatures
		If Session("USER_TYPE") <> "1" Then
			Response.Redirect("Default.aspx")
		End If

		'-------------------------------------------
		' Get the image data from the database
		'-------------------------------------------
		image = GetImageBytes()

		'--------------------------------------------------------
		' Set the buffer property and write out the image data
		' to the response object.
		'--------------------------------------------------------
		If Not (image Is Nothing) Then
			Response.Buffer = True
			Response.ContentType = "image/jpeg"
			Response.BinaryWrite(image)
			Response.End()
		Else
			Response.Write("Could not generate the image")
		End If
	End Sub

    '-----------------------------------------------------
    ' GetImageBytes() - Get the image data from the
    ' database. ASSUMING this is the data you want to see.
    '-----------------------------------------------------
    Private Function GetImageBytes() As Byte()
        '---------------------------------------------------------------------------------------------
        '         We have a new database structure. In this demo this function will simply
        '         extract the image data from the database and not bother with any values in the bitmap. 
        '---------------------------------------------------------------------------------------------

        Dim dbCls As New DBCalls
        Dim success As Boolean
        Dim userInfoID As Long

        Dim connect As New OleDbConnection
        Dim sqlCmd As New OleDbCommand
        Dim SQLString As String
        Dim dr As OleDbDataReader = Nothing
        Dim buffer() As Byte = Nothing
        Try
            If Request.QueryString("UserID") = "" Then
                Exit Try
            End If

            userInfoID = Convert.ToInt64(Request.QueryString("UserID"))

            '-------------------------------------
            ' Connect to the database
            '-------------------------------------
            success = dbCls.Connect(connect)
            If Not success Then
                Throw New System.Exception(dbCls.ErrorMessage)
            End If

            SQLString = "SELECT SignatureImage FROM tblUserInformation WHERE UserID = " _
                        & userInfoID
            With sqlCmd
                .CommandText = SQLString
                .Connection = connect
            End With

            dr = sqlCmd.ExecuteReader()
            If (dr.HasRows) Then
                dr.Read()
                buffer = CType(dr("SignatureImage"), Byte())
            End If

        Catch exp As Exception
            buffer = Nothing
            m_errorMessage = exp.Message
        Finally
            If Not (dr Is Nothing) Then
                If Not dr.IsClosed Then dr.Close()
            End If

            '----------------------
            ' Close the connection
            '----------------------
            sqlCmd.Dispose()
            dbCls.DisConnect(connect)
            dbCls = Nothing
        End Try
        Return buffer
    End Function

End Class
