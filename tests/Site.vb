''' <summary>A browser for the tests, against the site that ./test.sh starts (SITE_URL): it keeps the
''' session cookie and posts the page's form back with the fields a browser would send.</summary>
Public Class Site
    Public Const PagePath As String = "/TV/TVOPTokenCallMapping.aspx"
    Private Shared ReadOnly Root As String = If(Environment.GetEnvironmentVariable("SITE_URL"), "http://127.0.0.1:8080")
    Private ReadOnly _Cookies As New CookieContainer
    ''' <summary>The last page's HTML and the path it was answered from, after redirects.</summary>
    Public Html, Path As String

    Public Shared Function SignIn(ByVal UserCode As String, ByVal HoCode As String) As Site
        Dim _Site As New Site
        _Site.Html = _Site.Send("/SignIn.axd?UserCode=" & UserCode & "&HoCode=" & HoCode, Nothing, Nothing)
        Return _Site
    End Function

    Public Function Send(ByVal Url As String, ByVal Body As String, ByVal ContentType As String) As String
        Dim _Request As HttpWebRequest = WebRequest.Create(Root & Url)
        _Request.CookieContainer = _Cookies
        If Body IsNot Nothing Then
            _Request.Method = "POST"
            _Request.ContentType = ContentType
            Using _Writer As New IO.StreamWriter(_Request.GetRequestStream())
                _Writer.Write(Body)
            End Using
        End If
        Using _Response As WebResponse = _Request.GetResponse(), _Reader As New IO.StreamReader(_Response.GetResponseStream())
            Path = _Response.ResponseUri.AbsolutePath
            Return _Reader.ReadToEnd()
        End Using
    End Function

    ''' <summary>The text of the last page's script blocks: what runs in the browser.</summary>
    Public Function Scripts() As String
        Return String.Concat(Regex.Matches(Html, "<script[^>]*>(.*?)</script>", RegexOptions.Singleline).Cast(Of Match).Select(Function(m) m.Groups(1).Value))
    End Function

    ''' <summary>What the browser would post from the last page: every hidden and text input, and the
    ''' selected (else the first) option of each select that is not disabled.</summary>
    Public Function Fields() As Dictionary(Of String, String)
        Dim _Fields As New Dictionary(Of String, String)
        For Each _Input As Match In Regex.Matches(Html, "<input[^>]*>")
            If Regex.IsMatch(_Input.Value, "type=""(hidden|text)""") Then _Fields(Attribute(_Input.Value, "name")) = Attribute(_Input.Value, "value")
        Next
        For Each _Select As Match In Regex.Matches(Html, "<select([^>]*)>(.*?)</select>", RegexOptions.Singleline)
            Dim _Options As MatchCollection = Regex.Matches(_Select.Groups(2).Value, "<option[^>]*>")
            If _Select.Groups(1).Value.Contains("disabled") OrElse _Options.Count = 0 Then Continue For
            Dim _Chosen As Match = If(_Options.Cast(Of Match).FirstOrDefault(Function(o) o.Value.Contains("selected")), _Options(0))
            _Fields(Attribute(_Select.Groups(1).Value, "name")) = Attribute(_Chosen.Value, "value")
        Next
        Return _Fields
    End Function

    ''' <summary>Posts the form back with these name, value pairs added, e.g. "btnAdd.x", "1", "btnAdd.y", "1".</summary>
    Public Function Post(ByVal ParamArray NamesAndValues() As String) As String
        Dim _Fields As Dictionary(Of String, String) = WithPairs(Fields(), NamesAndValues)
        Html = Send(PagePath, String.Join("&", _Fields.Select(Function(f) Uri.EscapeDataString(f.Key) & "=" & Uri.EscapeDataString(f.Value))), "application/x-www-form-urlencoded")
        Return Html
    End Function

    ''' <summary>Calls the page method LoadAjax as the page's script does and returns its answer "d".</summary>
    Public Function LoadAjax(ByVal ParamArray NamesAndValues() As String) As String
        Dim _ParamData As Dictionary(Of String, String) = WithPairs(New Dictionary(Of String, String), NamesAndValues)
        Dim _Json As New System.Web.Script.Serialization.JavaScriptSerializer
        Dim _Body As String = _Json.Serialize(New Dictionary(Of String, Object) From {{"paramData", _ParamData}})
        Return _Json.Deserialize(Of Dictionary(Of String, Object))(Send(PagePath & "/LoadAjax", _Body, "application/json; charset=utf-8"))("d")
    End Function

    Private Shared Function WithPairs(ByVal Target As Dictionary(Of String, String), ByVal NamesAndValues() As String) As Dictionary(Of String, String)
        For i As Integer = 0 To NamesAndValues.Length - 1 Step 2
            Target(NamesAndValues(i)) = NamesAndValues(i + 1)
        Next
        Return Target
    End Function

    Private Shared Function Attribute(ByVal Tag As String, ByVal Name As String) As String
        Return WebUtility.HtmlDecode(Regex.Match(Tag, "\b" & Name & "=""([^""]*)""").Groups(1).Value)
    End Function
End Class
