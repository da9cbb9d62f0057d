Imports System.Globalization
Imports System.IO
Imports System.Web
Imports System.Web.UI

Public Class GenFunction

    'Sends the browser to the sign-in page when the session holds no signed-in user.
    Public Sub CheckSession()
        ' By default Response.Redirect ends the request here, so the caller's code after this
        ' check does not run for a signed-out user.
        If HttpContext.Current.Session("UserName") Is Nothing Then
            HttpContext.Current.Response.Redirect("~/Login.aspx")
        End If
    End Sub

    Public Function GetDateString(ByVal dtDate As Date, ByVal strFormat As String) As String
        Return dtDate.ToString(strFormat, CultureInfo.InvariantCulture)
    End Function

    Public Function ConvertToDate(ByVal strDate As String, ByRef dtDate As Date, ByVal strFormat As String) As Boolean
        ' Returns False for text that is not in exactly this format or is not a real date, such as
        ' 31/02/2001, and then sets dtDate to Date.MinValue.
        Return Date.TryParseExact(strDate, strFormat, CultureInfo.InvariantCulture, DateTimeStyles.None, dtDate)
    End Function

    'Runs the script in the browser after the postback, full or partial.
    Public Sub RunScript(ByVal objPage As Page, ByVal strScript As String, ByVal blnClientBlock As Boolean)
        If blnClientBlock Then
            ' A new Guid key on each call keeps several scripts in one postback from replacing
            ' each other. The block form renders near the start of the form, and the startup form
            ' near its end, after the controls.
            ScriptManager.RegisterClientScriptBlock(objPage, objPage.GetType, Guid.NewGuid.ToString, strScript, True)
        Else
            ScriptManager.RegisterStartupScript(objPage, objPage.GetType, Guid.NewGuid.ToString, strScript, True)
        End If
    End Sub

    Public Sub AddToLogFile(ByVal strMessage As String, ByVal ex As Exception, ByVal strPageName As String, ByVal strUserName As String)
        ' Each entry is a timestamp line followed by the full exception text. ex must not be
        ' Nothing, since ex.ToString is called on it.
        File.AppendAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "App_Data", "ErrorLog.txt"),
                           DateTime.Now.ToString("dd/MM/yyyy HH:mm:ss", CultureInfo.InvariantCulture) & " " & strMessage & " " & strPageName & " " & strUserName & vbCrLf & ex.ToString & vbCrLf)
    End Sub

End Class
