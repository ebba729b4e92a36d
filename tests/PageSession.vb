Imports System.Net
Imports System.Net.Http
Imports System.Text
Imports System.Text.RegularExpressions

''' <summary>The running page as a browser sees it: a GET, then post-backs of the page's own form fields.</summary>
Public Class PageSession
    Const Url As String = "http://127.0.0.1:8080/IP/IPBillEdit.aspx"
    Private ReadOnly client As New HttpClient(New HttpClientHandler With {.CookieContainer = New CookieContainer()})
    Public Property Html As String

    Public Sub New()
        Html = client.GetStringAsync(Url).Result
    End Sub

    ''' <summary>Posts the form as it stands with the given name/value pairs on top: a button's name, or what the page's scripts set.</summary>
    Public Function Post(ParamArray pairs() As String) As PageSession
        Dim form As New Dictionary(Of String, String)
        For Each input As Match In Regex.Matches(Html, "<input[^>]*>")
            Dim name As String = Attr(input.Value, "name")
            If name Is Nothing OrElse {"submit", "image", "button", "checkbox"}.Contains(Attr(input.Value, "type")) Then Continue For
            form(name) = If(Attr(input.Value, "value"), "")
        Next
        For i As Integer = 0 To pairs.Length - 1 Step 2
            form(pairs(i)) = pairs(i + 1)
        Next
        Dim body As String = String.Join("&", form.Select(Function(f) WebUtility.UrlEncode(f.Key) & "=" & WebUtility.UrlEncode(f.Value)))
        Dim response As HttpResponseMessage = client.PostAsync(Url, New StringContent(body, Encoding.UTF8, "application/x-www-form-urlencoded")).Result
        response.EnsureSuccessStatusCode()
        Html = response.Content.ReadAsStringAsync().Result
        Return Me
    End Function

    ''' <summary>Posts an image button (a repeater's command image) as a browser does: its name with .x and .y.</summary>
    Public Function Click(ByVal imageName As String, ParamArray pairs() As String) As PageSession
        Return Post(pairs.Concat({imageName & ".x", "4", imageName & ".y", "4"}).ToArray())
    End Function

    ''' <summary>Searches the patient as Enter in the patient box does.</summary>
    Public Function Find(ByVal patient As String) As PageSession
        Return Post("txtPatientID", patient, "btnPatientSearch", "Button")
    End Function

    ''' <summary>Values of the inputs with that id, or with that name inside a repeater (id …_name or …_name_0, …_name_1).</summary>
    Public Function Values(ByVal name As String) As String()
        Return Regex.Matches(Html, "<input[^>]*\bid=(""|')([^""']*_)?" & name & "(_\d+)?\1[^>]*>").Cast(Of Match)().
            Select(Function(m) If(Attr(m.Value, "value"), "")).ToArray()
    End Function

    Public Function Value(ByVal name As String) As String
        Return Values(name).Single()
    End Function

    ''' <summary>Texts of the labels with that name, as Values.</summary>
    Public Function Texts(ByVal name As String) As String()
        Return Regex.Matches(Html, "<(span|label)\b[^>]*\bid=""([^""]*_)?" & name & "(_\d+)?""[^>]*>([^<]*)</\1>").Cast(Of Match)().
            Select(Function(m) WebUtility.HtmlDecode(m.Groups(4).Value)).ToArray()
    End Function

    Public Function Text(ByVal name As String) As String
        Return Texts(name).Single()
    End Function

    ''' <summary>The form name of the n-th input with that name inside a repeater.</summary>
    Public Function FormName(ByVal name As String, ByVal n As Integer) As String
        Dim m As Match = Regex.Matches(Html, "<input[^>]*\bid=""[^""]*_" & name & "(_\d+)?""[^>]*>")(n)
        Return Attr(m.Value, "name")
    End Function

    Private Shared Function Attr(ByVal tag As String, ByVal name As String) As String
        Dim m As Match = Regex.Match(tag, "\b" & name & "=(""([^""]*)""|'([^']*)')")
        Return If(m.Success, WebUtility.HtmlDecode(m.Groups(2).Value & m.Groups(3).Value), Nothing)
    End Function
End Class
