''' <summary>
''' A dialog that closes on OK and, however it closes, sets Main.Enabled back to True.
''' </summary>
Public Class AboutBigTeam

    Private Sub OKButton_Click(sender As Object, e As EventArgs) Handles OKButton.Click
        Close()
    End Sub

    Private Sub AboutBigTeam_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Main.Enabled = True
    End Sub

End Class
