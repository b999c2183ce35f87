' Stand-in for the hospital system's sign-in page, which is not part of this project. It checks no
' password and grants no rights (those come from the user_rights table): it puts the user named in
' the query string into the session and sends the browser on to ReturnUrl or to the requisition page.
Imports System.Web
Imports System.Web.SessionState

Public Class SignIn
    Implements IHttpHandler, IRequiresSessionState

    Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
        Get
            Return True
        End Get
    End Property

    Public Sub ProcessRequest(ByVal context As HttpContext) Implements IHttpHandler.ProcessRequest
        Dim query = context.Request.QueryString
        If String.IsNullOrEmpty(query("UserCode")) Then
            context.Response.Write("<form>User code <input name=""UserCode""> User name <input name=""UserName""> Hospital <input name=""HoCode"">" &
                                   "<input type=""hidden"" name=""ReturnUrl"" value=""" & HttpUtility.HtmlAttributeEncode(query("ReturnUrl")) & """> <input type=""submit"" value=""Sign in""></form>")
            Return
        End If
        context.Session("UserCode") = query("UserCode")
        context.Session("UserName") = query("UserName")
        context.Session("HoCode") = query("HoCode")
        context.Response.Redirect(If(String.IsNullOrEmpty(query("ReturnUrl")), "~/OP/OPChartRequisition.aspx?Module=OP", query("ReturnUrl")))
    End Sub

End Class
