Imports System.Globalization
Imports System.IO
Imports System.Web
Imports System.Web.Hosting
Imports System.Web.UI

Namespace Cylaza.Sysatro.CAS.Core
    ''' <summary>
    ''' Helpers that the hospital system's pages share.
    ''' </summary>
    Public Class GenFunction
        ''' <summary>
        ''' Sends the browser to the sign-in page and ends the request when the session holds no
        ''' outlet.
        ''' </summary>
        Public Sub CheckSession()
            If HttpContext.Current.Session("OutletCode") Is Nothing Then
                HttpContext.Current.Response.Redirect("~/Login.aspx", True)
            End If
        End Sub

        ''' <summary>
        ''' Registers a script on the page through its ScriptManager. With addScriptTag the script
        ''' runs once the document is ready.
        ''' </summary>
        Public Sub RunScript(ByVal page As Page, ByVal Script As String, Optional ByVal addScriptTag As Boolean = False)
            If addScriptTag Then Script = "$(document).ready(function() {   " & Script & "});"
            ScriptManager.RegisterClientScriptBlock(page, page.GetType(), Date.Now.ToString("yyyyMMddHHmmss") & CStr(Rnd(1500)), Script, True)
        End Sub

        ''' <summary>
        ''' Parses text written in the given format. Returns False when the text does not fit it.
        ''' </summary>
        Public Function ConvertToDate(ByVal text As String, ByRef result As Date, ByVal format As String) As Boolean
            Return Date.TryParseExact(text, format, CultureInfo.InvariantCulture, DateTimeStyles.None, result)
        End Function

        Public Function GetDateString(ByVal value As Date, ByVal format As String) As String
            Return value.ToString(format, CultureInfo.InvariantCulture)
        End Function

        ''' <summary>
        ''' Appends a dated entry to App_Data/ErrorLog.txt of the site.
        ''' </summary>
        Public Sub AddToLogFile(ByVal message As String, ByVal ex As Exception, ByVal text1 As String, ByVal text2 As String)
            Dim _folder As String = HostingEnvironment.MapPath("~/App_Data")
            Directory.CreateDirectory(_folder)
            File.AppendAllText(Path.Combine(_folder, "ErrorLog.txt"), Date.Now.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture) & " " & message & vbCrLf & ex.ToString() & vbCrLf & text1 & " " & text2 & vbCrLf & vbCrLf)
        End Sub
    End Class
End Namespace
