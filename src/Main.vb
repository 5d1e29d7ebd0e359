''' <summary>
''' Main form whose About button opens AboutBigTeam and disables itself, whose Close button ends the
''' application, and whose Download button fetches a marker file to decide whether to download the
''' ROM and gapps packages. The check works by exception: if the marker downloads, there is no
''' update; if it fails, the Catch branch downloads the packages, then the application exits.
''' </summary>
Public Class Main

    Private Sub AboutButton_Click(sender As Object, e As EventArgs) Handles AboutButton.Click
        ' Disabling Main keeps it from taking input while AboutBigTeam is shown.
        AboutBigTeam.Visible = True
        Enabled = False
    End Sub

    Private Sub CloseButton_Click(sender As Object, e As EventArgs) Handles CloseButton.Click
        Application.Exit()
    End Sub

    Private Sub DownloadButton_Click(sender As Object, e As EventArgs) Handles DownloadButton.Click
        If My.Computer.Network.IsAvailable Then
            Try
                Enabled = False
                ' Any failure here, including a missing marker on the server, jumps to the Catch
                ' branch.
                My.Computer.Network.DownloadFile("http://rom-downloads.example/no-update.txt", "C:\BigInstaller\temp\no-update.txt")
                MsgBox("No Update available!", MsgBoxStyle.Critical)
                My.Computer.FileSystem.DeleteFile("C:\BigInstaller\temp\no-update.txt")
                Application.Exit()
            Catch ex As Exception
                Enabled = False
                ' No credentials, no progress UI, a 100000 ms connection timeout, and overwrite of
                ' any existing zip.
                My.Computer.Network.DownloadFile("http://rom-downloads.example/ObtaVo.zip", "C:\BigInstaller\Android\ObtaVo.zip", "", "", False, 100000, True)
                My.Computer.Network.DownloadFile("http://rom-downloads.example/gapps.zip", "C:\BigInstaller\Android\gapps.zip", "", "", False, 100000, True)
                MsgBox("Download completed!")
                ' The marker download failed, so the file may be absent; checking first avoids an
                ' exception from DeleteFile.
                If My.Computer.FileSystem.FileExists("C:\BigInstaller\temp\no-update.txt") Then
                    My.Computer.FileSystem.DeleteFile("C:\BigInstaller\temp\no-update.txt")
                End If
                Application.Exit()
            End Try
        Else
            MsgBox("Unable to download the ROM!", MsgBoxStyle.Critical)
        End If
    End Sub

End Class
