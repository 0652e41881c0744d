'---------------------------------------------------------------------
' DBCalls - Opens and closes the connection to the site's database,
' named by the ConnectionString setting in Web.config.
'---------------------------------------------------------------------
Public Class DBCalls
    ''' <summary>
    ''' Holds the last failure's message; a later successful Connect does not clear it.
    ''' </summary>
    Private m_errorMessage As String

    Public ReadOnly Property ErrorMessage() As String
        Get
            Return m_errorMessage
        End Get
    End Property

    ''' <summary>
    ''' Returns False instead of throwing when the setting is missing or Open fails, leaving the
    ''' reason in ErrorMessage for the caller.
    ''' </summary>
    Public Function Connect(ByVal connection As OleDbConnection) As Boolean
        Try
            connection.ConnectionString = System.Web.Configuration.WebConfigurationManager.AppSettings("ConnectionString")
            connection.Open()
            Return True
        Catch exp As Exception
            m_errorMessage = exp.Message
            Return False
        End Try
    End Function

    Public Sub DisConnect(ByVal connection As OleDbConnection)
        connection.Close()
    End Sub
End Class
