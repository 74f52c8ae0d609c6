Imports System.Configuration
Imports Npgsql

Namespace Cylaza.Mediware.CAS.Domain

    ''' <summary>
    ''' Each query opens its own connection through Query and returns a filled DataTable. Postgres
    ''' returns the column names in lower case, and the page's bindings find them by name.
    ''' </summary>
    Public Class PharmacyStoreBLL

        'Purchase orders of the store counter and supplier with an item still to receive;
        'an empty MfCode means any manufacturer.
        Public Function GetPendingPurchaseOrderForGRN(ByVal StoreCounter As String, ByVal MfCode As String, ByVal SupplierCode As String) As DataTable
            ' EXISTS lists an order once, however many lines it still has to receive. An order
            ' whose lines are 10 ordered with 4 received and 5 ordered with 5 received qualifies
            ' through its first line, which has 6 left.
            Return Query("SELECT p.po_no, p.poc_slno, p.pod_date, s.suc_name FROM purchase_order p JOIN supplier s ON s.suc_code = p.suc_code " &
                         "WHERE p.store_counter = @store AND p.suc_code = @supplier AND EXISTS (SELECT 1 FROM purchase_order_item d JOIN item i ON i.itc_code = d.itc_code " &
                         "WHERE d.poc_slno = p.poc_slno AND d.ord_qty > d.rec_qty AND (@mf = '' OR i.mf_code = @mf)) ORDER BY p.poc_slno",
                         New NpgsqlParameter("store", StoreCounter), New NpgsqlParameter("supplier", SupplierCode), New NpgsqlParameter("mf", MfCode))
        End Function

        'PocSlNos is the page's IN list of serial numbers: 0','12','13
        Public Function CheckParameterForPOApproval(ByVal StoreCounter As String, ByVal PocSlNos As String) As DataTable
            ' Rows come back in serial order. The leading 0 in the page's list matches only an
            ' order whose serial is 0.
            Return Query("SELECT po_no, po_appr_usr FROM purchase_order WHERE store_counter = @store AND poc_slno = ANY(@slnos) ORDER BY poc_slno",
                         New NpgsqlParameter("store", StoreCounter), New NpgsqlParameter("slnos", SerialNumbers(PocSlNos)))
        End Function

        Public Function GetPendingPurchaseOrderItemsByPocSlNo(ByVal StoreCounter As String, ByVal PocSlNos As String) As DataTable
            ' Returns one row per order line, not per order, and only lines with a positive
            ' balance. The rows are sorted by order serial and then by item description.
            Return Query("SELECT p.po_no, p.poc_slno, p.pod_date, i.itc_desc, d.ord_qty - d.rec_qty AS bal_qty FROM purchase_order p " &
                         "JOIN purchase_order_item d ON d.poc_slno = p.poc_slno JOIN item i ON i.itc_code = d.itc_code " &
                         "WHERE p.store_counter = @store AND p.poc_slno = ANY(@slnos) AND d.ord_qty > d.rec_qty ORDER BY p.poc_slno, i.itc_desc",
                         New NpgsqlParameter("store", StoreCounter), New NpgsqlParameter("slnos", SerialNumbers(PocSlNos)))
        End Function

        ''' <summary>
        ''' "0','12','13" loses its quotes to become "0,12,13", which splits into 0, 12 and 13. An
        ''' empty string, or any entry that is blank or not a number, makes CInt throw.
        ''' </summary>
        Private Shared Function SerialNumbers(ByVal PocSlNos As String) As Integer()
            Return PocSlNos.Replace("'", "").Split(","c).Select(Function(n) CInt(n)).ToArray()
        End Function

        ''' <summary>
        ''' The Using blocks dispose the command, adapter and connection even when Fill throws. Fill
        ''' opens the closed connection itself and closes it again afterwards.
        ''' </summary>
        Private Shared Function Query(ByVal sql As String, ByVal ParamArray parameters() As NpgsqlParameter) As DataTable
            Dim dt As New DataTable
            Using conn As New NpgsqlConnection(ConfigurationManager.ConnectionStrings("PharmacyStore").ConnectionString)
                Using cmd As New NpgsqlCommand(sql, conn)
                    cmd.Parameters.AddRange(parameters)
                    Using adapter As New NpgsqlDataAdapter(cmd)
                        adapter.Fill(dt)
                    End Using
                End Using
            End Using
            Return dt
        End Function

    End Class

End Namespace
