''' <summary>
''' I2C spy: I2C() adds a row for each transfer whose direction is ticked while the window is shown
''' and not paused. Closing hides it, so the log and the ticks stay.
''' </summary>
Public Class frm_Spy

    Private Sub ckbx_Pause_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckbx_Pause.CheckedChanged
        Spy_Pause = ckbx_Pause.Checked
    End Sub

    Private Sub frm_Spy_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            Me.Hide()
        End If
    End Sub
End Class
