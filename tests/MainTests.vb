' The program's jobs, run through the default form instances as the program joins them.
Public Class MainTests

    <Fact>
    Public Sub StartOpensMainFormWithItsIconAndControls()
        Dim shown As Boolean, controls As String = ""
        OnOwnThread(Sub()
                        Dim look As New Timer With {.Interval = 500}
                        AddHandler look.Tick, Sub()
                                                  look.Stop()
                                                  Dim seen As Form = Application.OpenForms(0)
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
        Assert.Empty(Application.OpenForms)
    End Sub

    <Fact>
    Public Sub AboutOpensWhileMainWaitsAndClosingItEnablesMain()
        OnOwnThread(Sub()
                        Dim main = MyProject.Forms.Main
                        main.Show()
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

    ' Runs a job on a UI thread of its own, so that the Application.Exit of one job ends no message loop of another.
    Private Shared Sub OnOwnThread(job As Action)
        Dim failure As Exception = Nothing
        Dim ui As New Threading.Thread(Sub()
                                           Try
                                               job()
                                           Catch ex As Exception
                                               failure = ex
                                           End Try
                                       End Sub)
        ui.SetApartmentState(Threading.ApartmentState.STA)
        ui.Start()
        ui.Join()
        If failure IsNot Nothing Then Throw failure
    End Sub

End Class
