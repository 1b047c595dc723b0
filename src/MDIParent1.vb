''' <summary>
''' Acts as the MDI container. Each menu click creates a new child form and sets this form as its
''' MdiParent before showing it. On load, a background child is opened and docked to fill the client
''' area. The two public methods build a report form as a child and hand their arguments to it, but
''' they never call Show themselves.
''' </summary>
Public Class MDIParent1


    Private Sub CustomerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CustomerToolStripMenuItem.Click
        ' Each click creates a new instance, so repeated clicks open several copies.
        Dim frmtemp As New frmCust
        frmtemp.MdiParent = Me
        frmtemp.Show()
    End Sub
    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        Dim frmtemp As New dlgAbout
        frmtemp.MdiParent = Me
        frmtemp.Show()
    End Sub
    Private Sub MDIParent1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim frmtemp As New back
        frmtemp.MdiParent = Me
        frmtemp.Show()
        ' Docking to Fill stretches the background child across the whole MDI client area.
        frmtemp.Dock = DockStyle.Fill
    End Sub
    Private Sub InvoiceToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InvoiceToolStripMenuItem.Click
        Dim frmtemp As New FrmInv
        frmtemp.MdiParent = Me
        frmtemp.Show()
    End Sub

    Private Sub ReceiptToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReceiptToolStripMenuItem.Click
        Dim frmtemp As New FrmRec
        frmtemp.MdiParent = Me
        frmtemp.Show()
    End Sub

    Private Sub LedgerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LedgerToolStripMenuItem.Click
        Dim frmtemp As New frmLedger
        frmtemp.MdiParent = Me
        frmtemp.Show()
    End Sub

    ''' <summary>
    ''' End stops the process at once, without raising the usual form closing events.
    ''' </summary>
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        End
    End Sub

    Public Sub showRpt(ByVal opt As Boolean, ByVal strlst As String)
        Dim oform As New frmRpt
        oform.MdiParent = Me
        oform.PrintAllData(opt, strlst)

    End Sub
    ''' <summary>
    ''' The arguments pass unchanged to PrintCustData, and nothing is checked here.
    ''' </summary>
    Public Sub showCustRpt(ByVal opt As Boolean, ByVal optcust As Boolean, ByVal intid As Long, ByVal strnm As String, ByVal strlst As String)
        Dim oform As New frmRpt
        oform.MdiParent = Me
        oform.PrintCustData(opt, optcust, intid, strnm, strlst)
    End Sub
End Class
