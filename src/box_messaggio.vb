''' <summary>
''' Closes itself once Timer1 has stepped ProgressBar1 up to its maximum, or when the close button
''' is clicked; either way the closing handler stops the timer and shows and focuses MainForm.
''' </summary>
Public Class box_messaggio


    Private Sub bt_chiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_chiudi.Click

        Me.Close()

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        ' One step per tick, so the form closes after Maximum minus the starting Value ticks.
        If ProgressBar1.Value < ProgressBar1.Maximum Then
            ProgressBar1.Value = ProgressBar1.Value + 1
        Else
            Timer1.Stop()
            Timer1.Interval = 1
            Me.Close()

        End If


    End Sub

    Private Sub box_messaggio_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Timer1.Stop()
        Timer1.Interval = 1

        My.Forms.MainForm.Show()
        My.Forms.MainForm.Focus()

    End Sub
End Class
