' Stand-in for the program's sign-in, which is not part of this project. It checks no password: it
' stores the four session values that the page reads, taken from the query string, and opens the page.
Public Class SignIn
    Implements IHttpHandler, IRequiresSessionState

    Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
        Get
            Return True
        End Get
    End Property

    Public Sub ProcessRequest(ByVal context As HttpContext) Implements IHttpHandler.ProcessRequest
        For Each name As String In New String() {"HoCode", "UserCode", "UserName", "StoreCounter"}
            context.Session(name) = context.Request.QueryString(name)
        Next
        context.Response.Redirect("~/PharmacyStore/PurchaseReturnListView.aspx")
    End Sub
End Class
