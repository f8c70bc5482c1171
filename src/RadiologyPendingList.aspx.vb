' Lists pending radiology procedures for the outlet code held in session, either on first load or
' for a date range the user enters. Page_Load checks the session, fills the date boxes and calls
' InitializeContents, while the search button goes through FillSearchRepeater. Both loaders fetch
' a table from RadiologyBLL, append a PtImgPAth column holding the hospital web image path, and
' bind the table to the repeater, or bind an empty table when no rows come back. dateCondition,
' TrimData and TrimString are formatting helpers. Failures are logged and reported through a
' client-side ShowError call.
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Data
Imports System.Data.SqlClient
Imports Cylaza.Sysatro.CAS.Core
Imports Cylaza.Sysatro.CAS.Domain
Imports System.Web
Imports System.Web.Services
Imports System.Web.Script.Services
Imports System.Reflection
Partial Public Class Radiology_RadiologyPendingList
    Inherits System.Web.UI.Page
    Implements System.Web.SessionState.IRequiresSessionState

    Protected WithEvents scripmanager1 As Global.System.Web.UI.ScriptManager
    Protected WithEvents divLoadMessage As Global.System.Web.UI.UpdateProgress
    Protected WithEvents txtFromDate As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents txtToDate As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents btnSearch As Global.System.Web.UI.HtmlControls.HtmlInputButton
    Protected WithEvents rptPendingList As Global.System.Web.UI.WebControls.Repeater
    Protected WithEvents UpdParameter As Global.System.Web.UI.UpdatePanel
    Protected WithEvents form1 As Global.System.Web.UI.HtmlControls.HtmlForm

    ''' <summary>
    ''' One helper instance serves every handler on the page for the session check, logging, date
    ''' parsing and script registration.
    ''' </summary>
    Private _genFun As New GenFunction

    Protected Sub Page_Load(sender As Object, e As EventArgs) Handles Me.Load
        _genFun.CheckSession()
        If Not Page.IsPostBack Then
            ' Dates are written in dd/MM/yyyy with the invariant culture. FillSearchRepeater
            ' parses that same pattern, so the default range of yesterday to today can be searched
            ' unchanged.
            txtFromDate.Value = Date.Now.AddDays(-1).ToString("dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture)
            txtToDate.Value = Date.Now.ToString("dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture)
            InitializeContents()
        End If

    End Sub

    Public Sub InitializeContents()
        Try
            Dim _hospSettings As New HospitalSettingsDto
            Dim _settBll As New SettingsBLL
            _hospSettings = _settBll.GetHospitalSettings()
            Dim _dt As New DataTable
            ' The outlet code is read from session; the BLL receives Nothing if that entry is
            ' missing.
            _dt = (New RadiologyBLL).GetPendingProcedures(CType(Session("OutletCode"), String))

            If Not IsNothing(_dt) AndAlso _dt.Rows.Count > 0 Then


                ' The column is added only when rows exist, and every row gets the same path
                ' value.
                _dt.Columns.Add("PtImgPAth")

                For Each dr As DataRow In _dt.Rows

                    dr("PtImgPAth") = _hospSettings.WebImagePath.ToString()

                Next

                rptPendingList.DataSource = _dt
                rptPendingList.DataBind()
            Else

                ' Binding an empty table clears any rows left from an earlier bind.
                rptPendingList.DataSource = New DataTable
                rptPendingList.DataBind()

            End If

        Catch ex As Exception
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
            RunScript("ShowError('Warning', 'Page Load Error ');", False)
        End Try

    End Sub

    Private Sub RunScript(ByVal Script As String, Optional ByVal addScriptTag As Boolean = False)
        If addScriptTag Then Script = "$(document).ready(function() {   " & Script & "});"
        ' The key joins the current second with a random number so that several registrations in
        ' one response are unlikely to collide. When addScriptTag is True, the script is wrapped
        ' to run once the jQuery document is ready.
        ScriptManager.RegisterClientScriptBlock(Me, Me.GetType(), Date.Now.ToString("yyyyMMddHHmmss") & CStr(Rnd(1500)), Script, True)
    End Sub


    Protected Function dateCondition(ByVal o As Object, Optional ByVal ddmmStatus As Boolean = True) As String
        ' A DBNull value turns into an empty string here and returns ""; any other value must
        ' parse as a date or Convert throws.
        If String.IsNullOrEmpty(o.ToString) Then
            Return ""
        Else
            Dim _date As Date = Convert.ToDateTime(o.ToString)
            ' Years past 3100 are treated as open-ended, so a stored 31/12/9999 is shown as
            ' "Indefinate" rather than as a date.
            If _date.Year > 3100 Then
                Return "Indefinate"
            Else
                If ddmmStatus Then
                    Return Format(_date.Date, "dd/MM/yyyy")

                Else

                    ' This gives weekday name, two-digit day, abbreviated month and year, using
                    ' the current culture's names.
                    Return Format(_date.Date, "dddd, dd MMM yyyy")
                End If
            End If
        End If

    End Function

    Protected Sub btnSearch_ServerClick(sender As Object, e As EventArgs) Handles btnSearch.ServerClick
        FillSearchRepeater()
    End Sub

    Private Sub FillSearchRepeater()
        Try
            Dim _fromdate, _todate As Date

            Dim _Result As New DataTable
            Dim _errMsg As String = ""

            Dim _hospSettings As New HospitalSettingsDto
            Dim _settBll As New SettingsBLL
            _hospSettings = _settBll.GetHospitalSettings()
            ' Blank fields exit before any query is made. Text that fails dd/MM/yyyy parsing
            ' throws instead, so the catch logs it and shows the generic failure message.
            If txtFromDate.Value.Trim.Length <= 0 Then
                _genFun.RunScript(Me, "ShowError('Warning','Please enter from date ');", True)
                txtFromDate.Focus()
                Exit Sub
            ElseIf txtToDate.Value.Trim.Length <= 0 Then
                _genFun.RunScript(Me, "ShowError('Warning','Please enter to date ');", True)
                txtToDate.Focus()
                Exit Sub
            Else
                If Not _genFun.ConvertToDate(txtFromDate.Value.Trim, _fromdate, "dd/MM/yyyy") Then
                    Throw New Exception("Invalid From Date")
                End If
                If Not _genFun.ConvertToDate(txtToDate.Value.Trim, _todate, "dd/MM/yyyy") Then
                    Throw New Exception("Invalid To Date")
                End If

                _Result = (New RadiologyBLL).GetPendingProceduresSrch(_fromdate, _todate, CType(Session("OutletCode"), String))

                If Not IsNothing(_Result) AndAlso _Result.Rows.Count > 0 Then

                    _Result.Columns.Add("PtImgPAth")
                    For Each dr As DataRow In _Result.Rows
                        dr("PtImgPAth") = _hospSettings.WebImagePath.ToString()
                    Next


                    rptPendingList.DataSource = _Result
                    rptPendingList.DataBind()
                Else
                    rptPendingList.DataSource = New DataTable
                    rptPendingList.DataBind()
                End If

            End If

        Catch ex As Exception
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
            _genFun.RunScript(Me, "ShowError('Error','Failed to load List ');", True)
        Finally

        End Try
    End Sub

    Function TrimData(ByVal Val As Object) As String

        ' The length test uses the trimmed text, but the cut uses the untrimmed text. For example,
        ' a 25-character value returns its first 20 characters followed by "..", and values of 20
        ' characters or fewer return unchanged.
        If IsDBNull(Val) Then
            TrimData = ""
        Else
            If Val.ToString.Trim.Length > 20 Then
                TrimData = Val.ToString.Substring(0, 20) & ".."
            Else
                TrimData = Val
            End If
        End If

    End Function

    ''' <summary>
    ''' Unlike TrimData, this cuts to Len characters with no suffix. A value of exactly Len
    ''' characters is returned whole.
    ''' </summary>
    Protected Function TrimString(ByVal obj As Object, ByVal Len As Integer) As String
        If IsDBNull(obj) Then
            Return ""
        Else
            If obj.ToString.Trim.Length > Len Then
                Return obj.ToString.Substring(0, Len)
            Else
                Return obj.ToString
            End If
        End If
    End Function

End Class
