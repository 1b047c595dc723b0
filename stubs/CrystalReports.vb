' Stand-in for Crystal Reports, which is not to be had here. It renders no report layout: the
' viewer shows the rows and columns of the table that its report was given, in a read-only grid.
Namespace Global.CrystalDecisions.CrystalReports.Engine

    Public Class ReportClass
        Friend Table As DataTable

        Public Sub SetDataSource(ByVal dataTable As DataTable)
            Table = dataTable
        End Sub
    End Class
End Namespace

Namespace Global.CrystalDecisions.Windows.Forms

    Public Class CrystalReportViewer
        Inherits UserControl
        Private ReadOnly grid As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False}
        Private source As Object
        Public Property ActiveViewIndex As Integer
        Public Property DisplayGroupTree As Boolean
        Public Property SelectionFormula As String
        Public Property ViewTimeSelectionFormula As String

        Public Sub New()
            Controls.Add(grid)
        End Sub

        Public Property ReportSource As Object
            Get
                Return source
            End Get
            Set(ByVal value As Object)
                source = value
                grid.DataSource = CType(value, CrystalReports.Engine.ReportClass).Table
            End Set
        End Property

        ' The grid is shown at its own size, whatever the zoom.
        Public Sub Zoom(ByVal zoomLevel As Integer)
        End Sub
    End Class
End Namespace
