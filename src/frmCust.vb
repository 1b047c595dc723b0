''' <summary>
''' Maintains the cust table of customers and dealers through one grid and one group of entry
''' fields. The captions of btnAdd, btnedit and btnExit hold the form's state. "&amp;Save",
''' "&amp;Update" or "&amp;Cancel" mean an entry is open, and each handler branches on these
''' captions. A grid click copies a row into the fields and its hidden id into intRec, and Update
''' then writes to that id. Every command runs on cn, which the Load handler opens once.
''' </summary>
Public Class frmCust
    Dim cn As OleDb.OleDbConnection
    ''' <summary>
    ''' Id of the row last loaded by grd_CellClick, and the row Update writes to. Edit checks only
    ''' that a name is shown, so the fields and intRec must come from the same click.
    ''' </summary>
    Dim intRec As Long
    ''' <summary>
    ''' One connection stays open for the whole life of the form, on the database beside the
    ''' executable.
    ''' </summary>
    Private Sub frmCust_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim connection As String = "provider=microsoft.jet.oledb.4.0;data source=" & Application.StartupPath & "\invinfo.mdb"
        cn = New OleDb.OleDbConnection(connection)
        cn.Open()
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
        ' grd_CellClick and btnDelete_Click read cells by index: 0 intid, 1 name, 2 address,
        ' 3 contact no, 4 type.
        Dim strsql As String = "select intid, strcustomer as Name, straddress as Address, strcontactno as [Contact No], strtype as Type from cust order by strcustomer"
        Dim ds As DataSet = New DataSet
        Dim da As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter(strsql, cn)
        da.Fill(ds, "cust")
        grd.DataSource = ds.Tables(0)
        grd.Columns(1).Width = 250
        grd.Columns(2).Width = 300
        grd.Columns(0).Visible = False
    End Sub

    Private Sub cleardata()
        txtname.Text = ""
        txtadd.Text = ""
        txtcontact.Text = ""
        ' grd_CellClick also picks index 0 for every type other than "Dealer", so a new entry
        ' starts as a non-dealer.
        cbotype.SelectedIndex = 0
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        If btnAdd.Text = "&Add" Then
            cleardata()
            btnAdd.Text = "&Save"
            btnExit.Text = "&Cancel"
            btnedit.Enabled = False
            txtenable()
        Else
            If checkdata() = False Then Exit Sub
            ' The new id is one past the highest id, and 1 when the table is empty.
            Dim strsql As String = "select iif(isnull(max(intid)),0,max(intid))+1 from cust"
            Dim cm As OleDb.OleDbCommand = New OleDb.OleDbCommand(strsql, cn)
            ' Only the top of the range is reused. With ids 1, 2 and 5 the next is 6, and after 5
            ' is deleted the next is 3.
            Dim intid As Long = cm.ExecuteScalar
            ' With no column list, the values fill the table's columns in order, and each ? is
            ' bound by position. The id must therefore be added before addfields adds the other
            ' four.
            cm = New OleDb.OleDbCommand("insert into cust values(?,?,?,?,?)", cn)
            cm.Parameters.AddWithValue("@id", intid)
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
    ''' Adds the entry fields as parameters in the table's column order: name, address,
    ''' contact no, type.
    ''' </summary>
    Private Sub addfields(ByVal cm As OleDb.OleDbCommand)
        cm.Parameters.AddWithValue("@customer", txtname.Text)
        cm.Parameters.AddWithValue("@address", txtadd.Text)
        cm.Parameters.AddWithValue("@contactno", txtcontact.Text)
        cm.Parameters.AddWithValue("@type", cbotype.Text)
    End Sub

    ''' <summary>
    ''' Only the name is required. An empty address, an empty contact and a duplicate name are all
    ''' accepted.
    ''' </summary>
    Private Function checkdata() As Boolean
        If Trim(txtname.Text) = "" Then
            checkdata = False
            MsgBox("Please enter customer name")
        Else
            checkdata = True
        End If
    End Function

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ' "E&xit" closes the form; any other caption means an add or edit is open and gets
        ' cancelled.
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
        If e.RowIndex < 0 Then Exit Sub
        With grd
            intRec = .Item(0, e.RowIndex).Value
            ' ToString turns a null column, which reaches the grid as DBNull, into an empty text
            ' box.
            txtname.Text = .Item(1, e.RowIndex).Value.ToString
            txtadd.Text = .Item(2, e.RowIndex).Value.ToString
            txtcontact.Text = .Item(3, e.RowIndex).Value.ToString
            ' Any type text other than exactly "Dealer", null included, selects index 0.
            cbotype.SelectedIndex = IIf(.Item(4, e.RowIndex).Value.ToString = "Dealer", 1, 0)
        End With
    End Sub

    Private Sub btnedit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnedit.Click
        If btnedit.Text = "&Edit" Then
            ' Editing needs a customer loaded from the grid first.
            If Trim(txtname.Text) = "" Then Exit Sub
            btnedit.Text = "&Update"
            btnAdd.Enabled = False
            btnExit.Text = "&Cancel"
            txtenable()
        Else
            If checkdata() = False Then Exit Sub
            ' The ? marks are filled in order: first the four values from addfields, then intRec
            ' for the where clause.
            Dim cm As OleDb.OleDbCommand = New OleDb.OleDbCommand("update cust set strcustomer=?, straddress=?, strcontactno=?, strtype=? where intid=?", cn)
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
        If Trim(txtname.Text) = "" Then Exit Sub
        ' The name in the prompt and the id deleted both come from the grid's first selected row,
        ' not from intRec.
        If MsgBox("Do you really want to delete " & grd.Item(1, grd.SelectedRows(0).Index).Value, MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Dim cm As OleDb.OleDbCommand = New OleDb.OleDbCommand("delete from cust where intid=?", cn)
            cm.Parameters.AddWithValue("@id", grd.Item(0, grd.SelectedRows(0).Index).Value)
            cm.ExecuteNonQuery()
            ' The name is cleared after the delete, so the guard above refuses another delete
            ' until a row is clicked again.
            cleardata()
            fillgrid()
        End If
    End Sub
End Class
