Imports Cylaza.Mediware.CAS.Domain

''' <summary>
''' xUnit makes a new instance for each fact, so every test starts with its own TestData and
''' PharmacyStoreBLL.
''' </summary>
Public Class PharmacyStoreBLLTests
    Private ReadOnly data As New TestData
    Private ReadOnly bll As New PharmacyStoreBLL

    ''' <summary>
    ''' CStr converts each value to text, so a numeric 6 becomes "6". A DBNull in the column would
    ''' throw.
    ''' </summary>
    Private Shared Function Column(dt As DataTable, name As String) As String()
        Return dt.Rows.Cast(Of DataRow)().Select(Function(r) CStr(r(name))).ToArray()
    End Function

    <Fact>
    Public Sub OnlyTheStoresOrdersOfTheSupplierWithSomethingLeftToReceiveArePending()
        ' Item triples are code, quantity ordered and quantity received. Only P-pending has a line
        ' left: TI1 with 6 of 10 still to receive. P-received has everything in, P-supplier has
        ' another supplier and P-store has another store counter.
        data.AddOrder("P-pending", items:={{"TI1", 10, 4}, {"TI2", 5, 5}})
        data.AddOrder("P-received", items:={{"TI1", 10, 10}})
        data.AddOrder("P-supplier", supplier:="B001")
        data.AddOrder("P-store", storeCounter:=data.StoreCounter & "x")

        Assert.Equal({"P-pending"}, Column(bll.GetPendingPurchaseOrderForGRN(data.StoreCounter, "", "A003"), "PO_NO"))
    End Sub

    <Fact>
    Public Sub TheManufacturerFilterKeepsOrdersWithItsPendingItems()
        data.AddOrder("P-m1", items:={{"TI1", 10, 0}})
        data.AddOrder("P-m2", items:={{"TI1", 10, 10}, {"TI2", 3, 1}})

        Assert.Equal({"P-m1", "P-m2"}, Column(bll.GetPendingPurchaseOrderForGRN(data.StoreCounter, "", "A003"), "PO_NO"))
        ' In P-m2, TI1 is fully received, so only TI2's pending line (1 of 3 received) can match a
        ' manufacturer. TM2 keeps P-m2, and TM1 keeps only P-m1, whose TI1 line still has 10 to
        ' receive.
        Assert.Equal({"P-m2"}, Column(bll.GetPendingPurchaseOrderForGRN(data.StoreCounter, "TM2", "A003"), "PO_NO"))
        Assert.Equal({"P-m1"}, Column(bll.GetPendingPurchaseOrderForGRN(data.StoreCounter, "TM1", "A003"), "PO_NO"))
    End Sub

    <Fact>
    Public Sub AnOrderAwaitingApprovalHasNoApprovingUser()
        Dim approved = data.AddOrder("P-approved")
        Dim waiting = data.AddOrder("P-waiting", approver:=Nothing)

        ' The serials are passed in the page's list format with the leading 0. Both orders come
        ' back, and only the one added without an approver has a null PO_APPR_USR.
        Dim dt = bll.CheckParameterForPOApproval(data.StoreCounter, "0','" & approved & "','" & waiting)
        Assert.Equal({"P-approved", "P-waiting"}, Column(dt, "PO_NO"))
        Assert.Equal({"P-waiting"}, dt.Select("PO_APPR_USR IS NULL").Select(Function(r) CStr(r("PO_NO"))))
    End Sub

    <Fact>
    Public Sub TheItemsOfSeveralOrdersAreThoseWithABalanceLeft()
        Dim first = data.AddOrder("P-first", items:={{"TI1", 10, 4}, {"TI2", 5, 5}})
        Dim second = data.AddOrder("P-second", items:={{"TI2", 7, 0}})
        data.AddOrder("P-other", items:={{"TI1", 9, 0}})

        Dim dt = bll.GetPendingPurchaseOrderItemsByPocSlNo(data.StoreCounter, "0','" & first & "','" & second)
        Assert.Equal({"P-first", "P-second"}, Column(dt, "PO_NO"))
        Assert.Equal({"Item one", "Item two"}, Column(dt, "ITC_DESC"))
        ' The balances are 10 − 4 = 6 for P-first's TI1 and 7 − 0 = 7 for P-second's TI2.
        ' P-first's TI2 (5 of 5 received) is left out, and P-other is not in the serial list.
        Assert.Equal({"6", "7"}, Column(dt, "bal_QTY"))
    End Sub
End Class
