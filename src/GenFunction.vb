Imports System.IO

Public Class GenFunction

    'Sends a visitor whose session holds no store counter to the sign-in page.
    Public Sub CheckSession()
        If HttpContext.Current.Session("StoreCounter") Is Nothing Then
            HttpContext.Current.Response.Redirect("~/Login.aspx")
        End If
    End Sub

    'Runs the script in the browser after a full postback and after an UpdatePanel's partial one.
    Public Sub RunScript(ByVal page As System.Web.UI.Page, ByVal script As String, ByVal addScriptTags As Boolean)
        System.Web.UI.ScriptManager.RegisterStartupScript(page, page.GetType(), script, script, addScriptTags)
    End Sub

    Public Sub AddToLogFile(ByVal message As String, ByVal ex As Exception, ByVal userName As String, ByVal formName As String)
        Dim line As String = String.Join(" | ", Now.ToString("yyyy-MM-dd HH:mm:ss"), message, userName, formName, ex.ToString())
        File.AppendAllText(HttpContext.Current.Server.MapPath("~/App_Data/ErrorLog.log"), line & Environment.NewLine)
    End Sub

End Class
