'Stand-in for the hospital application's sign-in, which this repository doesn't hold.
'It checks no user: it takes a store counter from its form or query string, keeps it in
'Session("StoreCounter") and returns to the GRN support page. Registered in web.config as Login.aspx.
Public Class SignIn
    Implements IHttpHandler, System.Web.SessionState.IRequiresSessionState

    Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
        Get
            Return True
        End Get
    End Property

    Public Sub ProcessRequest(ByVal context As HttpContext) Implements IHttpHandler.ProcessRequest
        Dim storeCounter As String = context.Request("StoreCounter")
        If String.IsNullOrEmpty(storeCounter) Then
            context.Response.Write("<html><body><form method=""post"">Store counter <input name=""StoreCounter"" /> <input type=""submit"" value=""Sign in"" /></form></body></html>")
        Else
            context.Session("StoreCounter") = storeCounter
            context.Response.Redirect("~/PharmacyStore/StoreGRNSupport.aspx", False)
        End If
    End Sub

End Class
