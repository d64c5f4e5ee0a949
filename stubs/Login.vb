' Stand-in for the hospital's sign-in page (~/Login.aspx): it takes UserCode, UserName, HoCode and LbCode
' from the query or its small form, puts them into Session under those names and returns to ReturnUrl.
' It checks no password.
Imports System.Web
Imports System.Web.UI

Public Class Login
    Inherits Page
    Implements SessionState.IRequiresSessionState

    Private ReadOnly _fields As String() = {"UserCode", "UserName", "HoCode", "LbCode"}

    Protected Overrides Sub OnLoad(e As EventArgs)
        If Not String.IsNullOrEmpty(Request.QueryString("UserCode")) Then
            For Each sField As String In _fields
                Session(sField) = Request.QueryString(sField)
            Next
            Response.Redirect(If(Request.QueryString("ReturnUrl"), "~/"))
        End If
    End Sub

    Protected Overrides Sub Render(writer As HtmlTextWriter)
        writer.Write("<!DOCTYPE html><html><head><title>Sign in</title></head><body><form method=""get"">")
        For Each sField As String In _fields
            writer.Write("<p><label>{0} <input name=""{0}"" /></label></p>", sField)
        Next
        writer.Write("<input type=""hidden"" name=""ReturnUrl"" value=""{0}"" /><input type=""submit"" value=""Sign in"" /></form></body></html>",
                     HttpUtility.HtmlAttributeEncode(Request.QueryString("ReturnUrl")))
    End Sub
End Class
