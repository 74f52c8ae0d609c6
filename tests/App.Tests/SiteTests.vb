Imports System.Net

''' <summary>
''' xUnit builds a new instance for each test, so every test gets its own TestData, with a fresh
''' store counter, and its own SiteClient, with a fresh cookie session.
''' </summary>
Public Class SiteTests
    Private ReadOnly data As New TestData
    Private ReadOnly site As New SiteClient

    <Fact>
    Public Sub ThePageSendsAVisitorToSignInAndShowsTheOrderButtonAfter()
        ' No sign-in has happened yet, and the handler does not follow redirects, so the 302 to
        ' the login page comes back as the response.
        Dim response = site.Client.GetAsync(SiteClient.Page).Result
        Assert.Equal(HttpStatusCode.Found, response.StatusCode)
        Assert.Equal("/Login.aspx", response.Headers.Location.ToString())

        ' Open signs in under this test's own counter before fetching the page.
        Dim html = site.Open(data.StoreCounter)
        Assert.Contains("value=""Order""", html)
        Assert.Contains(".chkboxClass", html)
    End Sub

    <Fact>
    Public Sub OrderListsThePendingOrdersInADialog()
        data.AddOrder("P-pending")
        ' Ten ordered and ten received makes P-received fully received, so it must not be listed;
        ' P-pending keeps the default of ten ordered and none received.
        data.AddOrder("P-received", items:={{"TI1", 10, 10}})
        site.Open(data.StoreCounter)

        ' The async postback returns an UpdatePanel delta, not a whole page.
        Dim html = site.Click("btnOrder")
        Assert.Matches("<table>\s*<thead>\s*<tr>\s*<th>\s*Pending Purchase Order\s*<span class=""SelAll""", html)
        Assert.Contains("P-pending", html)
        Assert.DoesNotContain("P-received", html)
        Assert.Contains("SetDialog();", html)
    End Sub

    <Fact>
    Public Sub OrderWithNothingPendingOpensNoDialog()
        site.Open(data.StoreCounter)
        Assert.DoesNotContain("SetDialog", site.Click("btnOrder"))
    End Sub

    <Fact>
    Public Sub SelectNamesTheOrdersAwaitingApproval()
        data.AddOrder("P-approved")
        ' Passing Nothing stores NULL as the approver, so this order counts as awaiting approval.
        data.AddOrder("P-waiting", approver:=Nothing)
        site.Open(data.StoreCounter)
        site.Click("btnOrder")

        ' Both rows are checked, but only the unapproved one should be named in the view-info
        ' dialog.
        Dim html = site.Click("btnOk", "P-approved", "P-waiting")
        Assert.Contains("lblPocSlno"">P-waiting</span>", html)
        Assert.Contains("SetDialogViewInfo();", html)
    End Sub

    <Fact>
    Public Sub SelectWithApprovedOrdersAsksToViewTheItems()
        data.AddOrder("P-approved")
        site.Open(data.StoreCounter)
        site.Click("btnOrder")

        Assert.Contains("SetDialogConfirm();", site.Click("btnOk", "P-approved"))
    End Sub

    <Fact>
    Public Sub SelectWithNothingCheckedOpensNoDialog()
        data.AddOrder("P-approved")
        site.Open(data.StoreCounter)
        site.Click("btnOrder")

        ' With no checkbox posted, Select has nothing to act on and no dialog script is sent.
        Assert.DoesNotContain("SetDialog", site.Click("btnOk"))
    End Sub

    <Fact>
    Public Sub YesListsTheItemsOfTheChosenOrders()
        data.AddOrder("P-first", items:={{"TI1", 10, 4}})
        data.AddOrder("P-second", items:={{"TI2", 5, 0}})
        ' P-other shares item TI2 with P-second but is never checked, so its order number must
        ' stay out of the item list.
        data.AddOrder("P-other", items:={{"TI2", 9, 0}})
        site.Open(data.StoreCounter)
        site.Click("btnOrder")
        site.Click("btnOk", "P-first", "P-second")

        Dim html = site.Click("btnYes")
        ' Cutting at divItems keeps the order table earlier in the response from satisfying these
        ' assertions.
        Dim items = html.Substring(html.IndexOf("id=""divItems"""))
        Assert.Matches("<table>\s*<thead>\s*<tr>\s*<th>\s*Items\s*<span class=""SelAll""", items)
        Assert.Contains("Item one", items)
        Assert.Contains("Item two", items)
        Assert.DoesNotContain("P-other", items)
        Assert.Contains("SetDialogItems();", html)
    End Sub
End Class
