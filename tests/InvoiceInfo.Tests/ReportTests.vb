''' <summary>
''' Tests printing from the ledger screen against the seeded sample: each test opens the ledger from
''' the main menu, sets its filters, refreshes, prints, then reads the report grid's Customer and
''' Pending Amt cells as rows.
''' </summary>
Public Class ReportTests
    Inherits ScreenTest

    Public Sub New()
        MyBase.New(Sample())
    End Sub

    Private Function Print(ByVal frm As frmLedger) As String()
        Click(frm, "btnPrint")
        Dim rpt As frmRpt = Assert.Single(Main.MdiChildren.OfType(Of frmRpt))
        Dim flags As Reflection.BindingFlags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        Dim cn As Object = GetType(frmRpt).GetField("cn", flags).GetValue(rpt)
        ' Reaches the report's private connection by reflection to confirm it is closed once the
        ' report is shown.
        Assert.Equal(ConnectionState.Closed, CType(cn.GetType().GetField("Connection", flags).GetValue(cn), IDbConnection).State)
        Return Rows(Find(Of Control)(rpt, "Crview").Controls.OfType(Of DataGridView).Single, "Customer", "Pending Amt")
    End Function

    <Fact>
    Public Sub PrintAll_ShowsOneRowPerCustomerInsideMainWindow()
        Dim frm As frmLedger = Open(Of frmLedger)("LedgerToolStripMenuItem")
        Assert.Equal("Please use Refresh button, No data selected", Answer(Sub() Click(frm, "btnPrint")))
        Click(frm, "btnRefresh")
        ' Sample amounts per customer: 1000+400 less 300+200+100 gives 800; 700 less 250 gives
        ' 450.
        Assert.Equal({"Asha Traders|800", "Bala Stores|450"}, Print(frm))
        ' Closing the report must hand focus back to the ledger.
        Main.ActiveMdiChild.Close()
        Assert.Same(frm, Main.ActiveMdiChild)
        frm.Close()
        Assert.Equal(FormWindowState.Normal, Assert.Single(Main.MdiChildren).WindowState)
    End Sub

    <Fact>
    Public Sub PrintDealer_ShowsOneRowPerInvoice()
        Dim frm As frmLedger = Open(Of frmLedger)("LedgerToolStripMenuItem")
        Find(Of RadioButton)(frm, "optDlr").Checked = True
        Find(Of RadioButton)(frm, "OptPending").Checked = True
        Pick(frm, "cbocust", "Delta Agencies")
        Click(frm, "btnRefresh")
        ' Only invoices naming Delta Agencies count, so Asha Traders drops to 1000 less 500.
        Assert.Equal({"Asha Traders|500", "Bala Stores|450"}, Print(frm))
    End Sub
End Class
