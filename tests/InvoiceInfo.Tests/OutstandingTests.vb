''' <summary>
''' Checks the totals and lists that frmLedger shows on the sample database. The four tests cover
''' all customers, due invoices only, one customer's unpaid invoices and one dealer's invoices.
''' </summary>
Public Class OutstandingTests
    Inherits ScreenTest

    Public Sub New()
        MyBase.New(Sample())
    End Sub

    <Fact>
    Public Sub RefreshAll_ListsEachCustomerWithABalance()
        Dim frm As frmLedger = Open(Of frmLedger)("LedgerToolStripMenuItem")
        Assert.Equal({"All", "Asha Traders", "Bala Stores"}, Find(Of ComboBox)(frm, "cbocust").Items.Cast(Of Object).Select(Function(i) i.ToString))
        Click(frm, "btnRefresh")
        ' Each balance is invoices less receipts: 1400 − 600 = 800 and 700 − 250 = 450.
        Assert.Equal({"Asha Traders|1400|600|800", "Bala Stores|700|250|450"}, Rows(Find(Of DataGridView)(frm, "grd"), "Customer", "Invoice Amount", "Receipt Amount", "Pending Amt"))
    End Sub

    <Fact>
    Public Sub RefreshPending_CountsDueInvoicesAndTheirOwnReceiptsOnly()
        Dim frm As frmLedger = Open(Of frmLedger)("LedgerToolStripMenuItem")
        Find(Of RadioButton)(frm, "OptPending").Checked = True
        Dim culture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        ' Refresh runs under the German culture, which writes dates day first. The totals must
        ' still match, so the due-date test must not depend on the regional setting.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
        Try
            Click(frm, "btnRefresh")
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = culture
        End Try
        ' Only the first customer's figures change. Invoice 2 is not yet due, so its 400 and its
        ' 100 of receipts drop out: 1400 − 400 = 1000, 600 − 100 = 500, and the balance is 500.
        Assert.Equal({"Asha Traders|1000|500|500", "Bala Stores|700|250|450"}, Rows(Find(Of DataGridView)(frm, "grd"), "Customer", "Invoice Amount", "Receipt Amount", "Pending Amt"))
    End Sub

    <Fact>
    Public Sub RefreshCustomer_ListsUnpaidInvoicesWithTheirDealer()
        ' A null address must show as an empty text box.
        Execute("update cust set straddress=null where intid=2")
        Dim frm As frmLedger = Open(Of frmLedger)("LedgerToolStripMenuItem")
        Pick(frm, "cbocust", "Bala Stores")
        Assert.Equal("", Find(Of TextBox)(frm, "txtaddress").Text)
        Pick(frm, "cbocust", "Asha Traders")
        Assert.Equal("Pune", Find(Of TextBox)(frm, "txtaddress").Text)
        Click(frm, "btnRefresh")
        Dim grd As DataGridView = Find(Of DataGridView)(frm, "grd")
        ' Invoice 2 has no dealer, so both dealer columns are empty. Its 300 pending is 400
        ' invoiced less 100 received.
        Assert.Equal({"1|Delta Agencies|555-0300|500", "2|||300"}, Rows(grd, "Invoice No", "Dealer Name", "Dealer Ph", "Pending Amt"))
        Find(Of RadioButton)(frm, "OptPending").Checked = True
        Click(frm, "btnRefresh")
        ' The pending view leaves out invoice 2, which is not yet due.
        Assert.Equal({"1|500"}, Rows(grd, "Invoice No", "Pending Amt"))
    End Sub

    <Fact>
    Public Sub RefreshDealer_ListsInvoicesSoldThroughTheDealer()
        Dim frm As frmLedger = Open(Of frmLedger)("LedgerToolStripMenuItem")
        Find(Of RadioButton)(frm, "optDlr").Checked = True
        Pick(frm, "cbocust", "Delta Agencies")
        Click(frm, "btnRefresh")
        ' Only invoices sold through this dealer appear, each listed with its own customer.
        Assert.Equal({"Asha Traders|1|500", "Bala Stores|3|450"}, Rows(Find(Of DataGridView)(frm, "grd"), "Customer", "Invoice No", "Pending Amt"))
    End Sub
End Class
