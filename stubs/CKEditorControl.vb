' Stand-in for the CKEditor.NET editor control (not served by NuGet): a plain editable textarea
' that renders Text and takes the posted text back into Text. The editor's own settings are kept, not used.
Imports System.Collections.Specialized
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace CKEditor.NET
    Public Class CKEditorConfig
        Public toolbar As Object
    End Class

    Public Class CKEditorControl
        Inherits WebControl
        Implements IPostBackDataHandler

        Public Property config As New CKEditorConfig
        Public Property Text As String = ""
        Public Property BasePath As String
        Public Property ExtraPlugins As String

        Protected Overrides Sub Render(writer As HtmlTextWriter)
            writer.Write("<textarea id=""{0}"" name=""{1}"" class=""{2}"" style=""width: 100%; height: {3};"">{4}</textarea>",
                         ClientID, UniqueID, CssClass, Height, HttpUtility.HtmlEncode(Text))
        End Sub

        Public Function LoadPostData(postDataKey As String, postCollection As NameValueCollection) As Boolean Implements IPostBackDataHandler.LoadPostData
            Text = postCollection(postDataKey)
            Return False
        End Function

        Public Sub RaisePostDataChangedEvent() Implements IPostBackDataHandler.RaisePostDataChangedEvent
        End Sub
    End Class
End Namespace
