''' <summary>
''' Checks the main window as it starts. The background screen is its only MDI child and fills it,
''' and the menu bar holds File and Help. The About dialog opens inside the window, and OK disposes
''' it.
''' </summary>
Public Class MainWindowTests
    Inherits ScreenTest

    <Fact>
    Public Sub Start_OpensBackgroundScreenAndMenus()
        Dim screen As Form = Assert.Single(Main.MdiChildren)
        Assert.IsType(Of back)(screen)
        Assert.Equal(DockStyle.Fill, screen.Dock)
        Assert.Equal({"File", "&Help"}, Main.MainMenuStrip.Items.Cast(Of ToolStripItem).Select(Function(i) i.Text))
    End Sub

    <Fact>
    Public Sub About_OpensInsideMainWindowAndOkCloses()
        Dim about As dlgAbout = Open(Of dlgAbout)("AboutToolStripMenuItem")
        Assert.True(about.Visible)
        Click(about, "OK_Button")
        Assert.True(about.IsDisposed)
        Assert.DoesNotContain(about, Main.MdiChildren)
    End Sub
End Class
