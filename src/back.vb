''' <summary>
''' The background screen of the main window, under the forms opened from its menus. It takes no
''' input and is never maximized: on Mono, a docked MDI child that is activated while the others
''' are maximized (as frmRpt opens) takes the place of the closed form and leaves the main menu
''' deaf to the mouse.
''' </summary>
Public Class back

    Private Sub back_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        If WindowState = FormWindowState.Maximized Then WindowState = FormWindowState.Normal
    End Sub
End Class
