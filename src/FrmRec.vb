' Records customer payments (receipts) against invoices in a Jet database file next to the
' executable, using one connection opened at load and shared by every query on the form. The
' customer and invoice combo boxes are paired with the arrays intcust and intinv, whose entry at
' each combo index holds that row's intid, so queries read ids through SelectedIndex. Picking a
' customer loads its invoices, and picking an invoice works out the amount already paid and the
' amount pending. The Add and Edit buttons each take two clicks: their caption decides whether a
' click opens the editor or saves it, and Exit acts as Cancel while either is open.
Imports System.Data.OleDb
Public Class FrmRec
    ''' <summary>
    ''' Shared by every command and reader here, so each reader is closed before the next query
    ''' runs.
    ''' </summary>
    Dim cn As OleDb.OleDbConnection
    ''' <summary>
    ''' intcust(i) is the cust.intid shown as cbocust item i. fillCust rebuilds it in the same order
    ''' as the items.
    ''' </summary>
    Private intcust() As Long
    ''' <summary>
    ''' intinv(i) is the inv.intid shown as cboinv item i, rebuilt by fillInv for the selected
    ''' customer.
    ''' </summary>
    Private intinv() As Long
    ''' <summary>
    ''' intid of the receipt last clicked in the grid. Update writes to it, and editedAmount reads
    ''' its stored amount.
    ''' </summary>
    Dim intRec As Long
    Private Sub FrmRec_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim connection As String = "provider=microsoft.jet.oledb.4.0;data source=" & Application.StartupPath & "\invinfo.mdb"
        cn = New OleDb.OleDbConnection(connection)
        cn.Open()
        ' Starts in browse mode: the editor group is disabled and the grid can be clicked.
        dtprecdate.Value = Now.Date
        fillCust()
        fillgrid()
        txtdisable()
        Me.Top = 0
        Me.Left = 0
    End Sub

    ''' <summary>
    ''' The grid and the editor group are never enabled together, so a row click cannot overwrite
    ''' the editor while a receipt is being added or edited.
    ''' </summary>
    Private Sub txtenable()
        GroupBox1.Enabled = True
        grd.Enabled = False
    End Sub
    Private Sub txtdisable()
        GroupBox1.Enabled = False
        grd.Enabled = True
    End Sub

    Private Sub fillgrid()
        ' Correlated subqueries pull in the customer name and invoice amount. The column positions
        ' matter: 0 intid, 1 number, 2 date, 5 amount, 6 intcust, 7 intinv, 8 remarks.
        ' grd_CellClick and btnDelete_Click read cells by these positions.
        Dim strsql As String = "select intid, intrno as [Receipt No], datrdate as [Receipt Date],(select strcustomer from cust where intcust=intid) as Customer,(select invamt from inv where intid=intinv) as InvAmt, intramt as [Rec Amount],intcust,intinv,strremarks as Remarks  from rec order by datrdate,intrno"
        Dim ds As DataSet = New DataSet
        Dim da As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter(strsql, cn)
        da.Fill(ds, "rec")
        grd.DataSource = ds.Tables(0)
        grd.Columns(3).Width = 300
        grd.Columns(8).Width = 200
        ' The id columns are hidden but still readable by index.
        grd.Columns(7).Visible = False
        grd.Columns(6).Visible = False
        grd.Columns(0).Visible = False
    End Sub

    Private Sub fillCust()
        Dim strsql As String = "select strcustomer ,intid from cust order by strcustomer"
        Dim cm As OleDb.OleDbCommand = New OleDb.OleDbCommand(strsql, cn)
        Dim dr As OleDb.OleDbDataReader = cm.ExecuteReader
        Dim i As Integer
        cbocust.Items.Clear()
        While dr.Read
            ' The array grows by one slot per row, so it ends with exactly one id per combo item.
            ReDim Preserve intcust(i)
            intcust(i) = dr(1)
            cbocust.Items.Add(dr(0))
            i += 1
        End While
        dr.Close()
    End Sub
    Private Sub fillInv()
        ' Needs a selected customer. It is called only when the customer selection changes.
        Dim strsql As String = "select intinvno,intid from inv where intcustid= " & intcust(cbocust.SelectedIndex) & " order by intinvno"
        Dim cm As OleDb.OleDbCommand = New OleDb.OleDbCommand(strsql, cn)
        Dim dr As OleDb.OleDbDataReader = cm.ExecuteReader
        Dim i As Integer
        cboinv.Items.Clear()
        While dr.Read
            ' ReDim Preserve resizes to the current row count. If a customer has no invoices, the
            ' loop never runs and the array keeps its earlier contents.
            ReDim Preserve intinv(i)
            intinv(i) = dr(1)
            cboinv.Items.Add(dr(0))
            i += 1
        End While
        dr.Close()
    End Sub
    Private Sub cleardata()
        txtrno.Text = ""
        fillCust()
        txtadd.Text = ""
        cboinv.Items.Clear()
        txtinvdate.Text = ""
        txtinvamt.Text = ""
        txtadv.Text = ""
        txtpen.Text = ""
        txtpay.Text = ""
        txtremarks.Text = ""
    End Sub
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        If btnAdd.Text = "&Add" Then
            cleardata()
            btnAdd.Text = "&Save"
            btnExit.Text = "&Cancel"
            btnedit.Enabled = False
            grd.Enabled = False
            txtenable()
            ' On an empty table max is Null, which iif turns into 0, so the first receipt becomes
            ' 001.
            Dim strsql As String = "select iif(isnull(max(intrno)),0,max(intrno)) from rec "
            Dim cm As OleDb.OleDbCommand = New OleDb.OleDbCommand(strsql, cn)
            ' The next receipt number is the highest one plus one, padded to three digits: after
            ' receipt 41 it shows "042", which Val stores as 42.
            txtrno.Text = Format(cm.ExecuteScalar + 1, "000")
        Else
            If checkdata() = False Then Exit Sub
            ' The number can be typed over, so it is checked again before saving.
            Dim strsql As String = "select count(intid) from rec where intrno=" & Val(txtrno.Text)
            Dim cm As OleDb.OleDbCommand = New OleDb.OleDbCommand(strsql, cn)
            Dim intcount As Integer = cm.ExecuteScalar
            If intcount > 0 Then
                MsgBox("This Receipt no already exists, Please use another no")
                Exit Sub
            End If
            ' The new key is the highest intid plus one, which gives 1 when the table is empty.
            strsql = "select iif(isnull(max(intid)),0,max(intid))+1 from rec"
            cm = New OleDb.OleDbCommand(strsql, cn)
            Dim intid As Long = cm.ExecuteScalar

            ' Values go in the table's column order: intid, intrno, intcust, intinv, datrdate,
            ' intramt, strremarks. The date uses invariant month abbreviations inside Jet's #
            ' delimiters, and the remarks are bound to the single positional ? parameter.
            strsql = "insert into rec values(" & intid & "," & Val(txtrno.Text) & "," & intcust(cbocust.SelectedIndex) & "," & intinv(cboinv.SelectedIndex) & ",#" & dtprecdate.Value.ToString("dd-MMM-yyyy", CultureInfo.InvariantCulture) & "#," & Val(txtpay.Text) & ",?)"
            cm = New OleDb.OleDbCommand(strsql, cn)
            cm.Parameters.AddWithValue("@remarks", txtremarks.Text)
            cm.ExecuteNonQuery()
            cleardata()
            fillgrid()
            btnAdd.Text = "&Add"
            btnExit.Text = "E&xit"
            grd.Enabled = True
            btnedit.Enabled = True
            txtdisable()
        End If
    End Sub
    Private Function checkdata() As Boolean
        ' The checks run in order and only the first failure is reported.
        If Trim(cbocust.Text) = "" Then
            checkdata = False
            MsgBox("Please select customer")
        ElseIf Trim(cboinv.Text) = "" Then
            checkdata = False
            MsgBox("Please select invoice")
        ElseIf Val(txtpay.Text) > Val(txtpen.Text) + editedAmount() Then
            checkdata = False
            MsgBox("Can't pay more then invoice pending amount")
        Else
            checkdata = True
        End If
    End Function
    ''' <summary>
    ''' While a receipt is edited on its own invoice, the pending amount already has its stored
    ''' amount taken off; this gives that amount back, and 0 otherwise.
    ''' </summary>
    Private Function editedAmount() As Double
        ' The Update caption is what marks edit mode.
        If btnedit.Text <> "&Update" Then Return 0
        ' Matches only if the receipt still points at the selected invoice. After a switch to
        ' another invoice, the sum covers no rows, so the result is 0 because that invoice's
        ' pending does not include this receipt.
        Dim cm As OleDbCommand = New OleDbCommand("select iif(isnull(sum(intramt)),0,sum(intramt)) from rec where intid=? and intinv=?", cn)
        cm.Parameters.AddWithValue("@id", intRec)
        cm.Parameters.AddWithValue("@inv", intinv(cboinv.SelectedIndex))
        Return cm.ExecuteScalar
    End Function

    Private Sub cbocust_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbocust.SelectedIndexChanged
        fillInv()
        Dim strsql As String = "select straddress from cust where intid=" & intcust(cbocust.SelectedIndex)
        Dim cm As OleDb.OleDbCommand = New OleDb.OleDbCommand(strsql, cn)

        txtadd.Text = cm.ExecuteScalar & ""
        ' Amounts reset until an invoice is chosen from the freshly loaded list.
        txtinvamt.Text = "0.00"
        txtpen.Text = "0.00"
        txtpay.Text = "0.00"
        txtadv.Text = "0.00"
    End Sub

    Private Sub cboinv_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboinv.SelectedIndexChanged
        fillinvdata()
    End Sub
    Private Sub fillinvdata()
        Dim strsql As String = "select datdate from inv where intid=" & intinv(cboinv.SelectedIndex)
        Dim cm As OleDb.OleDbCommand = New OleDb.OleDbCommand(strsql, cn)
        txtinvdate.Text = Format(cm.ExecuteScalar, "dd-MMM-yyyy")

        strsql = "select invamt from inv where intid=" & intinv(cboinv.SelectedIndex)
        cm = New OleDb.OleDbCommand(strsql, cn)
        txtinvamt.Text = Format(cm.ExecuteScalar, "0.00")

        ' Rows are counted first because a sum over no rows returns Null.
        strsql = "select count(intramt) from rec where intinv=" & intinv(cboinv.SelectedIndex)
        cm = New OleDb.OleDbCommand(strsql, cn)
        If cm.ExecuteScalar = 0 Then
            txtadv.Text = 0
        Else
            strsql = "select sum(intramt) from rec where intinv=" & intinv(cboinv.SelectedIndex)
            cm = New OleDb.OleDbCommand(strsql, cn)
            txtadv.Text = cm.ExecuteScalar
        End If
        txtadv.Text = Format(Val(txtadv.Text), "0.00")
        ' Pending is the invoice amount minus all receipts so far, for example 1000 - 600 =
        ' 400.00. The payment defaults to the full pending amount.
        txtpen.Text = Format(Val(txtinvamt.Text) - Val(txtadv.Text), "0.00")
        txtpay.Text = Format(Val(txtpen.Text), "0.00")
    End Sub
    Private Sub txtadd_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtadd.KeyPress
        ' Setting the character to Nothing throws the keystroke away, so these derived fields can
        ' only be filled by code.
        e.KeyChar = Nothing
    End Sub

    Private Sub txtinvdate_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtinvdate.KeyPress
        e.KeyChar = Nothing
    End Sub

    Private Sub txtinvamt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtinvamt.KeyPress
        e.KeyChar = Nothing
    End Sub

    Private Sub txtadv_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtadv.KeyPress
        e.KeyChar = Nothing
    End Sub

    Private Sub txtpen_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtpen.KeyPress
        e.KeyChar = Nothing
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ' The caption tells plain exit apart from cancelling an add or edit in progress.
        If btnExit.Text = "E&xit" Then
            Me.Close()
        Else
            cleardata()
            btnAdd.Text = "&Add"
            btnExit.Text = "E&xit"
            ' Cancel resets both two-step buttons, whichever one was active.
            btnedit.Text = "&Edit"
            grd.Enabled = True
            btnedit.Enabled = True
            btnAdd.Enabled = True
            txtdisable()
        End If

    End Sub

    Private Sub grd_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grd.CellClick
        ' A click on the header row gives a negative row index.
        If e.RowIndex < 0 Then Exit Sub
        With grd
            intRec = .Item(0, e.RowIndex).Value
            txtrno.Text = .Item(1, e.RowIndex).Value
            Dim i As Integer
            ' A linear search maps the stored customer id back to its combo index. Setting
            ' SelectedIndex runs cbocust_SelectedIndexChanged, which reloads the invoices, so the
            ' customer must be set before the invoice.
            For i = 0 To UBound(intcust)

                If intcust(i) = Val(.Item(6, e.RowIndex).Value) Then
                    cbocust.SelectedIndex = i
                    Exit For
                End If
            Next
            For i = 0 To UBound(intinv)
                If intinv(i) = Val(.Item(7, e.RowIndex).Value) Then
                    ' Selecting the invoice runs fillinvdata, which sets the payment to the
                    ' pending amount. The stored amount is assigned after this so it is not
                    ' overwritten.
                    cboinv.SelectedIndex = i
                    Exit For
                End If
            Next
            dtprecdate.Value = Format(.Item(2, e.RowIndex).Value, "dd-MMM-yyyy")
            txtpay.Text = .Item(5, e.RowIndex).Value
            txtremarks.Text = .Item(8, e.RowIndex).Value
        End With
    End Sub

    Private Sub btnedit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnedit.Click
        If btnedit.Text = "&Edit" Then
            ' Editing needs a receipt already loaded from the grid.
            If Trim(txtrno.Text) = "" Then Exit Sub
            btnedit.Text = "&Update"
            btnAdd.Enabled = False
            btnExit.Text = "&Cancel"
            grd.Enabled = False
            txtenable()
        Else
            If checkdata() = False Then
                Exit Sub
            End If
            ' The receipt number is left unchanged. Only customer, date, invoice, remarks and
            ' amount are rewritten for the row at intRec.
            Dim strsql As String = "update rec set intcust= " & intcust(cbocust.SelectedIndex)
            strsql = strsql & " , datrdate=#" & dtprecdate.Value.ToString("dd-MMM-yyyy", CultureInfo.InvariantCulture)
            strsql = strsql & "#, intinv=" & intinv(cboinv.SelectedIndex)
            strsql = strsql & ", strremarks=?"
            strsql = strsql & ", intramt=" & Val(txtpay.Text) & " where intid = " & intRec
            Dim cm As OleDb.OleDbCommand = New OleDb.OleDbCommand(strsql, cn)
            cm.Parameters.AddWithValue("@remarks", txtremarks.Text)
            cm.ExecuteNonQuery()
            cleardata()

            fillgrid()
            btnedit.Text = "&Edit"
            btnExit.Text = "E&xit"
            grd.Enabled = True
            btnAdd.Enabled = True
            txtdisable()
        End If
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If Trim(txtrno.Text) = "" Then Exit Sub
        ' Deletion targets the grid's selected row rather than intRec.
        If MsgBox("Do you really want to delete Receipt No. " & grd.Item(1, grd.SelectedRows(0).Index).Value, MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Dim strsql As String = "delete from rec where intid=" & grd.Item(0, grd.SelectedRows(0).Index).Value
            Dim cm As OleDbCommand = New OleDbCommand(strsql, cn)
            cm.ExecuteNonQuery()
            cleardata()
            fillgrid()
        End If
    End Sub

    Private Sub txtrno_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtrno.KeyPress
        ' Only digits and backspace get through.
        If Not (e.KeyChar >= "0" And e.KeyChar <= "9") And Not (e.KeyChar = ControlChars.Back) Then
            e.KeyChar = Nothing
        End If
    End Sub

    Private Sub txtrno_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtrno.TextChanged

    End Sub

    Private Sub txtpay_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtpay.KeyPress
        ' The same digits-only filter as the receipt number applies here, so a decimal point
        ' cannot be typed.
        If Not (e.KeyChar >= "0" And e.KeyChar <= "9") And Not (e.KeyChar = ControlChars.Back) Then
            e.KeyChar = Nothing
        End If
    End Sub

    Private Sub txtpay_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtpay.TextChanged

    End Sub
End Class
