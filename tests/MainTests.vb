' The program's jobs, run through the default form instances as the program joins them.
Public Class MainTests

    ''' <summary>
    ''' Tests drive the program through its My default form instances, and each test body runs
    ''' through OnOwnThread on a separate STA thread. Windows Forms timers close forms or answer
    ''' message boxes, so that blocking calls such as Application.Run or a Download click can
    ''' return. The download tests share one local DownloadSite that serves SiteFolder. The program
    ''' reaches it by setting WebRequest.DefaultWebProxy. Whether no-update.txt is present in that
    ''' folder decides which case the program meets. The tests read and write fixed paths under
    ''' C:\BigInstaller.
    ''' </summary>
    Private Shared ReadOnly SiteFolder As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "BigInstallerSite")).FullName
    ''' <summary>
    ''' The site starts listening on loopback port 18089 when this shared field is first
    ''' initialised; the port must match the proxy address set in ClickDownload.
    ''' </summary>
    Private Shared ReadOnly Site As New DownloadSite(18089, SiteFolder)
    ''' <summary>
    ''' Both download tests assert that this file is gone after the click, whichever answer the site
    ''' gave.
    ''' </summary>
    Private Const NoUpdate As String = "C:\BigInstaller\temp\no-update.txt"

    <Fact>
    Public Sub StartOpensMainFormWithItsIconAndControls()
        Dim shown As Boolean, controls As String = ""
        OnOwnThread(Sub()
                        ' Application.Run blocks until its form closes, so this tick inspects the
                        ' main form from inside the loop and then closes it to let Run return.
                        Dim look As New Timer With {.Interval = 500}
                        AddHandler look.Tick, Sub()
                                                  look.Stop()
                                                  Dim seen As Form = Application.OpenForms(0)
                                                  ' OpenForms(0) is expected to be the startup form,
                                                  ' which must be the Main default instance, visible
                                                  ' and carrying an icon.
                                                  shown = seen Is MyProject.Forms.Main AndAlso seen.Visible AndAlso seen.Icon IsNot Nothing
                                                  controls = String.Join(",", seen.Controls.Cast(Of Control).Select(Function(c) c.Text))
                                                  seen.Close()
                                              End Sub
                        look.Start()
                        MyProject.Application.Run(New String() {})
                    End Sub)
        Assert.True(shown)
        Assert.Contains("Close", controls)
        Assert.Contains("About", controls)
        Assert.Contains("Download ObtaVo", controls)
    End Sub

    <Fact>
    Public Sub CloseClosesTheProgramsForms()
        OnOwnThread(Sub()
                        MyProject.Forms.Main.Show()
                        MyProject.Forms.Main.CloseButton.PerformClick()
                    End Sub)
        ' This is checked after the UI thread has ended, so the click must have closed every form
        ' before PerformClick returned.
        Assert.Empty(Application.OpenForms)
    End Sub

    <Fact>
    Public Sub AboutOpensWhileMainWaitsAndClosingItEnablesMain()
        OnOwnThread(Sub()
                        Dim main = MyProject.Forms.Main
                        main.Show()
                        ' Both paths must re-enable Main, because the FormClosed handler runs
                        ' whether OK or Close ends the dialog.
                        For Each closing In {"button", "close box"}
                            main.AboutButton.PerformClick()
                            Assert.True(MyProject.Forms.AboutBigTeam.Visible)
                            Assert.False(main.Enabled)
                            If closing = "button" Then MyProject.Forms.AboutBigTeam.OKButton.PerformClick() Else MyProject.Forms.AboutBigTeam.Close()
                            Assert.True(main.Enabled)
                        Next
                        main.Close()
                    End Sub)
    End Sub

    <Fact>
    Public Sub DownloadFetchesBothZipsWhenTheSiteHasAnUpdate()
        ' Without the marker the site answers 404 for no-update.txt. Stale zips from an earlier
        ' run prove that the download overwrites them.
        File.Delete(Path.Combine(SiteFolder, "no-update.txt"))
        File.WriteAllBytes(Path.Combine(SiteFolder, "ObtaVo.zip"), {1, 2, 3})
        File.WriteAllBytes(Path.Combine(SiteFolder, "gapps.zip"), {4, 5})
        File.WriteAllText("C:\BigInstaller\Android\ObtaVo.zip", "from an earlier run")
        File.WriteAllText("C:\BigInstaller\Android\gapps.zip", "from an earlier run")
        ' Exactly one message box is expected, in the update case and in the no-update case alike.
        Assert.Equal(1, ClickDownload())
        Assert.Equal({CByte(1), CByte(2), CByte(3)}, File.ReadAllBytes("C:\BigInstaller\Android\ObtaVo.zip"))
        Assert.Equal({CByte(4), CByte(5)}, File.ReadAllBytes("C:\BigInstaller\Android\gapps.zip"))
        Assert.False(File.Exists(NoUpdate))
    End Sub

    <Fact>
    Public Sub DownloadFetchesNothingWhenTheSiteHasNoUpdate()
        ' With the marker present the site serves it, and the program must then write neither zip.
        File.WriteAllText(Path.Combine(SiteFolder, "no-update.txt"), "none")
        File.Delete("C:\BigInstaller\Android\ObtaVo.zip")
        File.Delete("C:\BigInstaller\Android\gapps.zip")
        Assert.Equal(1, ClickDownload())
        Assert.False(File.Exists("C:\BigInstaller\Android\ObtaVo.zip"))
        Assert.False(File.Exists("C:\BigInstaller\Android\gapps.zip"))
        Assert.False(File.Exists(NoUpdate))
    End Sub

    ' Clicks Download on the main form, with the site as its proxy, and answers its message boxes; returns how many.
    Private Shared Function ClickDownload() As Integer
        ' DownloadSite takes requests in proxy form and serves only by file name, so any host the
        ' program asks for maps to SiteFolder.
        WebRequest.DefaultWebProxy = New WebProxy("http://127.0.0.1:18089/")
        Dim answered As Integer
        OnOwnThread(Sub()
                        Dim main = MyProject.Forms.Main
                        main.Show()
                        ' A modal message box runs its own message loop, which still delivers
                        ' these ticks. Each tick closes any form other than main and counts it,
                        ' letting PerformClick return.
                        Dim answer As New Timer With {.Interval = 200}
                        AddHandler answer.Tick, Sub()
                                                    ' ToArray takes a snapshot first, because closing a
                                                    ' form changes OpenForms during the loop.
                                                    For Each box In Application.OpenForms.Cast(Of Form).Where(Function(f) f IsNot main).ToArray()
                                                        answered += 1
                                                        box.Close()
                                                    Next
                                                End Sub
                        answer.Start()
                        main.DownloadButton.PerformClick()
                        answer.Dispose()
                    End Sub)
        Return answered
    End Function

    ' Runs a job on a UI thread of its own, so that the Application.Exit of one job ends no message loop of another.
    Private Shared Sub OnOwnThread(job As Action)
        ' An assertion or error on the UI thread would not fail the test by itself, so it is
        ' captured here and thrown again on the test thread after Join.
        Dim failure As Exception = Nothing
        Dim ui As New Threading.Thread(Sub()
                                           Try
                                               job()
                                           Catch ex As Exception
                                               failure = ex
                                           End Try
                                       End Sub)
        ' Windows Forms needs a single-threaded apartment for its forms and message loops.
        ui.SetApartmentState(Threading.ApartmentState.STA)
        ui.Start()
        ui.Join()
        If failure IsNot Nothing Then Throw failure
    End Sub

End Class
