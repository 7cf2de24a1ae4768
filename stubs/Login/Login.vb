' STAND-IN: not the real sign-in page. The larger program's sign-in service is not part of this
' project; this plain replacement, served at ~/Login.aspx, only lets the page run here.
' It puts the HoCode that it is given (query or form) into the session and redirects to ReturnUrl;
' without a HoCode it answers 400.
Imports System.Web.UI

Namespace ASP
    Public Class login_aspx
        Inherits Page
        Implements System.Web.SessionState.IRequiresSessionState

        Protected Overrides Sub OnLoad(ByVal e As EventArgs)
            Dim strHoCode As String = Request("HoCode")
            If String.IsNullOrEmpty(strHoCode) Then
                Response.StatusCode = 400
                Response.End()
            End If
            Session("HoCode") = strHoCode
            Response.Redirect(Request("ReturnUrl"), True)
        End Sub
    End Class
End Namespace
