Imports System.Globalization
Imports System.IO
Imports System.Web.UI

Namespace Cylaza.Sysatro.CAS.Core
    Public Class GenFunction
        ''' <summary>Sends a visitor with no signed-in user to the sign-in page, with the address to come back to.</summary>
        Public Sub CheckSession()
            Dim context As HttpContext = HttpContext.Current
            ' The session key is the one the sign-in page sets. Response.Redirect ends the request
            ' here by default. The whole address, query string included, is URL-encoded so it
            ' travels as one ReturnUrl value.
            If context.Session("UserCode") Is Nothing Then
                context.Response.Redirect("~/Login.aspx?ReturnUrl=" & HttpUtility.UrlEncode(context.Request.RawUrl))
            End If
        End Sub

        Public Sub RunScript(ByVal page As Page, ByVal Script As String, Optional ByVal addScriptTag As Boolean = False)
            If addScriptTag Then
                ' Wrapping delays the script until jQuery reports the page ready. The three spaces
                ' appear in the output as written, and the page tests match that exact text.
                Script = "$(document).ready(function() {" & _
                      "   " & Script & "});"
            End If

            ' Each block needs its own key, because a second registration with an equal key on the
            ' same request is dropped. The key joins the time, to the second, with a random
            ' number, so blocks within one second differ only by that number.
            ScriptManager.RegisterClientScriptBlock(page, page.GetType(), Now.ToString("yyyyMMddHHmmss") & CStr(Rnd(1500)), Script, True)
        End Sub

        Public Function ConvertToDate(ByVal text As String, ByRef result As DateTime, ByVal format As String) As Boolean
            ' Returns False for any text that does not match format exactly, such as 31 February;
            ' result is then left at DateTime.MinValue.
            Return DateTime.TryParseExact(text, format, CultureInfo.InvariantCulture, DateTimeStyles.None, result)
        End Function

        ''' <summary>Appends a time-stamped entry to the site's log file, App_Data/Log.txt.</summary>
        Public Sub AddToLogFile(ByVal message As String, ByVal ex As Exception)
            Dim folder As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "App_Data")
            Directory.CreateDirectory(folder)
            ' The folder is made first because AppendAllText creates the file but not its
            ' directory. Each call writes the message, then the exception's full text with its
            ' stack trace.
            File.AppendAllText(Path.Combine(folder, "Log.txt"), Now.ToString("yyyy-MM-dd HH:mm:ss") & " " & message & vbCrLf & ex.ToString() & vbCrLf)
        End Sub
    End Class
End Namespace
