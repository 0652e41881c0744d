'-- A visitor of the started site: keeps its own session cookie and posts each page's form back.
Public Class Visitor
    Public ReadOnly Client As New HttpClient With {.BaseAddress = New Uri("http://127.0.0.1:8080/")}
    Public Page As String
    Public Url As String

    Public Function Open(ByVal path As String) As String
        Return Result(Client.GetAsync(path).Result)
    End Function

    '-- sends the hidden fields of the last page with the given name, value pairs
    Public Function Post(ByVal ParamArray fields() As String) As String
        Dim values As New Dictionary(Of String, String)
        For Each hidden As Match In Regex.Matches(Page, "name=""(__\w+)"" id=""\w+"" value=""([^""]*)""")
            values(hidden.Groups(1).Value) = WebUtility.HtmlDecode(hidden.Groups(2).Value)
        Next
        For i As Integer = 0 To fields.Length - 1 Step 2
            values(fields(i)) = fields(i + 1)
        Next
        Dim action As String = Regex.Match(Page, "<form [^>]*action=""([^""]*)""").Groups(1).Value
        Return Result(Client.PostAsync(WebUtility.HtmlDecode(action), New FormUrlEncodedContent(values)).Result)
    End Function

    Private Function Result(ByVal response As HttpResponseMessage) As String
        Url = response.RequestMessage.RequestUri.AbsolutePath
        Page = response.Content.ReadAsStringAsync().Result
        Return Page
    End Function
End Class
