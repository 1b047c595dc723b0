Imports System.IO
Imports System.Reflection
Imports Mono.Data.Sqlite

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Each test gets its own invinfo.mdb beside the test host, made from the program's schema, and
''' the program's main window, as its start makes it.
''' </summary>
Public MustInherit Class ScreenTest
    Implements IDisposable
    Private ReadOnly database As String = Path.Combine(Application.StartupPath, "invinfo.mdb")
    Protected ReadOnly Main As MDIParent1

    Protected Sub New(Optional ByVal seed As String = "")
        Execute(File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "invinfo.sql")) & seed)
        Main = Global.InvoiceInfo.My.MyProject.Forms.MDIParent1
        Main.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Global.InvoiceInfo.My.MyProject.Forms.MDIParent1 = Nothing
        File.Delete(database)
    End Sub

    ''' <summary>
    ''' Three customers (one a dealer), three invoices (one due yesterday, one in ten days, one
    ''' today) and four receipts.
    ''' </summary>
    Protected Shared Function Sample() As String
        Return "insert into cust values(1,'Asha Traders','Pune','555-0100','Customer');" &
            "insert into cust values(2,'Bala Stores','Mumbai','555-0200','Customer');" &
            "insert into cust values(3,'Delta Agencies','Nashik','555-0300','Dealer');" &
            "insert into inv values(1,1,1," & Day(-30) & ",1000," & Day(-1) & ",'Delta Agencies');" &
            "insert into inv values(2,2,1," & Day(-5) & ",400," & Day(10) & ",'');" &
            "insert into inv values(3,3,2," & Day(-20) & ",700," & Day(0) & ",'Delta Agencies');" &
            "insert into rec values(1,1,1,1," & Day(-20) & ",300,'');" &
            "insert into rec values(2,2,1,1," & Day(-10) & ",200,'');" &
            "insert into rec values(3,3,1,2," & Day(-2) & ",100,'');" &
            "insert into rec values(4,4,2,3," & Day(-1) & ",250,'');"
    End Function

    Private Shared Function Day(ByVal offset As Integer) As String
        Return "'" & Format(Today.AddDays(offset), "yyyy-MM-dd HH:mm:ss") & "'"
    End Function

    Protected Function Execute(ByVal sql As String) As Object
        Using cn As New SqliteConnection("Data Source=" & database)
            cn.Open()
            Return New SqliteCommand(sql, cn).ExecuteScalar()
        End Using
    End Function

    Protected Function Open(Of T As Form)(ByVal menu As String) As T
        Main.MainMenuStrip.Items.Cast(Of ToolStripMenuItem).SelectMany(Function(m) m.DropDownItems.Cast(Of ToolStripItem)).First(Function(i) i.Name = menu).PerformClick()
        Return Main.MdiChildren.OfType(Of T)().Last()
    End Function

    Protected Shared Function Find(Of T As Control)(ByVal form As Control, ByVal name As String) As T
        Return CType(form.Controls.Find(name, True)(0), T)
    End Function

    Protected Shared Sub Click(ByVal form As Form, ByVal name As String)
        Find(Of Button)(form, name).PerformClick()
    End Sub

    Protected Shared Sub Pick(ByVal form As Form, ByVal combo As String, ByVal item As String)
        Dim box As ComboBox = Find(Of ComboBox)(form, combo)
        box.SelectedIndex = box.FindStringExact(item)
    End Sub

    ''' <summary>
    ''' The grid's rows, each as the named cells joined by "|".
    ''' </summary>
    Protected Shared Function Rows(ByVal grd As DataGridView, ByVal ParamArray columns() As String) As String()
        Return grd.Rows.Cast(Of DataGridViewRow).Select(Function(r) String.Join("|", columns.Select(Function(c) r.Cells(c).Value.ToString))).ToArray
    End Function

    ''' <summary>
    ''' Selects a row of the grid and clicks it, as the mouse does.
    ''' </summary>
    Protected Shared Sub ClickRow(ByVal grd As DataGridView, ByVal row As Integer)
        grd.ClearSelection()
        grd.Rows(row).Selected = True
        GetType(DataGridView).GetMethod("OnCellClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(grd, {New DataGridViewCellEventArgs(1, row)})
    End Sub

    ''' <summary>
    ''' Runs action and answers the message box that it opens with reply; returns the box's text,
    ''' or Nothing when none opened.
    ''' </summary>
    Protected Shared Function Answer(ByVal action As Action, Optional ByVal reply As DialogResult = DialogResult.OK) As String
        Dim text As String = Nothing
        Using timer As New Timer With {.Interval = 50}
            AddHandler timer.Tick, Sub()
                                       For Each box As Form In Application.OpenForms
                                           If box.GetType().Name = "MessageBoxForm" Then
                                               text = box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box)
                                               box.DialogResult = reply
                                               Exit For
                                           End If
                                       Next
                                   End Sub
            timer.Start()
            action()
        End Using
        Return text
    End Function
End Class
