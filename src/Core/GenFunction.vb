Imports System.Globalization
Imports System.IO
Imports System.Web
Imports System.Web.UI

Namespace Cylaza.Sysatro.CAS.Core
    Public Class GenFunction
        ''' <summary>Sends a request whose session holds no user to the sign-in page, which returns to this URL.</summary>
        Public Sub CheckSession()
            Dim context As HttpContext = HttpContext.Current
            If context.Session("UserCode") Is Nothing Then
                context.Response.Redirect(VirtualPathUtility.ToAbsolute("~/Login.aspx") & "?ReturnUrl=" & HttpUtility.UrlEncode(context.Request.RawUrl))
            End If
        End Sub

        Public Function GetDateString(ByVal oDate As Object, ByVal sFormat As String) As String
            Return CDate(oDate).ToString(sFormat, CultureInfo.InvariantCulture)
        End Function

        ''' <summary>Appends the message and the exception to App_Data/ErrorLog.txt.</summary>
        Public Sub AddToLogFile(ByVal sMessage As String, ByVal ex As Exception, ByVal sFormName As String, ByVal sUserCode As String)
            File.AppendAllText(HttpContext.Current.Server.MapPath("~/App_Data/ErrorLog.txt"),
                               String.Format("{0:yyyy-MM-dd HH:mm:ss} {1} {2} {3}{4}{5}{4}", Now, sFormName, sUserCode, sMessage, Environment.NewLine, ex))
        End Sub

        ''' <summary>Runs the script in the browser once the page, or an async postback's update, has loaded.</summary>
        Public Sub RunScript(ByVal oPage As Page, ByVal sScript As String, ByVal bAddScriptTags As Boolean)
            ScriptManager.RegisterStartupScript(oPage, oPage.GetType(), Guid.NewGuid().ToString(), sScript, bAddScriptTags)
        End Sub
    End Class
End Namespace
