Imports System.IO
Imports System.Web
Imports System.Web.UI

Namespace Cylaza.Mediware.CAS.Core

    Public Class GenFunction

        ''' <summary>
        ''' When nobody is signed in (the session holds no HoCode), sends the browser to the sign-in
        ''' page with a ReturnUrl back to this request, and ends the request.
        ''' </summary>
        Public Sub CheckSession()
            Dim context As HttpContext = HttpContext.Current
            If context.Session("HoCode") Is Nothing Then
                context.Response.Redirect("~/Login.aspx?ReturnUrl=" & HttpUtility.UrlEncode(context.Request.RawUrl), True)
            End If
        End Sub

        ''' <summary>
        ''' Registers the script with the page's ScriptManager, so that the browser runs it after a
        ''' full postback and after an UpdatePanel's partial one. With blnScriptBlock True it goes in
        ''' as a client script block, which runs before the form's controls exist; with False as a
        ''' startup script, which runs once they do.
        ''' </summary>
        Public Sub RunScript(ByVal page As Page, ByVal strScript As String, ByVal blnScriptBlock As Boolean)
            If blnScriptBlock Then
                ScriptManager.RegisterClientScriptBlock(page, page.GetType(), strScript, strScript, True)
            Else
                ScriptManager.RegisterStartupScript(page, page.GetType(), strScript, strScript, True)
            End If
        End Sub

        ''' <summary>
        ''' Appends the time, the user, the module, the message and the exception to the site's
        ''' App_Data\ErrorLog.txt. It never throws: a log that cannot be written is skipped.
        ''' </summary>
        Public Sub AddToLogFile(ByVal strMessage As String, ByVal ex As Exception, ByVal strUser As String, ByVal strModule As String)
            Try
                Dim strFolder As String = Path.Combine(HttpRuntime.AppDomainAppPath, "App_Data")
                Directory.CreateDirectory(strFolder)
                File.AppendAllText(Path.Combine(strFolder, "ErrorLog.txt"), DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") & " " & strUser & " " & strModule & " " & strMessage & vbCrLf & Convert.ToString(ex) & vbCrLf)
            Catch
            End Try
        End Sub

    End Class

End Namespace
