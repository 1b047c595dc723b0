''' <summary>
''' Checks FrmRec on the sample database, which holds four receipts. Adding a receipt shows the
''' invoice's figures and stores the receipt, and edit and delete act on the clicked row. Save
''' refuses each kind of bad input in turn and leaves the rec table untouched.
''' </summary>
Public Class ReceiptTests
    Inherits ScreenTest

    Public Sub New()
        MyBase.New(Sample())
    End Sub

    <Fact>
    Public Sub Add_ShowsInvoiceFiguresAndStoresReceipt()
        Dim frm As FrmRec = Open(Of FrmRec)("ReceiptToolStripMenuItem")
        Click(frm, "btnAdd")
        ' The highest sample receipt number is 4, so the next is 4 + 1, padded to "005".
        Assert.Equal("005", Find(Of TextBox)(frm, "txtrno").Text)
        Pick(frm, "cbocust", "Asha Traders")
        Assert.Equal("Pune", Find(Of TextBox)(frm, "txtadd").Text)
        Pick(frm, "cboinv", "1")
        ' Invoice 1 is 1000 with 500 already received. That leaves 500 pending, and the payment
        ' box starts at the full 500.
        Assert.Equal({"1000.00", "500.00", "500.00", "500.00"}, {"txtinvamt", "txtadv", "txtpen", "txtpay"}.Select(Function(n) Find(Of TextBox)(frm, n).Text))
        Find(Of TextBox)(frm, "txtpay").Text = "150"
        Click(frm, "btnAdd")
        Assert.Equal(150L, Execute("select intramt from rec where intrno=5"))
        Dim grd As DataGridView = Find(Of DataGridView)(frm, "grd")
        ' In the receipt grid, cell 1 is the receipt number and cell 3 is the customer.
        Assert.Contains(grd.Rows.Cast(Of DataGridViewRow), Function(r) r.Cells(1).Value = 5 AndAlso r.Cells(3).Value = "Asha Traders")
    End Sub

    <Fact>
    Public Sub EditAndDelete_ChangeTheClickedReceipt()
        Dim frm As FrmRec = Open(Of FrmRec)("ReceiptToolStripMenuItem")
        Dim grd As DataGridView = Find(Of DataGridView)(frm, "grd")
        ClickRow(grd, 0)
        Assert.Equal("Asha Traders", Find(Of ComboBox)(frm, "cbocust").Text)
        ' Row 0 is receipt 1, a payment of 300 from the first customer.
        Assert.Equal("300", Find(Of TextBox)(frm, "txtpay").Text)
        Click(frm, "btnedit")
        Find(Of TextBox)(frm, "txtpay").Text = "700"
        Find(Of TextBox)(frm, "txtremarks").Text = "part"
        ' No message box appears, so the update passes every check.
        Assert.Null(Answer(Sub() Click(frm, "btnedit")))
        Assert.Equal(1L, Execute("select count(*) from rec where intid=1 and intramt=700 and strremarks='part'"))
        ' Row 1 is receipt 2. After it is deleted, three of the four sample receipts remain in the
        ' grid.
        ClickRow(grd, 1)
        Assert.Equal("Do you really want to delete Receipt No. 2", Answer(Sub() Click(frm, "btnDelete"), DialogResult.Yes))
        Assert.Equal(0L, Execute("select count(*) from rec where intid=2"))
        Assert.Equal(3, grd.RowCount)
    End Sub

    <Fact>
    Public Sub Save_RefusesIncompleteOrWrongReceipts()
        Dim frm As FrmRec = Open(Of FrmRec)("ReceiptToolStripMenuItem")
        Dim save As Func(Of String) = Function() Answer(Sub() Click(frm, "btnAdd"))
        Click(frm, "btnAdd")
        ' The checks run in order: customer, then invoice, then the payment against the amount
        ' pending, then a taken receipt number.
        Assert.Equal("Please select customer", save())
        Pick(frm, "cbocust", "Asha Traders")
        Assert.Equal("Please select invoice", save())
        Pick(frm, "cboinv", "1")
        Find(Of TextBox)(frm, "txtpay").Text = "600"
        ' 600 exceeds the 500 pending on invoice 1.
        Assert.Equal("Can't pay more then invoice pending amount", save())
        Find(Of TextBox)(frm, "txtpay").Text = "100"
        Find(Of TextBox)(frm, "txtrno").Text = "1"
        Assert.Equal("This Receipt no already exists, Please use another no", save())
        Assert.Equal(4L, Execute("select count(*) from rec"))
        ' Cancel after the refusals returns both captions to the browsing state and disables the
        ' entry fields again.
        Click(frm, "btnExit")
        Assert.Equal({"&Add", "E&xit"}, {Find(Of Button)(frm, "btnAdd").Text, Find(Of Button)(frm, "btnExit").Text})
        Assert.False(Find(Of GroupBox)(frm, "GroupBox1").Enabled)
    End Sub
End Class
