Imports System.Net
Imports System.Net.Http
Imports System.Text.RegularExpressions

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Test helper: one browser session against the started site (SITE_URL). It posts the page as a
''' browser does: every enabled field with its current value, view state included, plus
''' __EVENTTARGET for an HtmlInputButton, name.x/name.y for an image button, or a submit
''' button's name. Fields are named in full or by the end of their name.
''' </summary>
Public Class PageClient

    ''' <summary>
    ''' SITE_URL overrides the local default, so the same tests can run against any started site.
    ''' </summary>
    Public Shared ReadOnly BaseUrl As String = If(Environment.GetEnvironmentVariable("SITE_URL"), "http://127.0.0.1:8080")
    Public Const PagePath As String = "/Indent/OutletStockAdjustment.aspx"

    ''' <summary>
    ''' The cookie container keeps the session cookie from SignIn, so every later request through
    ''' this instance shares that session. A new PageClient is a new session.
    ''' </summary>
    Private ReadOnly _client As New HttpClient(New HttpClientHandler With {.CookieContainer = New CookieContainer()})

    Public Property Html As String
    Public Property Response As HttpResponseMessage

    Public Shared Function SignIn(Optional ByVal outlet As String = "OT1", Optional ByVal outletName As String = "Main Pharmacy") As PageClient
        Dim page As New PageClient
        ' The outlet name contains a space, so it is escaped for the query string.
        page.Open("/SignIn.aspx?UserName=ADMIN+USER&HoCode=H01&IndentOutletCode=" & outlet & "&IndentOutletName=" & Uri.EscapeDataString(outletName))
        Return page
    End Function

    Public Function Open(ByVal path As String) As PageClient
        ' Blocks on the call. HttpClientHandler follows redirects by default, so
        ' Response.RequestMessage holds the final address.
        Response = _client.GetAsync(BaseUrl & path).Result
        Html = Response.Content.ReadAsStringAsync().Result
        Return Me
    End Function

    Private Shared Function Attributes(ByVal tag As String) As Dictionary(Of String, String)
        ' Only name="value" pairs are read. Names are lowercased, the first of any duplicate wins,
        ' and values are HTML-decoded, so &amp; in markup compares as &.
        Return Regex.Matches(tag, "([\w-]+)=""([^""]*)""").Cast(Of Match)().GroupBy(Function(m) m.Groups(1).Value.ToLower()).
            ToDictionary(Function(g) g.Key, Function(g) WebUtility.HtmlDecode(g.First().Groups(2).Value))
    End Function

    ''' <summary>The fields a browser would post, in page order.</summary>
    Public Function Fields() As List(Of KeyValuePair(Of String, String))
        Dim result As New List(Of KeyValuePair(Of String, String))
        ' One alternative per element kind; Singleline lets select and textarea bodies span lines.
        ' Only one of groups 1, 2 and 4 is filled, so concatenating them yields that element's
        ' attributes.
        For Each m As Match In Regex.Matches(Html, "<input\b([^>]*)>|<select\b([^>]*)>(.*?)</select>|<textarea\b([^>]*)>(.*?)</textarea>", RegexOptions.Singleline)
            Dim a = Attributes(m.Groups(1).Value & m.Groups(2).Value & m.Groups(4).Value)
            ' As in a browser, unnamed and disabled fields are not posted.
            If Not a.ContainsKey("name") OrElse a.ContainsKey("disabled") Then Continue For
            Dim value As String
            If m.Groups(1).Success Then
                ' Buttons are left out here; Submit adds the clicked one itself.
                If {"image", "submit", "button"}.Contains(If(a.ContainsKey("type"), a("type"), "text")) Then Continue For
                value = If(a.ContainsKey("value"), a("value"), "")
            ElseIf m.Groups(2).Success Then
                Dim options = Regex.Matches(m.Groups(3).Value, "<option([^>]*)>").Cast(Of Match)().Select(Function(o) o.Groups(1).Value).ToList()
                ' A select posts its selected option, or its first option when none is marked, or
                ' an empty string when it has no options.
                Dim chosen = If(options.FirstOrDefault(Function(o) o.Contains("selected")), options.FirstOrDefault())
                value = If(chosen Is Nothing, "", Attributes(chosen)("value"))
            Else
                ' A browser drops one leading line break after the textarea tag, so it is trimmed
                ' here too.
                value = WebUtility.HtmlDecode(m.Groups(5).Value.TrimStart(ChrW(13), ChrW(10)))
            End If
            result.Add(New KeyValuePair(Of String, String)(a("name"), value))
        Next
        Return result
    End Function

    Public Function Names(ByVal suffix As String) As List(Of String)
        ' Matches the whole name or the part after a $, so txtPQty finds
        ' rptBatchdetails$ctl01$txtPQty but not txtFootPQty.
        Return Fields().Select(Function(f) f.Key).Where(Function(n) n.EndsWith("$" & suffix) OrElse n = suffix).ToList()
    End Function

    Public Function Value(ByVal name As String) As String
        Dim form = Fields()
        ' Returns the first match in page order, and throws when no field matches.
        Return form.First(Function(f) f.Key = name OrElse f.Key.EndsWith("$" & name)).Value
    End Function

    ''' <summary>The name of a button beside a field, e.g. the footer's btnAdd beside hdnFootItCode.</summary>
    Public Function Beside(ByVal fieldSuffix As String, ByVal button As String, Optional ByVal index As Integer = 0) As String
        ' Swaps the field's own name for the button's within the same naming container. For
        ' example, a$ctl02$hdnFootItCode with btnAdd gives a$ctl02$btnAdd.
        Dim name As String = Names(fieldSuffix)(index)
        Return name.Substring(0, name.Length - fieldSuffix.Length) & button
    End Function

    ''' <summary>Posts the form; changes are name (or the end of the first such name), value pairs.</summary>
    Private Function Submit(ByVal target As String, ByVal extra As IEnumerable(Of KeyValuePair(Of String, String)), ByVal changes() As String) As PageClient
        Dim form = Fields()
        ' Changes come in name, value pairs; a trailing unpaired element is ignored.
        For i As Integer = 0 To changes.Length - 2 Step 2
            Dim change As String = changes(i)
            ' An exact name wins; otherwise the first suffix match is used, and an unknown name
            ' throws.
            Dim name As String = If(form.Any(Function(f) f.Key = change), change, Names(change).First())
            Dim position As Integer = form.FindIndex(Function(f) f.Key = name)
            ' Replaced in place, so the posted order stays the page's order.
            form(position) = New KeyValuePair(Of String, String)(name, changes(i + 1))
        Next
        ' The page's own __EVENTTARGET is dropped so that exactly one is posted. Image and submit
        ' clicks post it empty, and the server then identifies the button by its own key.
        form.RemoveAll(Function(f) f.Key = "__EVENTTARGET")
        form.Add(New KeyValuePair(Of String, String)("__EVENTTARGET", target))
        form.AddRange(extra)
        Dim body As String = String.Join("&", form.Select(Function(f) WebUtility.UrlEncode(f.Key) & "=" & WebUtility.UrlEncode(f.Value)))
        ' Always posts to PagePath, whatever the form's action.
        Response = _client.PostAsync(BaseUrl & PagePath, New StringContent(body, Text.Encoding.UTF8, "application/x-www-form-urlencoded")).Result
        Html = Response.Content.ReadAsStringAsync().Result
        Return Me
    End Function

    ''' <summary>An HtmlInputButton: __doPostBack(name).</summary>
    Public Function Click(ByVal name As String, ParamArray changes() As String) As PageClient
        Return Submit(name, {}, changes)
    End Function

    Public Function ClickImage(ByVal name As String, ParamArray changes() As String) As PageClient
        ' A browser posts the click point of an image button as name.x and name.y; any coordinates
        ' serve.
        Return Submit("", {New KeyValuePair(Of String, String)(name & ".x", "4"), New KeyValuePair(Of String, String)(name & ".y", "4")}, changes)
    End Function

    Public Function ClickSubmit(ByVal name As String, ParamArray changes() As String) As PageClient
        Return Submit("", {New KeyValuePair(Of String, String)(name, "")}, changes)
    End Function

    ''' <summary>The texts of the ShowError calls the response registered.</summary>
    Public Function Messages() As List(Of String)
        ' Captures the text between the quotes of each ShowError call, with surrounding spaces
        ' trimmed, in page order.
        Return Regex.Matches(Html, "ShowError\('\w+',\s*'\s*(.*?)\s*'\)").Cast(Of Match)().Select(Function(m) m.Groups(1).Value).ToList()
    End Function

End Class
