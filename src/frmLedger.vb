' Shows outstanding balances from the invoice database. A Jet connection opened at load serves
' every query. An option pair chooses whether the combo lists ordinary customers or dealers, and
' Refresh binds the grid to either per-customer totals or per-invoice rows. Each fill method
' rebuilds the combo and the id array intcust together, so a combo index finds its record id.
' Changing the combo or optAll empties the grid, and Print passes the selection to MDIParent1 only
' once Refresh has filled the grid again.
Imports System.Data.OleDb
Public Class frmLedger

    ''' <summary>
    ''' Opened in Load and used by every command and adapter on the form, so no query can run before
    ''' Load.
    ''' </summary>
    Dim cn As OleDbConnection
    ''' <summary>
    ''' Parallel to cbocust.Items: slot 0 holds 0 for the "All" entry and slot i holds the intid of
    ''' the record shown at combo index i, so both must be rebuilt together.
    ''' </summary>
    Private intcust() As Long
    Dim intinv As Long
    Private Sub frmLedger_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The Jet 4.0 provider opens invinfo.mdb from the program's start folder, so the database
        ' file must sit beside the executable.
        Dim str As String = "provider=microsoft.jet.oledb.4.0;data source=" & Application.StartupPath & "\invinfo.mdb"
        cn = New OleDbConnection(str)
        cn.Open()
        ' When this changes the option, optCust_CheckedChanged runs and fills the combo, so the
        ' list is loaded through that handler rather than directly here.
        optCust.Checked = True
        Me.Top = 0
        Me.Left = 0

    End Sub
    Private Sub fillCust()
        Dim cmd As OleDbCommand
        Dim rd As OleDbDataReader
        ' Rows with a null strtype count as non-dealers because iif turns the null into an empty
        ' string before the comparison; a bare null would compare as unknown and drop the row.
        Dim str As String = "select strcustomer ,intid from cust where iif(isnull(strtype),'',strtype)<>'Dealer' order by strcustomer"
        cmd = New OleDbCommand(str, cn)
        rd = cmd.ExecuteReader()
        cbocust.Items.Clear()

        cbocust.Items.Add("All")
        ' ReDim Preserve to size 0 cuts the array to one slot, discarding ids from an earlier fill
        ' before slot 0 is set for "All".
        ReDim Preserve intcust(0)
        intcust(0) = 0
        Dim i As Integer = 1
        While rd.Read()
            ' Grows the array one slot per row so index i matches the combo item added next; with
            ' three customers intcust ends as {0, id1, id2, id3} beside "All" and three names.
            ReDim Preserve intcust(i)
            intcust(i) = rd(1)
            cbocust.Items.Add(rd(0))
            i += 1
        End While
        rd.Close()
        ' Selecting "All" raises the combo's change handlers, which load the address and empty the
        ' grid.
        cbocust.SelectedIndex = 0

    End Sub
    Private Sub fillDealer()
        Dim cmd As OleDbCommand
        Dim rd As OleDbDataReader
        ' Same as fillCust but keeps only rows typed exactly 'Dealer'; the combo then holds dealer
        ' names, which the dealer queries in btnRefresh match against inv.strdealer.
        Dim str As String = "select strcustomer ,intid from cust where iif(isnull(strtype),'',strtype)='Dealer' order by strcustomer"
        cmd = New OleDbCommand(str, cn)
        rd = cmd.ExecuteReader()
        cbocust.Items.Clear()

        cbocust.Items.Add("All")
        ReDim Preserve intcust(0)
        intcust(0) = 0
        Dim i As Integer = 1
        While rd.Read()
            ReDim Preserve intcust(i)
            intcust(i) = rd(1)
            cbocust.Items.Add(rd(0))
            i += 1
        End While
        rd.Close()
        cbocust.SelectedIndex = 0

    End Sub

    Private Sub txtaddress_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtaddress.KeyPress
        e.KeyChar = ""
    End Sub

    Private Sub txtaddress_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtaddress.TextChanged

    End Sub

    Private Sub cbocust_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbocust.SelectedIndexChanged
        ' For "All" the id is 0; when no row matches, ExecuteScalar returns Nothing, and
        ' concatenating "" turns that, or a null straddress, into an empty address.
        Dim str As String = "select straddress from cust where intid=" & intcust(cbocust.SelectedIndex)
        Dim Cmd As OleDbCommand = New OleDbCommand(str, cn)
        txtaddress.Text = Cmd.ExecuteScalar() & ""

    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        btnPrint.Text = "Print"
        If cbocust.Text = "All" Then
            If optAll.Checked Then
                Dim str As String
                ' Totals cover every row of cust, whichever list option is set.
                ' iif(isnull(...),0,...) turns a customer with no invoices or receipts into 0, so
                ' the difference is never null. Invoices of 1000 against receipts of 400 and 250
                ' give 350 pending and a row, while 1000 against 1000 gives 0 and is filtered out.
                str = "select Customer,Address,[Invoice Amount],[Receipt Amount],t.[invoice Amount]-t.[Receipt Amount] as [Pending Amt]  from (select c.strcustomer as Customer,c.straddress as Address,"
                str = str & " (select iif(isnull(sum(invamt)),0,sum(invamt)) from inv where intcustid=c.intid) as [invoice Amount] "
                str = str & " ,(select iif(isnull(sum( intramt)),0,sum(intramt)) from rec where intcust=c.intid) as [Receipt Amount]"
                str = str & " from cust c) as t where [invoice Amount]-[Receipt Amount]>0  order by t.customer"
                Dim ds As New DataSet
                Dim da As New OleDbDataAdapter(str, cn)
                da.Fill(ds, "t")
                grd.DataSource = ds.Tables(0)
                grd.Columns(0).Width = 270
                grd.Columns(1).Width = 200

            Else
                Dim str As String
                str = "select Customer,Address,[Invoice Amount],[Receipt Amount],t.[Invoice Amount]-t.[Receipt Amount] as [Pending Amt]  from (select c.strcustomer as Customer,c.straddress as Address,"
                ' With optAll off, only invoices due by today count, and receipts count only when
                ' their intinv points at one of those invoices. The date is a Jet #...# literal
                ' with invariant-culture month abbreviations, so it parses whatever the machine's
                ' regional settings.
                str = str & " (select iif(isnull(sum(invamt)),0,sum(invamt)) from inv where intcustid=c.intid and intid in (select intid from inv where duedate<=#" & Now.Date.ToString("dd-MMM-yyyy", CultureInfo.InvariantCulture) & "#)) as [Invoice Amount] "
                str = str & " ,(select iif(isnull(sum( intramt)),0,sum(intramt)) from rec where intcust=c.intid and intinv in (select intid from inv where duedate<=#" & Now.Date.ToString("dd-MMM-yyyy", CultureInfo.InvariantCulture) & "#)) as [Receipt Amount]"
                str = str & " from cust c) as t where [invoice Amount]-[Receipt Amount]>0  order by t.customer"
                Dim ds As New DataSet
                Dim da As New OleDbDataAdapter(str, cn)
                da.Fill(ds, "t")
                grd.DataSource = ds.Tables(0)
                grd.Columns(0).Width = 270
                grd.Columns(1).Width = 200
                grd.Sort(grd.Columns(0), System.ComponentModel.ListSortDirection.Ascending)

            End If

        Else
            ' Clears the old columns so the eleven-column per-invoice layout replaces the
            ' five-column summary.
            grd.Columns.Clear()
            If optCust.Checked = True Then
                If optAll.Checked Then
                    Dim str As String
                    ' One row per invoice of the chosen customer, from cust joined to inv on
                    ' intcustid. The dealer name comes from the invoice, and the dealer phone from
                    ' the cust row whose strcustomer equals that name, empty when null. Receipts
                    ' are summed only where intinv is this invoice, so each payment reduces just
                    ' its own invoice.
                    str = " select Customer,Address,[Phone No], [Dealer Name],[Dealer Ph],datdate as [Invoice Date],intinvno as [Invoice No],[Invoice Amount],[Receipt Amount],t.[invoice Amount]-t.[Receipt Amount] as [Pending Amt],DueDate as [Due Date]  from ("
                    str = str & " select c.strcustomer as customer, c.straddress as address,c.strcontactno as [Phone No]"
                    str = str & " , (select strdealer from inv where intcustid=c.intid and intid=i.intid) as [Dealer Name] "
                    str = str & " , (select iif(isnull(strcontactno),'',strcontactno) from cust where strcustomer=(select strdealer from inv where intcustid=c.intid and intid=i.intid)) as [Dealer PH]  "
                    str = str & " , (select iif(isnull(sum(invamt)),0,sum(invamt)) from inv where intcustid=c.intid and intid=i.intid) as [invoice Amount] "
                    str = str & " ,(select iif(isnull(sum( intramt)),0,sum(intramt)) from rec where intcust=c.intid and intinv=i.intid) as [Receipt Amount] "
                    str = str & " , intinvno,datdate,duedate from cust c,inv i where c.intid= " & intcust(cbocust.SelectedIndex) & " and i.intcustid=c.intid ) as  t  where t.[invoice Amount]-t.[Receipt Amount] >0"
                    Dim ds As New DataSet
                    Dim da As New OleDbDataAdapter(str, cn)
                    da.Fill(ds, "t")
                    grd.DataSource = ds.Tables(0)
                    grd.Columns(0).Width = 200
                    grd.Columns(1).Width = 200
                    grd.Sort(grd.Columns(0), System.ComponentModel.ListSortDirection.Ascending)
                Else
                    Dim str As String
                    str = " select Customer,Address,[Phone No], [Dealer Name],[Dealer Ph],datdate as [Invoice Date],intinvno as [Invoice No],[Invoice Amount],[Receipt Amount],t.[invoice Amount]-t.[Receipt Amount] as [Pending Amt],DueDate as [Due Date]  from ("
                    str = str & " select c.strcustomer as customer, c.straddress as address,c.strcontactno as [Phone No]"
                    str = str & " , (select strdealer from inv where intcustid=c.intid and intid=i.intid) as [Dealer Name] "
                    str = str & " , (select iif(isnull(strcontactno),'',strcontactno) from cust where strcustomer=(select strdealer from inv where intcustid=c.intid and intid=i.intid)) as [Dealer PH]  "
                    str = str & " , (select iif(isnull(sum(invamt)),0,sum(invamt)) from inv where intcustid=c.intid and intid=i.intid) as [invoice Amount] "
                    str = str & " ,(select iif(isnull(sum( intramt)),0,sum(intramt)) from rec where intcust=c.intid and intinv=i.intid) as [Receipt Amount] "
                    ' Same query, limited to invoices whose due date is today or earlier.
                    str = str & " , intinvno,datdate,duedate from cust c,inv i where c.intid= " & intcust(cbocust.SelectedIndex) & "  and i.intcustid=c.intid and i.duedate<=#" & Now.Date.ToString("dd-MMM-yyyy", CultureInfo.InvariantCulture) & "#) as  t  where t.[invoice Amount]-t.[Receipt Amount] >0"
                    Dim ds As New DataSet
                    Dim da As New OleDbDataAdapter(str, cn)
                    da.Fill(ds, "t")
                    grd.DataSource = ds.Tables(0)
                    grd.Columns(0).Width = 200
                    grd.Columns(1).Width = 200
                    grd.Sort(grd.Columns(0), System.ComponentModel.ListSortDirection.Ascending)
                End If
            Else

                If optAll.Checked Then
                    Dim str As String

                    str = " select Customer,Address,[Phone No], [Dealer Name],[Dealer Ph],datdate as [Invoice Date],intinvno as [Invoice No],[Invoice Amount],[Receipt Amount],t.[invoice Amount]-t.[Receipt Amount] as [Pending Amt],DueDate as [Due Date]  from ("
                    str = str & " select c.strcustomer as customer, c.straddress as address,c.strcontactno as [Phone No]"
                    str = str & " , (select strdealer from inv where intcustid=c.intid and intid=i.intid) as [Dealer Name] "
                    str = str & " , (select iif(isnull(strcontactno),'',strcontactno) from cust where strcustomer=(select strdealer from inv where intcustid=c.intid and intid=i.intid)) as [Dealer PH]  "
                    str = str & " , (select iif(isnull(sum(invamt)),0,sum(invamt)) from inv where intcustid=c.intid and intid=i.intid) as [invoice Amount] "
                    str = str & " ,(select iif(isnull(sum( intramt)),0,sum(intramt)) from rec where intcust=c.intid and intinv=i.intid) as [Receipt Amount] "
                    ' Dealers are matched by the invoice's strdealer text rather than an id, so
                    ' invoices of every customer sold through the chosen dealer are listed. The ?
                    ' takes the parameter added below; OLE DB binds parameters by position, not by
                    ' the @dealer name.
                    str = str & " , intinvno,datdate,duedate from cust c,inv i where  c.intid= i.intcustid and i.strdealer=? ) as  t  where t.[invoice Amount]-t.[Receipt Amount] >0"
                    Dim ds As New DataSet
                    Dim da As New OleDbDataAdapter(str, cn)
                    da.SelectCommand.Parameters.AddWithValue("@dealer", cbocust.Text)
                    da.Fill(ds, "t")
                    grd.DataSource = ds.Tables(0)
                    grd.Columns(0).Width = 200
                    grd.Columns(1).Width = 200
                    grd.Sort(grd.Columns(0), System.ComponentModel.ListSortDirection.Ascending)

                Else
                    Dim str As String

                    str = " select Customer,Address,[Phone No], [Dealer Name],[Dealer Ph],datdate as [Invoice Date],intinvno as [Invoice No],[Invoice Amount],[Receipt Amount],t.[invoice Amount]-t.[Receipt Amount] as [Pending Amt],DueDate as [Due Date]  from ("
                    str = str & " select c.strcustomer as customer, c.straddress as address,c.strcontactno as [Phone No]"
                    str = str & " , (select strdealer from inv where intcustid=c.intid and intid=i.intid) as [Dealer Name] "
                    str = str & " , (select iif(isnull(strcontactno),'',strcontactno) from cust where strcustomer=(select strdealer from inv where intcustid=c.intid and intid=i.intid)) as [Dealer PH]  "
                    str = str & " , (select iif(isnull(sum(invamt)),0,sum(invamt)) from inv where intcustid=c.intid and intid=i.intid) as [invoice Amount] "
                    str = str & " ,(select iif(isnull(sum( intramt)),0,sum(intramt)) from rec where intcust=c.intid and intinv=i.intid) as [Receipt Amount] "
                    ' Applies both the dealer match and the due-date cut; the single ? still takes
                    ' the one parameter added next.
                    str = str & " , intinvno,datdate,duedate from cust c,inv i where  c.intid= i.intcustid and i.strdealer=? and i.duedate<=#" & Now.Date.ToString("dd-MMM-yyyy", CultureInfo.InvariantCulture) & "#) as  t  where t.[invoice Amount]-t.[Receipt Amount] >0"
                    Dim ds As New DataSet
                    Dim da As New OleDbDataAdapter(str, cn)
                    da.SelectCommand.Parameters.AddWithValue("@dealer", cbocust.Text)
                    da.Fill(ds, "t")
                    grd.DataSource = ds.Tables(0)
                    grd.Columns(0).Width = 200
                    grd.Columns(1).Width = 200
                    grd.Sort(grd.Columns(0), System.ComponentModel.ListSortDirection.Ascending)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' CheckedChanged also fires when a button is cleared, so switching options runs both this and
    ''' optDlr_CheckedChanged, and each rebuilds the combo and intcust from scratch.
    ''' </summary>
    Private Sub optCust_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optCust.CheckedChanged
        fillCust()
    End Sub

    Private Sub optDlr_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optDlr.CheckedChanged
        fillDealer()
    End Sub

    ''' <summary>
    ''' Shares cbocust.SelectedIndexChanged with the address handler, so both run on each combo
    ''' change; list switches reach it through the SelectedIndex reset in the fill methods.
    ''' </summary>
    Private Sub selection_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbocust.SelectedIndexChanged, optAll.CheckedChanged
        ' The grid no longer shows the chosen data, so Print asks for Refresh again.
        grd.DataSource = Nothing
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ' The grid is only filled by Refresh and emptied when a choice changes, so an empty grid
        ' means the current selection has not been loaded yet.
        If grd.RowCount > 0 Then
            If cbocust.Text = "All" Then
                ' The "All" report gets only the optAll flag; the customer report below also gets
                ' the list type, the id from intcust and the displayed name.
                MDIParent1.showRpt(optAll.Checked, "")
                btnPrint.Text = "Print"
            Else
                MDIParent1.showCustRpt(optAll.Checked, optCust.Checked, intcust(cbocust.SelectedIndex), cbocust.Text, "")
            End If
            btnPrint.Text = "Print"
        Else
            MsgBox("Please use Refresh button, No data selected")
        End If
    End Sub
End Class
