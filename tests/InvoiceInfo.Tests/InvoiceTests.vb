''' <summary>
''' Checks FrmInv on the sample database, which holds three invoices. A new invoice must reach the
''' receipt screen and the dealer's pending view in the ledger. Edits and deletes must reach the inv
''' table, and each refusal of Save must leave the table unchanged.
''' </summary>
Public Class InvoiceTests
    Inherits ScreenTest

    Public Sub New()
        MyBase.New(Sample())
    End Sub

    <Fact>
    Public Sub AddEditDelete_ReachReceiptAndOutstanding()
        Dim frm As FrmInv = Open(Of FrmInv)("InvoiceToolStripMenuItem")
        Click(frm, "btnAdd")
        ' The highest sample invoice number is 3, so the next is 3 + 1, padded to "004".
        Assert.Equal("004", Find(Of TextBox)(frm, "txtinvno").Text)
        Pick(frm, "cbocust", "Bala Stores")
        Assert.Equal("Mumbai", Find(Of TextBox)(frm, "txtadd").Text)
        Pick(frm, "cbodealer", "Delta Agencies")
        Find(Of TextBox)(frm, "txtamt").Text = "900"
        ' The due date lies two days in the past, so the ledger's pending view, checked below,
        ' includes this invoice.
        Find(Of DateTimePicker)(frm, "dtpduedate").Value = Now.AddDays(-2)
        Click(frm, "btnAdd")

        Dim rec As FrmRec = Open(Of FrmRec)("ReceiptToolStripMenuItem")
        Pick(rec, "cbocust", "Bala Stores")
        ' The receipt screen lists the number unpadded, because it is stored as the number Val
        ' gives.
        Pick(rec, "cboinv", "4")
        Assert.Equal({Format(Today, "dd-MMM-yyyy"), "900.00"}, {Find(Of TextBox)(rec, "txtinvdate").Text, Find(Of TextBox)(rec, "txtinvamt").Text})
        Dim ledger As frmLedger = Open(Of frmLedger)("LedgerToolStripMenuItem")
        Find(Of RadioButton)(ledger, "optDlr").Checked = True
        Find(Of RadioButton)(ledger, "OptPending").Checked = True
        Pick(ledger, "cbocust", "Delta Agencies")
        Click(ledger, "btnRefresh")
        Assert.Contains("Bala Stores|4|900", Rows(Find(Of DataGridView)(ledger, "grd"), "Customer", "Invoice No", "Pending Amt"))

        Dim grd As DataGridView = Find(Of DataGridView)(frm, "grd")
        ' The grid sorts by date and then by number, and the test expects the new invoice, dated
        ' today, at row 3 after the sample ones.
        ClickRow(grd, 3)
        Click(frm, "btnedit")
        Find(Of TextBox)(frm, "txtamt").Text = "950"
        Click(frm, "btnedit")
        Assert.Equal(950L, Execute("select invamt from inv where intinvno=4"))
        ' The row is clicked again because the update cleared txtinvno, and Delete does nothing
        ' while that box is empty.
        ClickRow(grd, 3)
        Assert.Equal("Do you really want to delete Invoice No. 4", Answer(Sub() Click(frm, "btnDelete"), DialogResult.Yes))
        Assert.Equal(3L, Execute("select count(*) from inv"))
    End Sub

    <Fact>
    Public Sub Save_RefusesIncompleteOrTakenInvoices()
        Dim frm As FrmInv = Open(Of FrmInv)("InvoiceToolStripMenuItem")
        Dim save As Func(Of String) = Function() Answer(Sub() Click(frm, "btnAdd"))
        Click(frm, "btnAdd")
        Find(Of TextBox)(frm, "txtamt").Text = "100"
        Assert.Equal("Please select customer", save())
        Pick(frm, "cbocust", "Asha Traders")
        ' checkdata tests the customer before the amount, and an empty amount counts as 0.
        Find(Of TextBox)(frm, "txtamt").Text = ""
        Assert.Equal("Please enter amount", save())
        Find(Of TextBox)(frm, "txtamt").Text = "100"
        ' Number 2 belongs to a sample invoice, so the duplicate check refuses it.
        Find(Of TextBox)(frm, "txtinvno").Text = "2"
        Assert.Equal("This Invoice no already exists, Please use another no", save())
        Assert.Equal(3L, Execute("select count(*) from inv"))
    End Sub
End Class
