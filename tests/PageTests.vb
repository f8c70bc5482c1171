Imports System.Globalization
Imports System.IO
Imports System.Net
Imports Xunit

''' <summary>
''' The page through the running site (tests/run starts it) with the sample rows of tests/data.sql.
''' </summary>
Public Class PageTests
    ''' <summary>
    ''' Goes from the test binaries two folders up into src/App_Data, which is where AddToLogFile
    ''' writes when the site runs from src.
    ''' </summary>
    Private Shared ReadOnly ErrorLog As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "src", "App_Data", "ErrorLog.txt")

    ''' <summary>
    ''' Counts whole years and takes one off if this year's birthday is still to come. For a birth
    ''' date of 2 Nov 1992 on 1 Nov 2030, 38 becomes 37.
    ''' </summary>
    Public Shared Function AgeToday(dob As Date) As Integer
        Dim age As Integer = Date.Today.Year - dob.Year
        Return If(dob.AddYears(age) > Date.Today, age - 1, age)
    End Function

    <Fact>
    Public Sub OpenListShowsTheOutletsPendingRequestsOldestFirst()
        Dim page As String = New Browser().SignIn("OUT1")
        ' Rows follow request date, not key: request 2 is older than request 1.
        Assert.Equal({"2", "1", "3", "4"}, Browser.KeySlnos(page))
        ' Before any search, the from-date box holds yesterday in dd/MM/yyyy.
        Assert.Contains("value=""" & Date.Today.AddDays(-1).ToString("dd/MM/yyyy", CultureInfo.InvariantCulture) & """", page)
        Dim rows As String() = Browser.Rows(page)
        Assert.Contains(" 1 </td> <td style=""width: 5%;""> 07/12/2026 ", rows(0))
        Assert.Contains("nophoto.png", rows(0))
        Assert.Contains(" Mrs.Anna Joseph ", rows(0))
        Assert.Contains(" 02/11/1992 ", rows(0))
        ' The age is worked out at run time because the displayed age changes with today's date.
        Assert.Contains($" {AgeToday(#11/2/1992#)} / F ", rows(0))
        Assert.Contains(" 0097150123 ", rows(0))
        Assert.Contains(" IP </td>", rows(0))
        Assert.Contains(" Check for bleeding a.. ", rows(0))
        Assert.Contains("Priority03.png", rows(0))
        Assert.Contains("../Files/PatientPhoto/1001.jpg", rows(1))
        Assert.Contains(" Mr.John Mathew ", rows(1))
        Assert.Contains(" 12 Main Street, Block B ", rows(1))
        Assert.Contains(" OP </td>", rows(1))
        Assert.DoesNotContain("Priority03.png", rows(1))
        Assert.Contains(" Ms.Leela Thomas ", rows(2))
    End Sub

    <Fact>
    Public Sub SearchListsTheRangeWithBothEndDays()
        Dim browser As New Browser()
        ' The range 8 to 10 Dec leaves out request 2, dated 7 Dec as the first row shows.
        Assert.Equal({"1", "3", "4"}, Browser.KeySlnos(browser.Search(browser.SignIn("OUT1"), "08/12/2026", "10/12/2026")))
    End Sub

    <Fact>
    Public Sub EmptyDateWarnsAndKeepsTheList()
        Dim browser As New Browser()
        Dim page As String = browser.SignIn("OUT1")
        ' A single space counts as no date. The page shows a warning inside a document-ready
        ' wrapper and keeps the unfiltered list without an error.
        Dim result As String = browser.Search(page, " ", "10/12/2026")
        Assert.Contains("$(document).ready(function() {   ShowError('Warning','Please enter from date ');});", result)
        Assert.DoesNotContain("Failed to load List", result)
        Assert.Equal({"2", "1", "3", "4"}, Browser.KeySlnos(result))
        result = browser.Search(page, "08/12/2026", "")
        Assert.Contains("$(document).ready(function() {   ShowError('Warning','Please enter to date ');});", result)
        Assert.DoesNotContain("Failed to load List", result)
        Assert.Equal({"2", "1", "3", "4"}, Browser.KeySlnos(result))
    End Sub

    <Fact>
    Public Sub UnparseableDateFailsAndIsLogged()
        ' The log is read before the request, so only text appended by this search is checked.
        Dim logged As String = If(File.Exists(ErrorLog), File.ReadAllText(ErrorLog), "")
        Dim browser As New Browser()
        ' "31/02/2026" fits the format but cannot be parsed. The page reports a load failure and
        ' logs "Invalid To Date".
        Dim result As String = browser.Search(browser.SignIn("OUT1"), "08/12/2026", "31/02/2026")
        Assert.Contains("ShowError('Error','Failed to load List ');", result)
        Assert.Contains("Invalid To Date", File.ReadAllText(ErrorLog).Substring(logged.Length))
    End Sub

    <Fact>
    Public Sub NoSessionSendsToTheSignIn()
        ' A new Browser has no session cookie. With redirects not followed, the 302 itself can be
        ' inspected.
        Dim response = New Browser(followRedirects:=False).Open(Browser.PagePath)
        Assert.Equal(HttpStatusCode.Found, response.StatusCode)
        ' The redirect to ~/Login.aspx arrives as a site-root path.
        Assert.Equal("/Login.aspx", response.Headers.Location.OriginalString)
    End Sub
End Class
