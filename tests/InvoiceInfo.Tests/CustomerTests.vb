''' <summary>
''' Drives frmCust through the main window's menus on a database that starts with no customers. It
''' checks that each change shows on the ledger and receipt screens opened afterwards. Add saves one
''' entry with the two clicks of btnAdd, and Items reads any screen's cbocust list as text.
''' </summary>
Public Class CustomerTests
    Inherits ScreenTest

    Private Shared Sub Add(ByVal frm As frmCust, ByVal name As String, ByVal address As String, ByVal type As String)
        Click(frm, "btnAdd")
        Find(Of TextBox)(frm, "txtname").Text = name
        Find(Of TextBox)(frm, "txtadd").Text = address
        Find(Of TextBox)(frm, "txtcontact").Text = "555-0100"
        Pick(frm, "cbotype", type)
        Click(frm, "btnAdd")
    End Sub

    Private Shared Function Items(ByVal frm As Form) As String()
        Return Find(Of ComboBox)(frm, "cbocust").Items.Cast(Of Object).Select(Function(i) i.ToString).ToArray
    End Function

    <Fact>
    Public Sub AddEditDelete_ReachTheOtherScreens()
        Dim frm As frmCust = Open(Of frmCust)("CustomerToolStripMenuItem")
        Add(frm, "Asha Traders", "Pune", "Customer")
        Add(frm, "Delta Agencies", "Nashik", "Dealer")
        ' The ledger lists "All" and then only non-dealers. Choosing optDlr switches the same list
        ' to dealers only.
        Dim ledger As frmLedger = Open(Of frmLedger)("LedgerToolStripMenuItem")
        Assert.Equal({"All", "Asha Traders"}, Items(ledger))
        Find(Of RadioButton)(ledger, "optDlr").Checked = True
        Assert.Equal({"All", "Delta Agencies"}, Items(ledger))

        Dim grd As DataGridView = Find(Of DataGridView)(frm, "grd")
        ' Row 0 is the customer, because the grid is ordered by name. Its edited address must then
        ' show on the receipt screen.
        ClickRow(grd, 0)
        Click(frm, "btnedit")
        Find(Of TextBox)(frm, "txtadd").Text = "Nagpur"
        Click(frm, "btnedit")
        Dim rec As FrmRec = Open(Of FrmRec)("ReceiptToolStripMenuItem")
        ' Unlike the ledger, the receipt screen lists customers and dealers together.
        Assert.Equal({"Asha Traders", "Delta Agencies"}, Items(rec))
        Pick(rec, "cbocust", "Asha Traders")
        Assert.Equal("Nagpur", Find(Of TextBox)(rec, "txtadd").Text)

        ' Row 1 is the dealer. After the delete, one row is left in both the table and the grid.
        ClickRow(grd, 1)
        Assert.Equal("Do you really want to delete Delta Agencies", Answer(Sub() Click(frm, "btnDelete"), DialogResult.Yes))
        Assert.Equal(1L, Execute("select count(*) from cust"))
        Assert.Equal(1, grd.RowCount)
    End Sub

    <Fact>
    Public Sub Save_RefusesAnEmptyName()
        Dim frm As frmCust = Open(Of frmCust)("CustomerToolStripMenuItem")
        Click(frm, "btnAdd")
        Find(Of TextBox)(frm, "txtadd").Text = "Pune"
        ' An address alone is not enough: checkdata shows its message and nothing is inserted.
        Assert.Equal("Please enter customer name", Answer(Sub() Click(frm, "btnAdd")))
        Assert.Equal(0L, Execute("select count(*) from cust"))
    End Sub
End Class
