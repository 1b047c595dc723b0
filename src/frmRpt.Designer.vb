<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRpt
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents Crview As CrystalDecisions.Windows.Forms.CrystalReportViewer

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Crview = New CrystalDecisions.Windows.Forms.CrystalReportViewer()
        Me.SuspendLayout()
        '
        'Crview
        '
        Me.Crview.ActiveViewIndex = -1
        Me.Crview.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Crview.DisplayGroupTree = False
        Me.Crview.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Crview.Location = New System.Drawing.Point(0, 0)
        Me.Crview.Name = "Crview"
        Me.Crview.SelectionFormula = ""
        Me.Crview.Size = New System.Drawing.Size(557, 373)
        Me.Crview.TabIndex = 0
        Me.Crview.ViewTimeSelectionFormula = ""
        '
        'frmRpt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(557, 373)
        Me.Controls.Add(Me.Crview)
        Me.Name = "frmRpt"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ResumeLayout(False)

    End Sub

End Class
