' Stand-in for the main application's sign-in page and frame, which are not part of this project.
' GET: a form for hospital, user and outlet. POST: sets the Session values that the main application's sign-in sets,
' then answers with its frame: the page (ReturnUrl, else the bill search) in an iframe, beside the frames
' #CallingPageDiv and #DivMainPage that the page's head script fills. No password and no rule of its own.
Imports System.Web
Imports System.Web.SessionState

Public Class LoginStandIn
    Implements IHttpHandler, IRequiresSessionState

    Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
        Get
            Return True
        End Get
    End Property

    Public Sub ProcessRequest(ByVal context As HttpContext) Implements IHttpHandler.ProcessRequest
        Dim request As HttpRequest = context.Request
        context.Response.ContentType = "text/html"
        If request.HttpMethod <> "POST" Then
            context.Response.Write("<!DOCTYPE html><html><head><title>Sign in</title></head><body><form method=""post"">" &
                "<label>Hospital code <input name=""HoCode"" /></label> <label>User code <input name=""UserCode"" /></label> " &
                "<label>User name <input name=""UserName"" /></label> <label>Outlet code <input name=""OutletCode"" /></label> " &
                "<input type=""submit"" id=""btnSignIn"" value=""Sign in"" /></form></body></html>")
            Return
        End If
        For Each name As String In {"HoCode", "UserCode", "UserName", "OutletCode"}
            context.Session(name) = request.Form(name)
        Next
        context.Session("BlOuCode") = request.Form("OutletCode")
        Dim target As String = If(request.QueryString("ReturnUrl"), "/Billing/PatientNoBillSearch.aspx")
        context.Response.Write("<!DOCTYPE html><html><head><title>Main application</title><script src=""/js/jquery.min.js""></script></head><body>" &
            "<iframe id=""PageFrame"" src=""" & HttpUtility.HtmlAttributeEncode(target) & """ style=""width: 100%; height: 600px""></iframe>" &
            "<iframe id=""CallingPageDiv""></iframe><iframe id=""DivMainPage""></iframe></body></html>")
    End Sub

End Class
