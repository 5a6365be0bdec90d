''' <summary>
''' Shows a start-up form whose one-shot timer builds the launcher windows once, then hides the form
''' and reveals its OK button. The tray menu closes the program or, only while this form is hidden,
''' opens the About box.
''' </summary>
Public Class MainForm

    Private Sub btn_OK_Click(sender As Object, e As EventArgs) Handles btn_OK.Click
        Me.Visible = False
    End Sub


    Private Sub StartRtn()

        ' StartFlg is set by main itself, so any later call does nothing.
        If StartFlg = False Then main()

    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Disabled first so the tick runs only once, even though main pumps messages while it
        ' works.
        Timer1.Enabled = False


        StartRtn()

        Me.Visible = False
        btn_OK.Visible = True

    End Sub

    Private Sub ExitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExitToolStripMenuItem.Click

        NotifyIcon1.Visible = False
        Me.Close()


    End Sub

    Private Sub ContextMenuStrip1_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening

        If Me.Visible = False Then
            VersionToolStripMenuItem.Enabled = True
        Else
            VersionToolStripMenuItem.Enabled = False
        End If
    End Sub

    Private Sub VersionToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VersionToolStripMenuItem.Click

        If SplashScreen1.Visible = False Then
            SplashScreen1.ShowDialog()
            ' A closed dialog is kept, and its Load would add the title to the notice again; the
            ' next Version gets a new About box.
            SplashScreen1.Dispose()
        End If

    End Sub
End Class
