Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports Cylaza.Mediware.CAS.Domain

Partial Public Class PharmacyStore_StoreGRNSupport
    Inherits System.Web.UI.Page

    Dim _DtList As New DataTable
    Dim _genFun As New GenFunction

    Dim _PharmacyStoreBLL As New Cylaza.Mediware.CAS.Domain.PharmacyStoreBLL

    ''' <summary>
    ''' Runs on every request, so the session check happens before any button handler, and only the
    ''' first GET seeds the hidden selection with 0.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            _genFun.CheckSession()
            If Not IsPostBack Then
                hdnPoSlNo.Value = 0
            End If

        Catch ex As Exception
            ' The exception is logged with method name and request URL and then swallowed, so the
            ' page still renders without a message to the user.
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodInfo.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try

    End Sub

    Protected Sub btnOrder_Click(sender As Object, e As EventArgs) Handles btnOrder.Click
        ' Passes an empty manufacturer code and a fixed supplier code.
        PendingPurchaseOrder("", "A003")
    End Sub

    ''' <summary>
    ''' Binds the store counter's pending orders and opens the dialog only when rows come back; a
    ''' null or empty result leaves the repeater as it was and shows nothing.
    ''' </summary>
    Private Sub PendingPurchaseOrder(MfCode As String, SupplierCode As String)
        Dim _dt As New DataTable
        _dt = _PharmacyStoreBLL.GetPendingPurchaseOrderForGRN(Session("StoreCounter"), MfCode, SupplierCode)
        If Not IsNothing(_dt) Then
            If _dt.Rows.Count > 0 Then
                rptPendingPO.DataSource = _dt
                rptPendingPO.DataBind()
                _genFun.RunScript(Me, "SetDialog();", True)
            End If
        End If

    End Sub

    Protected Sub btnOk_ServerClick(sender As Object, e As EventArgs) Handles btnOk.ServerClick
        ' Resets the selection and label so a second click starts from a fresh list.
        hdnPoSlNo.Value = 0
        lblPocSlno.Text = ""

        Dim _dt As New DataTable
        Try
            For Each li As RepeaterItem In rptPendingPO.Items
                If (CType(li.FindControl("chkAddPO"), HtmlInputCheckBox).Checked) Then
                    ' Each checked row appends its serial number wrapped in quotes after a
                    ' separator, always starting from the seeded 0.
                    hdnPoSlNo.Value = hdnPoSlNo.Value & "','" & CType(li.FindControl("hidPocSlno"), HtmlInputHidden).Value & "'"
                End If
            Next
            ' Example with rows 12 and 15 checked: 0','12'','15' becomes 0','12','15' here, then
            ' the trailing quote is trimmed to give 0','12','15.
            hdnPoSlNo.Value = hdnPoSlNo.Value.Replace("''", "'")
            hdnPoSlNo.Value = hdnPoSlNo.Value.TrimEnd("'")
            ' hdnPoSlNo survives the postback, so btnYes_ServerClick reuses this same list.
            _dt = _PharmacyStoreBLL.CheckParameterForPOApproval(Session("StoreCounter"), hdnPoSlNo.Value)
            If Not IsNothing(_dt) Then
                If _dt.Rows.Count > 0 Then
                    ' Rows whose approval user is null are orders not yet approved; any such row
                    ' blocks the confirm step.
                    Dim _dr() As DataRow = _dt.Select("PO_APPR_USR IS NULL")
                    If _dr.Count > 0 Then
                        Dim dtApprove As DataTable
                        dtApprove = _dr.CopyToDataTable
                        For i As Integer = 0 To dtApprove.Rows.Count - 1
                            lblPocSlno.Text = lblPocSlno.Text + "," + dtApprove.Rows(i).Item("PO_NO")
                        Next

                        lblPocSlno.Text = lblPocSlno.Text.TrimStart(",")
                        _genFun.RunScript(Me, "SetDialogViewInfo();", True)
                    Else
                        ' Every selected order is approved, so the user is asked to confirm
                        ' loading their items.
                        _genFun.RunScript(Me, "SetDialogConfirm();", True)
                    End If
                End If
            End If
        Catch ex As Exception
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodInfo.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try

    End Sub

    Protected Sub btnYes_ServerClick(sender As Object, e As EventArgs) Handles btnYes.ServerClick
        Dim _dt As New DataTable

        Try
            ' Relies on the list built in btnOk_ServerClick.
            _dt = _PharmacyStoreBLL.GetPendingPurchaseOrderItemsByPocSlNo(Session("StoreCounter"), hdnPoSlNo.Value)

            If Not IsNothing(_dt) Then
                If _dt.Rows.Count > 0 Then
                    rptItems.DataSource = _dt
                    rptItems.DataBind()
                    ' The selection is cleared only after items are bound, so an empty result
                    ' keeps the list for another try.
                    hdnPoSlNo.Value = 0
                    _genFun.RunScript(Me, "SetDialogItems();", True)
                End If
            End If
        Catch ex As Exception
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodInfo.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try


    End Sub

    Protected Sub btnSelectItem_ServerClick(sender As Object, e As EventArgs) Handles btnSelectItem.ServerClick

    End Sub

    ''' <summary>
    ''' Runs the same item query as btnYes_ServerClick, for an explicit serial list.
    ''' </summary>
    Private Sub BindItemDetails(PoSlno As String)
        Dim _dt As New DataTable
        Try
            _dt = _PharmacyStoreBLL.GetPendingPurchaseOrderItemsByPocSlNo(Session("StoreCounter"), PoSlno)
            If Not IsNothing(_dt) Then
                If _dt.Rows.Count > 0 Then

                End If
            End If
        Catch ex As Exception
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodInfo.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try

    End Sub

End Class
