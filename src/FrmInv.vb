''' <summary>
''' Keeps the inv table through one form: an entry group box for a single invoice, and a grid
''' listing every invoice. The customer and dealer combo boxes are loaded from cust, and an array
''' parallel to the customer combo turns a selected item into a customer id. The captions of the
''' Add, Edit and Exit buttons act as the form's mode, so they decide what the next click does: Add
''' becomes Save, Edit becomes Update, and Exit becomes Cancel until the entry is saved or
''' abandoned. Clicking a grid row loads that invoice into the fields and records its id, which Edit
''' later updates and Delete uses to confirm. After each write the fields are cleared and the grid
''' is reloaded.
''' </summary>
Public Class FrmInv
    ''' <summary>
    ''' Opened in FrmInv_Load; every query on the form runs on it and needs it already open.
    ''' </summary>
    Dim cn As OleDb.OleDbConnection
    ''' <summary>
    ''' Parallel to cbocust.Items and rebuilt by fillCust, so cbocust.SelectedIndex can index it
    ''' directly.
    ''' </summary>
    Private intcust() As Long
    ''' <summary>
    ''' The intid of the grid row clicked last; btnedit_Click uses it as the update key, and
    ''' cleardata does not reset it.
    ''' </summary>
    Dim intRec As Long
    ''' <summary>
    ''' One connection stays open for the whole life of the form, on the database beside the
    ''' executable.
    ''' </summary>
    Private Sub FrmInv_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim connection As String = "provider=microsoft.jet.oledb.4.0;data source=" & Application.StartupPath & "\invinfo.mdb"
        cn = New OleDb.OleDbConnection(connection)
        cn.Open()
        dtpinvdate.Value = Now.Date
        fillCust()
        fillDealer()
        fillgrid()
        txtdisable()
        Me.Top = 0
        Me.Left = 0
    End Sub

    ''' <summary>
    ''' The entry fields and the grid are never enabled together.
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
        ' grd_CellClick and btnDelete_Click read cells by index: 0 intid, 1 invoice no, 2 date,
        ' 3 customer, 4 amount, 5 due date, 6 dealer, 7 intcustid.
        Dim strsql As String = "select intid, intinvno as [Invoice No], datdate as [Invoice Date],(select strcustomer from cust where intid=intcustid) as Customer, invamt as Amount, duedate as [Due Date], strdealer as Dealer, intcustid from inv order by datdate,intinvno"
        Dim ds As DataSet = New DataSet
        Dim da As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter(strsql, cn)
        da.Fill(ds, "inv")
        grd.DataSource = ds.Tables(0)
        grd.Columns(3).Width = 300
        grd.Columns(6).Width = 200
        grd.Columns(7).Visible = False
        grd.Columns(0).Visible = False
    End Sub

    Private Sub fillCust()
        ' The iif keeps customers whose strtype is null. Without it, null <> 'Dealer' gives null
        ' and the row is dropped. With it, null becomes '', and '' <> 'Dealer' is true, so the
        ' customer is listed.
        Dim strsql As String = "select strcustomer ,intid from cust where iif(isnull(strtype),'',strtype)<>'Dealer' order by strcustomer"
        Dim cm As OleDb.OleDbCommand = New OleDb.OleDbCommand(strsql, cn)
        Dim dr As OleDb.OleDbDataReader = cm.ExecuteReader
        Dim i As Integer
        cbocust.Items.Clear()
        While dr.Read
            ' Slot i of intcust holds the id of item i in cbocust.
            ReDim Preserve intcust(i)
            intcust(i) = dr(1)
            cbocust.Items.Add(dr(0))
            i += 1
        End While
        dr.Close()
    End Sub

    Private Sub fillDealer()
        ' The first item is empty: an invoice may have no dealer.
        Dim strsql As String = "select strcustomer from cust where iif(isnull(strtype),'',strtype)='Dealer' order by strcustomer"
        Dim cm As OleDb.OleDbCommand = New OleDb.OleDbCommand(strsql, cn)
        Dim dr As OleDb.OleDbDataReader = cm.ExecuteReader
        cbodealer.Items.Clear()
        cbodealer.Items.Add("")
        While dr.Read
            cbodealer.Items.Add(dr(0))
        End While
        dr.Close()
    End Sub

    Private Sub cleardata()
        txtinvno.Text = ""
        dtpinvdate.Value = Now.Date
        ' Refilling the list also leaves no customer selected.
        fillCust()
        txtadd.Text = ""
        ' Index 0 is the empty item that fillDealer puts first.
        cbodealer.SelectedIndex = 0
        txtamt.Text = ""
        dtpduedate.Value = Now.Date
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' "&Add" starts a new entry; any other caption means the entry is being saved.
        If btnAdd.Text = "&Add" Then
            cleardata()
            btnAdd.Text = "&Save"
            btnExit.Text = "&Cancel"
            btnedit.Enabled = False
            txtenable()
            ' The next invoice number is the highest one plus one, padded to three digits.
            Dim cm As OleDb.OleDbCommand = New OleDb.OleDbCommand("select iif(isnull(max(intinvno)),0,max(intinvno)) from inv", cn)
            ' ExecuteScalar returns an Object, so the addition is late-bound. A maximum of 7 gives
            ' 8, shown as "008"; an empty table gives 0 + 1, shown as "001".
            txtinvno.Text = Format(cm.ExecuteScalar + 1, "000")
        Else
            If checkdata() = False Then Exit Sub
            Dim cm As OleDb.OleDbCommand = New OleDb.OleDbCommand("select count(intid) from inv where intinvno=?", cn)
            cm.Parameters.AddWithValue("@invno", Val(txtinvno.Text))
            ' The number can be typed over, so a duplicate is rejected before anything is written.
            If cm.ExecuteScalar > 0 Then
                MsgBox("This Invoice no already exists, Please use another no")
                Exit Sub
            End If
            ' The new key is the highest intid plus one, or 1 on an empty table.
            cm = New OleDb.OleDbCommand("select iif(isnull(max(intid)),0,max(intid))+1 from inv", cn)
            Dim intid As Long = cm.ExecuteScalar
            ' With no column list, the values must follow the table's column order: id, invoice
            ' number, then the five fields from addfields.
            cm = New OleDb.OleDbCommand("insert into inv values(?,?,?,?,?,?,?)", cn)
            cm.Parameters.AddWithValue("@id", intid)
            cm.Parameters.AddWithValue("@invno", Val(txtinvno.Text))
            addfields(cm)
            cm.ExecuteNonQuery()
            cleardata()
            fillgrid()
            btnAdd.Text = "&Add"
            btnExit.Text = "E&xit"
            btnedit.Enabled = True
            txtdisable()
        End If
    End Sub

    ''' <summary>
    ''' Adds the entry fields as parameters in the table's column order: customer, date, amount,
    ''' due date, dealer's name. Dates are stored without a time of day.
    ''' </summary>
    Private Sub addfields(ByVal cm As OleDb.OleDbCommand)
        cm.Parameters.AddWithValue("@custid", intcust(cbocust.SelectedIndex))
        cm.Parameters.AddWithValue("@date", dtpinvdate.Value.Date)
        cm.Parameters.AddWithValue("@amount", Val(txtamt.Text))
        cm.Parameters.AddWithValue("@duedate", dtpduedate.Value.Date)
        cm.Parameters.AddWithValue("@dealer", cbodealer.Text)
    End Sub

    Private Function checkdata() As Boolean
        If Trim(cbocust.Text) = "" Then
            checkdata = False
            MsgBox("Please select customer")
        ElseIf Val(txtamt.Text) = 0 Then
            checkdata = False
            MsgBox("Please enter amount")
        Else
            checkdata = True
        End If
    End Function

    Private Sub cbocust_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbocust.SelectedIndexChanged
        Dim cm As OleDb.OleDbCommand = New OleDb.OleDbCommand("select straddress from cust where intid=?", cn)
        cm.Parameters.AddWithValue("@id", intcust(cbocust.SelectedIndex))
        ' Appending "" turns a null address into an empty string.
        txtadd.Text = cm.ExecuteScalar & ""
    End Sub

    Private Sub txtinvno_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtinvno.KeyPress, txtamt.KeyPress
        ' Only digits and backspace get through.
        If Not (e.KeyChar >= "0" And e.KeyChar <= "9") And Not (e.KeyChar = ControlChars.Back) Then
            ' Setting KeyChar to Nothing drops the key. This handler also serves txtamt, so an
            ' amount can't be typed with a decimal point.
            e.KeyChar = Nothing
        End If
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ' "E&xit" closes the form; "&Cancel", set by Add or Edit, abandons the entry and restores
        ' both buttons.
        If btnExit.Text = "E&xit" Then
            Me.Close()
        Else
            cleardata()
            btnAdd.Text = "&Add"
            btnExit.Text = "E&xit"
            btnedit.Text = "&Edit"
            btnedit.Enabled = True
            btnAdd.Enabled = True
            txtdisable()
        End If
    End Sub

    Private Sub grd_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grd.CellClick
        ' A RowIndex of -1 is a click on the column header.
        If e.RowIndex < 0 Then Exit Sub
        With grd
            intRec = .Item(0, e.RowIndex).Value
            txtinvno.Text = .Item(1, e.RowIndex).Value
            dtpinvdate.Value = .Item(2, e.RowIndex).Value
            Dim i As Integer
            ' Selecting the matching item raises cbocust_SelectedIndexChanged, which fills the
            ' address. If no id matches, the previous selection stays.
            For i = 0 To UBound(intcust)
                If intcust(i) = .Item(7, e.RowIndex).Value Then
                    cbocust.SelectedIndex = i
                    Exit For
                End If
            Next
            txtamt.Text = .Item(4, e.RowIndex).Value
            dtpduedate.Value = .Item(5, e.RowIndex).Value
            ' An empty dealer matches the blank item at index 0. A name not in the list gives -1,
            ' which clears the selection.
            cbodealer.SelectedIndex = cbodealer.FindStringExact(.Item(6, e.RowIndex).Value.ToString)
        End With
    End Sub

    Private Sub btnedit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnedit.Click
        If btnedit.Text = "&Edit" Then
            ' Editing needs an invoice loaded from the grid first.
            If Trim(txtinvno.Text) = "" Then Exit Sub
            btnedit.Text = "&Update"
            btnAdd.Enabled = False
            btnExit.Text = "&Cancel"
            txtenable()
        Else
            If checkdata() = False Then Exit Sub
            ' The row is matched on intRec, the hidden id taken from the last grid click; the
            ' invoice number is not changed here.
            Dim cm As OleDb.OleDbCommand = New OleDb.OleDbCommand("update inv set intcustid=?, datdate=?, invamt=?, duedate=?, strdealer=? where intid=?", cn)
            ' The id is added last because the ? marks are bound by position, and the id's ? comes
            ' last in the statement.
            addfields(cm)
            cm.Parameters.AddWithValue("@id", intRec)
            cm.ExecuteNonQuery()
            cleardata()
            fillgrid()
            btnedit.Text = "&Edit"
            btnExit.Text = "E&xit"
            btnAdd.Enabled = True
            txtdisable()
        End If
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        ' An empty number means no invoice has been loaded or added yet.
        If Trim(txtinvno.Text) = "" Then Exit Sub
        ' The row deleted is the first selected grid row, read from hidden column 0, not from
        ' intRec.
        If MsgBox("Do you really want to delete Invoice No. " & grd.Item(1, grd.SelectedRows(0).Index).Value, MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Dim cm As OleDb.OleDbCommand = New OleDb.OleDbCommand("delete from inv where intid=?", cn)
            cm.Parameters.AddWithValue("@id", grd.Item(0, grd.SelectedRows(0).Index).Value)
            cm.ExecuteNonQuery()
            cleardata()
            fillgrid()
        End If
    End Sub
End Class
