' A stand-in for the hospital system's sign-in, which is not part of this project: no password store.
' /Login.aspx?user=NAME marks the session signed in as NAME, the way GenFunction.CheckSession checks it, and goes on to the page.
Namespace ASP

    Public Class login_aspx
        Inherits System.Web.UI.Page
        Implements System.Web.SessionState.IRequiresSessionState

        Protected Overrides Sub OnLoad(ByVal e As EventArgs)
            If Not String.IsNullOrEmpty(Request.QueryString("user")) Then
                Session("UserName") = Request.QueryString("user")
                Response.Redirect("~/DoctorIncentive/BillwiseIncentiveEdit.aspx")
            End If
            Response.Write("<form>User <input name=""user"" /> <input type=""submit"" value=""Sign in"" /></form>")
        End Sub

    End Class

End Namespace
