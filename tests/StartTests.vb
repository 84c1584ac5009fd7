''' <summary>
''' Checks the welcome window vyber_radia on a first start and across restarts. A first Show creates
''' nastaveni.dat, logs the program start and sets Form1.prvni to True. The settings test answers
''' the nastaveni form through Dialog, whose action changes three values and saves. The in-memory
''' values change at once, and a second vyber_radia built directly, outside My.Forms, reads the
''' saved file, while untouched settings keep their values. That extra window's BackgroundWorker2 is
''' awaited by hand before Dispose, since Spustit waits only on the My.Forms windows. The about test
''' checks the version label.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub FirstStartCreatesTheFilesAndLogsTheStart()
        Spustit(Sub()
                    Forms.vyber_radia.Show()
                    Assert.True(File.Exists(Path.Combine(Slozka, "nastaveni.dat")))
                    Assert.Contains("- [Program] - spuštění programu Kiss rádio player 1.0.0.", Log())
                    Assert.Equal(True, Forms.Form1.prvni)
                End Sub)
    End Sub

    <Fact>
    Public Sub SettingSavedInTheSettingsWindowIsReadAtTheNextStart()
        Spustit(Sub()
                    Dialog("nastaveni", Sub(o)
                                            Forms.nastaveni.CheckBox4.Checked = False
                                            Forms.nastaveni.NumericUpDown2.Value = 50
                                            Forms.nastaveni.ComboBox2.SelectedIndex = 0
                                            Forms.nastaveni.Button1.PerformClick()
                                        End Sub)
                    Forms.vyber_radia.Show()
                    Assert.Equal(3, Forms.vyber_radia.prefer_kval)
                    Forms.vyber_radia.Button12.PerformClick()
                    Assert.Equal(50, Forms.vyber_radia.playlist_limit)
                    Dim dalsi As New Global.Kiss_radio.vyber_radia
                    dalsi.Show()
                    Assert.Equal("false", dalsi.kontrola_ver)
                    Assert.Equal(50, dalsi.playlist_limit)
                    Assert.Equal(1, dalsi.prefer_kval)
                    Assert.Equal("true", dalsi.skryt_minim)
                    Cekat(Function() Not dalsi.BackgroundWorker2.IsBusy)
                    dalsi.Dispose()
                End Sub)
    End Sub

    <Fact>
    Public Sub AboutShowsTheVersion()
        Spustit(Sub()
                    Forms.about.Show()
                    Assert.Equal("Verze: 1.0.0", Forms.about.Label2.Text)
                End Sub)
    End Sub

End Class
