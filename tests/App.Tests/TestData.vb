Imports System.Configuration
Imports Npgsql

'Puts purchase orders into the database for one test, under a store counter of its own.
Public Class TestData
    ''' <summary>
    ''' "T" plus ten hex characters of a new GUID keeps each test's orders apart from those of other
    ''' tests in the same database.
    ''' </summary>
    Public ReadOnly StoreCounter As String = "T" & Guid.NewGuid().ToString("N").Substring(0, 10)

    Public Sub New()
        ' ON CONFLICT DO NOTHING lets every instance insert the shared suppliers and items without
        ' failing once those rows exist.
        Execute("INSERT INTO supplier VALUES ('A003', 'Supplier A003'), ('B001', 'Supplier B001') ON CONFLICT DO NOTHING")
        Execute("INSERT INTO item VALUES ('TI1', 'Item one', 'TM1'), ('TI2', 'Item two', 'TM2') ON CONFLICT DO NOTHING")
    End Sub

    'items: item code, ordered, received; returns the order's serial number.
    Public Function AddOrder(poNo As String, Optional approver As String = "admin", Optional supplier As String = "A003",
                             Optional storeCounter As String = Nothing, Optional items As Object(,) = Nothing) As Integer
        ' The default is one line of TI1 with ten ordered and none received, which leaves the
        ' order pending.
        If items Is Nothing Then items = {{"TI1", 10, 0}}
        ' RETURNING makes ExecuteScalar yield the new poc_slno. A Nothing approver becomes DBNull,
        ' and CObj gives both If branches the type Object.
        Dim slno As Integer = Execute("INSERT INTO purchase_order (po_no, store_counter, suc_code, pod_date, po_appr_usr) VALUES (@po, @store, @supplier, '2026-12-01', @approver) RETURNING poc_slno",
                                      New NpgsqlParameter("po", poNo), New NpgsqlParameter("store", If(storeCounter, Me.StoreCounter)),
                                      New NpgsqlParameter("supplier", supplier), New NpgsqlParameter("approver", If(approver, CObj(DBNull.Value))))
        ' Each row of the first dimension is one order line: item code, ordered quantity, received
        ' quantity.
        For i As Integer = 0 To items.GetUpperBound(0)
            Execute("INSERT INTO purchase_order_item VALUES (@slno, @item, @ord, @rec)", New NpgsqlParameter("slno", slno),
                    New NpgsqlParameter("item", items(i, 0)), New NpgsqlParameter("ord", items(i, 1)), New NpgsqlParameter("rec", items(i, 2)))
        Next
        Return slno
    End Function

    ''' <summary>
    ''' Each statement opens its own connection and returns the first column of the first row, or
    ''' Nothing when the statement returns no rows.
    ''' </summary>
    Private Shared Function Execute(sql As String, ParamArray parameters() As NpgsqlParameter) As Object
        Using conn As New NpgsqlConnection(ConfigurationManager.ConnectionStrings("PharmacyStore").ConnectionString)
            conn.Open()
            Using cmd As New NpgsqlCommand(sql, conn)
                cmd.Parameters.AddRange(parameters)
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function
End Class
