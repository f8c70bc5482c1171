Imports System.Net
Imports System.Net.Http
Imports System.Text
Imports System.Text.RegularExpressions

''' <summary>
''' The running site as a browser reaches it: one session's cookies, and postbacks that carry the
''' page's own hidden fields.
''' </summary>
Public Class Browser
    Public Const PagePath As String = "/Radiology/RadiologyPendingList.aspx"
    Private ReadOnly _client As HttpClient

    Public Sub New(Optional followRedirects As Boolean = True)
        _client = New HttpClient(New HttpClientHandler With {.CookieContainer = New CookieContainer, .AllowAutoRedirect = followRedirects}) With {.BaseAddress = New Uri("http://127.0.0.1:8080")}
    End Sub

    Public Function Open(path As String) As HttpResponseMessage
        Return _client.GetAsync(path).Result
    End Function

    Public Function PostBack(path As String, page As String, ParamArray fields() As String) As String
        Dim values As New Dictionary(Of String, String)
        For Each m As Match In Regex.Matches(page, "<input type=""hidden"" name=""(__\w+)"" id=""\w+"" value=""([^""]*)""")
            values(m.Groups(1).Value) = WebUtility.HtmlDecode(m.Groups(2).Value)
        Next
        For i As Integer = 0 To fields.Length - 1 Step 2
            values(fields(i)) = fields(i + 1)
        Next
        Dim body As String = String.Join("&", values.Select(Function(v) WebUtility.UrlEncode(v.Key) & "=" & WebUtility.UrlEncode(v.Value)))
        Return _client.PostAsync(path, New StringContent(body, Encoding.UTF8, "application/x-www-form-urlencoded")).Result.Content.ReadAsStringAsync().Result
    End Function

    ''' <summary>
    ''' Signs in through the sign-in page with the outlet and returns the pending list it leads to.
    ''' </summary>
    Public Function SignIn(outletCode As String) As String
        Return PostBack("/Login.aspx", Open("/Login.aspx").Content.ReadAsStringAsync().Result, "txtOutletCode", outletCode, "btnSignIn", "Sign in")
    End Function

    ''' <summary>
    ''' Posts the page back through the View button with the two dates.
    ''' </summary>
    Public Function Search(page As String, fromDate As String, toDate As String) As String
        Return PostBack(PagePath, page, "__EVENTTARGET", "btnSearch", "txtFromDate", fromDate, "txtToDate", toDate)
    End Function

    ''' <summary>
    ''' The list's rows, their white space folded.
    ''' </summary>
    Public Shared Function Rows(page As String) As String()
        Return Regex.Matches(page, "<tr>(.*?)</tr>", RegexOptions.Singleline).Cast(Of Match)().
            Where(Function(m) m.Value.Contains("hdnKeySlno")).
            Select(Function(m) Regex.Replace(m.Groups(1).Value, "\s+", " ")).ToArray()
    End Function

    Public Shared Function KeySlnos(page As String) As String()
        Return Regex.Matches(page, "hdnKeySlno\w*"" type=""hidden"" value=""(\d+)""").Cast(Of Match)().Select(Function(m) m.Groups(1).Value).ToArray()
    End Function
End Class
