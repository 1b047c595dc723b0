''' <summary>
''' Builds pending-balance reports from a Jet database and shows them in the form's report viewer.
''' Each public print method opens a connection to invinfo.mdb in the application's startup folder
''' and chooses one SQL query from its flags. It fills a DataSet, closes the connection, binds the
''' first table to a new report object and then shows the form. Both print methods assign the shared
''' cn field, so each call replaces the connection left by the one before.
''' </summary>
Public Class frmRpt
    ''' <summary>
    ''' Opened by each print call and closed once the report data is read.
    ''' </summary>
    Dim cn As OleDb.OleDbConnection
    ''' <summary>
    ''' Produces one row per customer whose invoiced total is greater than the receipts recorded
    ''' against it. When optAll is True, every invoice and receipt counts. When it is False, only
    ''' invoices due today or earlier count, along with receipts posted to those invoices.
    ''' </summary>
    Public Sub PrintAllData(ByVal optAll As Boolean, ByVal strlst As String)
        Dim strSql As String
        Dim ds As DataSet
        Dim da As OleDb.OleDbDataAdapter
        Dim CR As CrGrpCust

        CR = New CrGrpCust
        Dim str As String
        str = "provider=microsoft.jet.oledb.4.0;data source=" & Application.StartupPath & "\invinfo.mdb"
        cn = New OleDb.OleDbConnection(str)
        cn.Open()
        If optAll Then
            ' The derived table t sums each customer's invoices and receipts. The
            ' iif(isnull(...),0,...) wrapper turns the Null sum of a customer with no rows into 0,
            ' so the subtraction still yields a number. For example, 500 invoiced and no receipts
            ' gives a Pending Amt of 500, so the customer is listed. 300 invoiced and 300 received
            ' gives 0, which fails the >0 test.
            strSql = "select Customer,Address,[Invoice Amount],[Receipt Amount],t.[invoice Amount]-t.[Receipt Amount] as [Pending Amt]  from (select c.strcustomer as Customer,c.straddress as Address,"
            strSql = strSql & " (select iif(isnull(sum(invamt)),0,sum(invamt)) from inv where intcustid=c.intid) as [invoice Amount] "
            strSql = strSql & " ,(select iif(isnull(sum( intramt)),0,sum(intramt)) from rec where intcust=c.intid) as [Receipt Amount]"
            strSql = strSql & " from cust c) as t where [invoice Amount]-[Receipt Amount]>0  order by t.customer"

        Else
            strSql = "select Customer,Address,[Invoice Amount],[Receipt Amount],t.[Invoice Amount]-t.[Receipt Amount] as [Pending Amt]  from (select c.strcustomer as Customer,c.straddress as Address,"
            ' The date is written as a Jet #...# literal with an English month abbreviation, via
            ' the invariant culture. This way the day and month cannot be swapped, whatever the
            ' machine's regional settings. In this branch the due-date test sits inside the sums,
            ' so a customer with no due invoices gets 0 on both sides and drops out.
            strSql = strSql & " (select iif(isnull(sum(invamt)),0,sum(invamt)) from inv where intcustid=c.intid and intid in (select intid from inv where duedate<=#" & Now.Date.ToString("dd-MMM-yyyy", CultureInfo.InvariantCulture) & "#)) as [Invoice Amount] "
            strSql = strSql & " ,(select iif(isnull(sum( intramt)),0,sum(intramt)) from rec where intcust=c.intid and intinv in (select intid from inv where duedate<=#" & Now.Date.ToString("dd-MMM-yyyy", CultureInfo.InvariantCulture) & "#)) as [Receipt Amount]"
            strSql = strSql & " from cust c) as t where [invoice Amount]-[Receipt Amount]>0  order by t.customer"
        End If
        ds = New DataSet()
        da = New OleDb.OleDbDataAdapter(strSql, cn)
        ' The Finally block closes the connection even if Fill throws. The exception still reaches
        ' the caller, and the report is not shown.
        Try
            da.Fill(ds, "cust")
        Finally
            cn.Close()
        End Try

        ' Table 0 is the "cust" table just filled, so the report receives the column aliases used
        ' in the query.
        CR.SetDataSource(ds.Tables(0))

        With Crview

            .ReportSource = CR
            .Zoom(100)

        End With
        ' Show is non-modal, so the method returns while the report stays open.
        Me.Show()

    End Sub
    ''' <summary>
    ''' Produces one row per invoice that still has a pending balance. If optCust is True, the rows
    ''' come from customer intid's invoices. Otherwise they come from invoices whose dealer equals
    ''' strnm. A False optAll limits the rows to invoices due today or earlier.
    ''' </summary>
    Public Sub PrintCustData(ByVal optAll As Boolean, ByVal optCust As Boolean, ByVal intid As Long, ByVal strnm As String, ByVal strlst As String)
        Dim strSql As String
        Dim ds As DataSet
        Dim da As OleDb.OleDbDataAdapter
        Dim CR As CrCustWise

        CR = New CrCustWise
        Dim str As String
        str = "provider=microsoft.jet.oledb.4.0;data source=" & Application.StartupPath & "\invinfo.mdb"
        cn = New OleDb.OleDbConnection(str)
        cn.Open()
        If optCust Then
            If optAll Then
                strSql = " select Customer,Address,[Phone No], [Dealer Name],[Dealer Ph],datdate as [Invoice Date],intinvno as [Invoice No],[Invoice Amount],[Receipt Amount],t.[invoice Amount]-t.[Receipt Amount] as [Pending Amt],DueDate as [Due Date]  from ("
                strSql = strSql & " select c.strcustomer as customer, c.straddress as address,c.strcontactno as [Phone No]"
                strSql = strSql & " , (select strdealer from inv where intcustid=c.intid and intid=i.intid) as [Dealer Name] "
                ' The dealer's phone is found by matching a customer whose name equals the
                ' invoice's dealer name. It becomes an empty string when that phone is Null.
                strSql = strSql & " , (select iif(isnull(strcontactno),'',strcontactno) from cust where strcustomer=(select strdealer from inv where intcustid=c.intid and intid=i.intid)) as [Dealer PH]  "
                ' Each amount is summed only for the current invoice i.intid, so Pending Amt is
                ' per invoice rather than per customer.
                strSql = strSql & " , (select iif(isnull(sum(invamt)),0,sum(invamt)) from inv where intcustid=c.intid and intid=i.intid) as [invoice Amount] "
                strSql = strSql & " ,(select iif(isnull(sum( intramt)),0,sum(intramt)) from rec where intcust=c.intid and intinv=i.intid) as [Receipt Amount] "
                ' intid is written into the SQL text as a number. A customer with no invoices, or
                ' with everything paid, returns an empty table.
                strSql = strSql & " , intinvno,datdate,duedate from cust c,inv i where c.intid= " & intid & " and i.intcustid=c.intid ) as  t  where t.[invoice Amount]-t.[Receipt Amount] >0"
            Else
                strSql = " select Customer,Address,[Phone No], [Dealer Name],[Dealer Ph],datdate as [Invoice Date],intinvno as [Invoice No],[Invoice Amount],[Receipt Amount],t.[invoice Amount]-t.[Receipt Amount] as [Pending Amt],DueDate as [Due Date]  from ("
                strSql = strSql & " select c.strcustomer as customer, c.straddress as address,c.strcontactno as [Phone No]"
                strSql = strSql & " , (select strdealer from inv where intcustid=c.intid and intid=i.intid) as [Dealer Name] "
                strSql = strSql & " , (select iif(isnull(strcontactno),'',strcontactno) from cust where strcustomer=(select strdealer from inv where intcustid=c.intid and intid=i.intid)) as [Dealer PH]  "
                strSql = strSql & " , (select iif(isnull(sum(invamt)),0,sum(invamt)) from inv where intcustid=c.intid and intid=i.intid) as [invoice Amount] "
                strSql = strSql & " ,(select iif(isnull(sum( intramt)),0,sum(intramt)) from rec where intcust=c.intid and intinv=i.intid) as [Receipt Amount] "
                ' Here the due-date test filters the joined invoice rows themselves. Invoices not
                ' yet due never appear, not even with a zero balance.
                strSql = strSql & " , intinvno,datdate,duedate from cust c,inv i where c.intid= " & intid & "  and i.intcustid=c.intid and i.duedate<=#" & Now.Date.ToString("dd-MMM-yyyy", CultureInfo.InvariantCulture) & "#) as  t  where t.[invoice Amount]-t.[Receipt Amount] >0"
            End If

        Else
            If optAll Then
                strSql = " select Customer,Address,[Phone No], [Dealer Name],[Dealer Ph],datdate as [Invoice Date],intinvno as [Invoice No],[Invoice Amount],[Receipt Amount],t.[invoice Amount]-t.[Receipt Amount] as [Pending Amt],DueDate as [Due Date]  from ("
                strSql = strSql & " select c.strcustomer as customer, c.straddress as address,c.strcontactno as [Phone No]"
                strSql = strSql & " , (select strdealer from inv where intcustid=c.intid and intid=i.intid) as [Dealer Name] "
                strSql = strSql & " , (select iif(isnull(strcontactno),'',strcontactno) from cust where strcustomer=(select strdealer from inv where intcustid=c.intid and intid=i.intid)) as [Dealer PH]  "
                strSql = strSql & " , (select iif(isnull(sum(invamt)),0,sum(invamt)) from inv where intcustid=c.intid and intid=i.intid) as [invoice Amount] "
                strSql = strSql & " ,(select iif(isnull(sum( intramt)),0,sum(intramt)) from rec where intcust=c.intid and intinv=i.intid) as [Receipt Amount] "
                ' The ? is a positional OleDb placeholder, filled by the parameter added after the
                ' adapter is built.
                strSql = strSql & " , intinvno,datdate,duedate from cust c,inv i where  c.intid= i.intcustid and i.strdealer=? ) as  t  where t.[invoice Amount]-t.[Receipt Amount] >0"
           
            Else
                strSql = " select Customer,Address,[Phone No], [Dealer Name],[Dealer Ph],datdate as [Invoice Date],intinvno as [Invoice No],[Invoice Amount],[Receipt Amount],t.[invoice Amount]-t.[Receipt Amount] as [Pending Amt],DueDate as [Due Date]  from ("
                strSql = strSql & " select c.strcustomer as customer, c.straddress as address,c.strcontactno as [Phone No]"
                strSql = strSql & " , (select strdealer from inv where intcustid=c.intid and intid=i.intid) as [Dealer Name] "
                strSql = strSql & " , (select iif(isnull(strcontactno),'',strcontactno) from cust where strcustomer=(select strdealer from inv where intcustid=c.intid and intid=i.intid)) as [Dealer PH]  "
                strSql = strSql & " , (select iif(isnull(sum(invamt)),0,sum(invamt)) from inv where intcustid=c.intid and intid=i.intid) as [invoice Amount] "
                strSql = strSql & " ,(select iif(isnull(sum( intramt)),0,sum(intramt)) from rec where intcust=c.intid and intinv=i.intid) as [Receipt Amount] "
                strSql = strSql & " , intinvno,datdate,duedate from cust c,inv i where  c.intid= i.intcustid and i.strdealer=? and i.duedate<=#" & Now.Date.ToString("dd-MMM-yyyy", CultureInfo.InvariantCulture) & "#) as  t  where t.[invoice Amount]-t.[Receipt Amount] >0"

            End If
        End If


        ds = New DataSet()

        da = New OleDb.OleDbDataAdapter(strSql, cn)
        ' The parameter is added only in the dealer branches, since only their SQL contains the
        ' placeholder. OleDb binds by position, so the name given is only a label. A Nothing strnm
        ' becomes an empty string, which matches only invoices whose dealer is empty.
        If Not optCust Then
            da.SelectCommand.Parameters.AddWithValue("strdealer", If(strnm, ""))
        End If
        Try
            da.Fill(ds, "cust")
        Finally
            cn.Close()
        End Try

        CR.SetDataSource(ds.Tables(0))

        With Crview

            .ReportSource = CR
            .Zoom(100)

        End With
        Me.Show()

    End Sub
    ''' <summary>
    ''' On every resize, the viewer is moved back to the form's top-left corner and reset to 100
    ''' percent zoom. Its size is not changed here.
    ''' </summary>
    Private Sub frmRpt_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        With Crview
            .Top = 0
            .Left = 0
            .Zoom(100)
            .Show()
        End With

    End Sub

    

    Private Sub Crview_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Crview.Load

    End Sub

    ''' <summary>
    ''' Loading the form does nothing, so the viewer gets its report only from the print methods.
    ''' </summary>
    Private Sub frmRpt_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
