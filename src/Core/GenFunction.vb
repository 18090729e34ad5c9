Imports System.Globalization
Imports System.IO
Imports System.Web
Imports System.Web.UI

Namespace Cylaza.Mediware.CAS.Core
    ''' <summary>
    ''' Helpers bound to the current HTTP request: a session check, client script registration,
    ''' exact date parsing and the error log.
    ''' </summary>
    Public Class GenFunction

        Public Sub CheckSession()
            Dim context As HttpContext = HttpContext.Current
            ' A missing UserCode counts as not signed in. The return address is the raw path and
            ' query, URL-encoded, so /Billing/PatientNoBillSearch.aspx becomes
            ' %2fBilling%2fPatientNoBillSearch.aspx. Redirect with one argument also ends the
            ' response.
            If context.Session("UserCode") Is Nothing Then
                context.Response.Redirect("~/Login.aspx?ReturnUrl=" & HttpUtility.UrlEncode(context.Request.RawUrl))
            End If
        End Sub

        Public Sub RunScript(ByVal page As Page, ByVal script As String, ByVal startup As Boolean)
            If startup Then
                ' The script text is also the key, so registering the same script twice on a page
                ' emits it once. Startup scripts go after the form's elements; blocks go before
                ' them.
                ScriptManager.RegisterStartupScript(page, page.GetType(), script, script, True)
            Else
                ScriptManager.RegisterClientScriptBlock(page, page.GetType(), script, script, True)
            End If
        End Sub

        Public Function ConvertToDate(ByVal text As String, ByRef value As DateTime, ByVal format As String) As Boolean
            ' The text must match the format exactly under the invariant culture. On a mismatch
            ' this returns False and value is left as DateTime.MinValue.
            Return DateTime.TryParseExact(text, format, CultureInfo.InvariantCulture, DateTimeStyles.None, value)
        End Function

        Public Sub AddToLogFile(ByVal message As String, ByVal ex As Exception, ByVal firstNote As String, ByVal secondNote As String)
            Dim path As String = HttpContext.Current.Server.MapPath("~/App_Data/ErrorLog.txt")
            ' Each call appends one entry: the local time, the message, the full exception text,
            ' then both notes. ex.ToString() needs a real exception.
            File.AppendAllText(path, DateTime.Now.ToString("dd/MM/yyyy HH:mm:ss", CultureInfo.InvariantCulture) & " " & message & vbCrLf & ex.ToString() & vbCrLf & firstNote & " " & secondNote & vbCrLf)
        End Sub

    End Class
End Namespace
