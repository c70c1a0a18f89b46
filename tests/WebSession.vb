Imports System.Net
Imports System.Net.Http
Imports System.Text
Imports System.Text.RegularExpressions

''' <summary>A user's browser on the started site, without scripts: a session cookie, the last page, its form
''' fields and the scripts the server registered to run; posts back the way the page's form does.</summary>
Public Class WebSession
    Public Shared ReadOnly BaseUrl As String = If(Environment.GetEnvironmentVariable("SITE_URL"), "http://127.0.0.1:8080")
    Public Const PagePath As String = "/Pharmacy/DepartmentReturn.aspx"

    Private ReadOnly _client As New HttpClient(New HttpClientHandler With {.CookieContainer = New CookieContainer()})
    Private _pageUrl As String = PagePath
    Public Property Html As String
    Public Property Url As String

    Public Function GetPage(ByVal path As String) As String
        Dim response As HttpResponseMessage = _client.GetAsync(BaseUrl & path).Result
        Url = response.RequestMessage.RequestUri.PathAndQuery
        Html = response.Content.ReadAsStringAsync().Result
        Return Html
    End Function

    ''' <summary>Signs in through the sign-in stand-in, which sends the user on to the page (with the query).</summary>
    Public Function SignIn(ByVal phCode As String, Optional ByVal hoCode As String = "H1", Optional ByVal query As String = "",
                           Optional ByVal extra As String = "") As String
        _pageUrl = PagePath & query
        Return GetPage("/SignIn.ashx?UserCode=U1&HoCode=" & hoCode & "&PHCode=" & phCode & extra & "&ReturnUrl=" & WebUtility.UrlEncode(_pageUrl))
    End Function

    ''' <summary>The page's inputs, each as its attributes (value "" when it has none).</summary>
    Public Function Inputs() As List(Of Dictionary(Of String, String))
        Dim list As New List(Of Dictionary(Of String, String))
        For Each tag As Match In Regex.Matches(Html, "<input\b[^>]*>")
            Dim input As New Dictionary(Of String, String) From {{"value", ""}, {"id", ""}, {"type", "text"}}
            For Each attr As Match In Regex.Matches(tag.Value, "([\w-]+)=""([^""]*)""")
                input(attr.Groups(1).Value.ToLower()) = WebUtility.HtmlDecode(attr.Groups(2).Value)
            Next
            list.Add(input)
        Next
        Return list
    End Function

    ''' <summary>The value of the first input whose id ends with the text.</summary>
    Public Function Value(ByVal idEnd As String) As String
        Return Inputs().First(Function(i) i("id").EndsWith(idEnd))("value")
    End Function

    ''' <summary>The values of the inputs whose id matches the pattern, in page order.</summary>
    Public Function Values(ByVal idPattern As String) As List(Of String)
        Return Inputs().Where(Function(i) Regex.IsMatch(i("id"), idPattern)).Select(Function(i) i("value")).ToList()
    End Function

    ''' <summary>The scripts the server registered to run once the page has loaded.</summary>
    Public Function StartupScripts() As String
        Return String.Concat(Regex.Matches(Html, "//<!\[CDATA\[(.*?)//\]\]>", RegexOptions.Singleline).Select(Function(m) m.Groups(1).Value))
    End Function

    ''' <summary>Posts the form back as the browser does when the button (the first input whose id ends so) is clicked;
    ''' values are given by the end of the input's id, and a checkbox given any value is checked.</summary>
    Public Function PostBack(ByVal button As String, Optional ByVal given As Dictionary(Of String, String) = Nothing) As String
        given = If(given, New Dictionary(Of String, String))
        Dim fields As New List(Of KeyValuePair(Of String, String))
        Dim clicked As Dictionary(Of String, String) = Inputs().First(Function(i) i("id").EndsWith(button))
        If clicked("type") = "image" Then
            fields.Add(New KeyValuePair(Of String, String)(clicked("name") & ".x", "1"))
            fields.Add(New KeyValuePair(Of String, String)(clicked("name") & ".y", "1"))
        Else
            fields.Add(New KeyValuePair(Of String, String)(clicked("name"), clicked("value")))
        End If
        For Each field As Dictionary(Of String, String) In Inputs().Where(Function(i) i.ContainsKey("name") AndAlso Not {"submit", "image", "button"}.Contains(i("type")))
            Dim key As String = given.Keys.FirstOrDefault(Function(k) field("id").EndsWith(k))
            If field("type") <> "checkbox" Then
                fields.Add(New KeyValuePair(Of String, String)(field("name"), If(key IsNot Nothing, given(key), field("value"))))
            ElseIf key IsNot Nothing OrElse field.ContainsKey("checked") Then
                fields.Add(New KeyValuePair(Of String, String)(field("name"), "on"))
            End If
        Next
        Html = _client.PostAsync(BaseUrl & _pageUrl, New FormUrlEncodedContent(fields)).Result.Content.ReadAsStringAsync().Result
        Return Html
    End Function

    ''' <summary>Calls a page method of the page with a JSON body; returns the JSON answer.</summary>
    Public Function PageMethod(ByVal name As String, ByVal json As String) As String
        Return _client.PostAsync(BaseUrl & PagePath & "/" & name, New StringContent(json, Encoding.UTF8, "application/json")) _
            .Result.Content.ReadAsStringAsync().Result
    End Function
End Class
