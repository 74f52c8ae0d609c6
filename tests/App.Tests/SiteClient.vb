Imports System.Net
Imports System.Net.Http
Imports System.Text.RegularExpressions

'Drives the running site (./run start) as the browser does: it signs in through the stand-in,
'opens the page and posts back through the UpdatePanel, carrying the hidden fields along.
Public Class SiteClient
    Public Const Site As String = "http://127.0.0.1:8080"
    Public Const Page As String = Site & "/PharmacyStore/StoreGRNSupport.aspx"
    Public ReadOnly Client As New HttpClient(New HttpClientHandler With {.AllowAutoRedirect = False})
    Private ReadOnly fields As New Dictionary(Of String, String)
    Public Html As String

    Public Function Open(storeCounter As String) As String
        Client.GetAsync(Site & "/Login.aspx?StoreCounter=" & storeCounter).Result.Dispose()
        Return Take(Client.GetStringAsync(Page).Result)
    End Function

    'Clicks the control named ...$id, with the row checkboxes that stand after each of the texts checked.
    Public Function Click(id As String, ParamArray checkedRows() As String) As String
        Dim form As New Dictionary(Of String, String)(fields)
        Dim target = "ctl00$DoctorContentPlaceHolder$" & id
        form("ctl00$ScriptManager1") = "ctl00$DoctorContentPlaceHolder$UpdatePanel2|" & target
        form("__EVENTTARGET") = target
        form("__ASYNCPOST") = "true"
        For Each rowText In checkedRows
            form(Regex.Match(Html.Substring(Html.IndexOf(rowText)), "name=""([^""]*chkAddPO)""").Groups(1).Value) = "on"
        Next
        Dim request As New HttpRequestMessage(HttpMethod.Post, Page) With {.Content = New FormUrlEncodedContent(form)}
        request.Headers.Add("X-MicrosoftAjax", "Delta=true")
        Return Take(Client.SendAsync(request).Result.Content.ReadAsStringAsync().Result)
    End Function

    Private Function Take(response As String) As String
        Html = response
        For Each input As Match In Regex.Matches(response, "<input ([^>]*type=""hidden""[^>]*)>")
            fields(Regex.Match(input.Value, "name=""([^""]*)""").Groups(1).Value) = WebUtility.HtmlDecode(Regex.Match(input.Value, "value=""([^""]*)""").Groups(1).Value)
        Next
        For Each field As Match In Regex.Matches(response, "\|hiddenField\|([^|]*)\|([^|]*)\|")
            fields(field.Groups(1).Value) = field.Groups(2).Value
        Next
        Return response
    End Function
End Class
