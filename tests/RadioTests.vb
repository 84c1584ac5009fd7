Imports System.Drawing

' The player window with the stand-in web server.
Public Class RadioTests

    <Fact>
    Public Sub StartingTheStationFillsThePlayerWindow()
        Spustit(Sub()
                    Stanice("10:00 - 14:00", "06:00;Ranní show;Jan", "10:00;Dopoledne;Petra", "14:00;Odpoledne;Karel")
                    ' Markup and HTML entities in the now-playing data are expected to be stripped
                    ' and decoded, so "<strong>Tina &amp; Bryan</strong>" shows as "Tina & Bryan".
                    Hraje("<strong>Tina &amp; Bryan</strong>", "<i>&quot;Love&quot;</i> - novinka")
                    Stranka("zendavik.cz/kissradio/player.dat", "kiss=2;1")
                    Dim f = SpustitRadio()
                    Assert.Equal("Tina & Bryan", f.Label3.Text)
                    Assert.Equal("""Love"" - novinka", f.Label4.Text)
                    Assert.Equal("Čas: 10:00 - 14:00" & vbCrLf & "Moderátor: Petra" & vbCrLf & "Pořad: Dopoledne" & vbCrLf & vbCrLf & "Následuje: Odpoledne", f.Label6.Text)
                    ' Index 0 of porady is left empty so that the ids from the program page
                    ' (program_1, program_2, ...) index it directly; each entry gets its id
                    ' appended as a fourth field.
                    Assert.Equal({Nothing, "06:00;Ranní show;Jan;1", "10:00;Dopoledne;Petra;2", "14:00;Odpoledne;Karel;3"}, f.porady)
                    ' porady_popis_id is looked up by the id as a string and holds that article's
                    ' eventDetail text.
                    Assert.Equal("O pořadu Dopoledne", f.porady_popis_id("2"))
                    ' Playlist rows become "time;artist;title" with entities decoded, so &amp; and
                    ' &quot; come back as & and ".
                    Assert.Equal({"10:21;Roxette;Joyride", "10:17;Simply Red;Stars", "10:13;Tina Turner & Bryan Adams;It""s Only Love"}, f.playlist_hralo)
                    ' player.dat offers two qualities and video; the preferred 256 kbps falls to 128 kbps
                    Assert.Equal({"Audio", "Video"}, f.ComboBox2.Items.Cast(Of String))
                    Assert.Equal("Vysoká kvalita (128 kbps)", f.ComboBox1.SelectedItem)
                    Assert.Contains("- [Program] - zapnutí rádia Kiss Rádio.", Log())
                    ' the song search
                    Dim hledano As String = Nothing
                    ' The action runs when the vyhledat form appears and reads the query it built;
                    ' the timer in Program closes the form afterwards.
                    Dialog("vyhledat", Sub(o) hledano = Forms.vyhledat.hledat)
                    f.Button1.PerformClick()
                    ' Here & is escaped as %26 and the title is cut at " - ", which leaves a
                    ' trailing space: "Love" - novinka gives "Love" followed by a space.
                    Assert.Equal("Tina %26 Bryan - ""Love"" ", hledano)
                End Sub)
        ' the preferred video mode that the station does not offer falls back to audio
        Spustit(Sub()
                    ' Spustit deletes nastaveni.dat before each run, so the setting has to be
                    ' written inside the test body, before the start.
                    File.WriteAllText(Path.Combine(Slozka, "nastaveni.dat"), "prefer_rez=2")
                    Stanice("10:00 - 14:00", "06:00;Ranní show;Jan")
                    Stranka("zendavik.cz/kissradio/player.dat", "kiss=3;0")
                    Dim f = SpustitRadio()
                    Assert.Equal({"Audio"}, f.ComboBox2.Items.Cast(Of String))
                    Assert.Equal(0, f.ComboBox2.SelectedIndex)
                    ' After the fallback to audio the quality box stays enabled, unlike the video
                    ' mode in PlayerControlsAreLogged.
                    Assert.True(f.ComboBox1.Enabled)
                End Sub)
    End Sub

    <Fact>
    Public Sub FillerTextMeansNothingPlaysAndRefusesTheSearch()
        Spustit(Sub()
                    Stanice("10:00 - 14:00", "06:00;Ranní show;Jan")
                    ' This artist and title pair is the station's filler text, which the player
                    ' reads as nothing playing.
                    Hraje("KISS", "To nejlepší od 90. let")
                    Dim f = SpustitRadio()
                    Assert.Equal("Právě nic nehraje/nejsou data.", f.Label1.Text)
                    f.Button1.PerformClick()
                    ' Zpravy holds message box texts read by the timer in Program, so the refusal
                    ' is checked by its exact text.
                    Assert.Equal({"Skladba nelze vyhledat! Nic aktuálně nehraje." & vbCrLf & "Zkuste se podívat do seznamu posledních hraných skladeb."}, Zpravy)
                End Sub)
    End Sub

    <Fact>
    Public Sub NewSongIsLoggedAndPutAtTheTopOfTheTrimmedPlaylist()
        Spustit(Sub()
                    ' With a limit of 2, the new song enters at the top and Joyride is the only
                    ' one of the three page entries kept.
                    File.WriteAllText(Path.Combine(Slozka, "nastaveni.dat"), "playlist_limit=2")
                    Stanice("10:00 - 14:00", "06:00;Ranní show;Jan")
                    Dim f = SpustitRadio()
                    ' A 100 ms song refresh picks up the Fairground change well within Cekat's
                    ' 20-second wait.
                    f.hraje_refresh.Interval = 100
                    Hraje("Simply Red", "Fairground")
                    Cekat(Function() Log().Contains("- [Kiss Rádio] - začátek hraní Simply Red - Fairground."))
                    Assert.Equal("Simply Red", f.Label3.Text)
                    Assert.EndsWith(";Simply Red;Fairground", f.playlist_hralo(0))
                    ' The new entry's time is not fixed, so it is compared with itself; what is
                    ' checked is the length of 2 and the order.
                    Assert.Equal({f.playlist_hralo(0), "10:21;Roxette;Joyride"}, f.playlist_hralo)
                End Sub)
    End Sub

    <Fact>
    Public Sub ShowEndMovesToTheNextShowAndAnnouncesIt()
        Spustit(Sub()
                    ' Waiting until second < 50 keeps the minute from rolling over between
                    ' building the show's end from Date.Now and the player reading it.
                    Cekat(Function() Date.Now.Second < 50, 15)
                    ' The current show ends at the present minute, so the player is expected to
                    ' move on to id 2, Pozdní, on its own.
                    Stanice("09:00 - " & Date.Now.ToString("HH:mm"), "00:00;Noc;Jan", "23:58;Pozdní;Eva", "23:59;Poslední;Karel")
                    Forms.program.Show()
                    Dim f = SpustitRadio()
                    Cekat(Function() f.akt_porad_poradi = 2)
                    ' The program window, already open, follows the change: row 1 (id 2) turns
                    ' yellow and row 0 goes back to white.
                    Assert.Equal(Color.White, Forms.program.ListView1.Items(0).BackColor)
                    Assert.Equal(Color.Yellow, Forms.program.ListView1.Items(1).BackColor)
                    f.hraje_refresh.Interval = 100
                    Cekat(Function() Log().Contains("- [Kiss Rádio] - moderátor/ka: Eva, pořad: Pozdní (23:58 - 23:59)."))
                End Sub)
        ' near the end of the day's list a full refresh is started instead
        Spustit(Sub()
                    Cekat(Function() Date.Now.Second < 50, 15)
                    Stanice("09:00 - " & Date.Now.ToString("HH:mm"), "00:00;Noc;Jan", "23:59;Poslední;Karel")
                    Dim f = SpustitRadio()
                    ' The cekani_refresh wait for a full refresh is armed instead of porad_zmena,
                    ' and the index stays at 1.
                    Cekat(Function() f.cekani_refresh.Enabled)
                    Assert.False(f.porad_zmena.Enabled)
                    Assert.Equal(1, f.akt_porad_poradi)
                End Sub)
        ' a refresh that brings fewer shows than before, then the end of the show
        Spustit(Sub()
                    Cekat(Function() Date.Now.Second < 50, 15)
                    ' The show ends 30 minutes from now, so at start the second entry (id 2) is
                    ' current.
                    Stanice("09:00 - " & Date.Now.AddMinutes(30).ToString("HH:mm"), "00:00;Noc;Jan", "00:00;Ráno;Eva")
                    Dim f = SpustitRadio()
                    Assert.Equal(2, f.akt_porad_poradi)
                    ' The refreshed program page has no shows; after the manual refresh the index
                    ' drops to 0 and the delayed full refresh is armed.
                    Stanice("09:00 - " & Date.Now.ToString("HH:mm"))
                    f.Button5.PerformClick()
                    Cekat(Function() f.cekani_refresh.Enabled)
                    Assert.Equal(0, f.akt_porad_poradi)
                End Sub)
        ' the delayed full refresh comes while a song refresh runs
        Spustit(Sub()
                    Dim f = Behem_obnovy()
                    ' OnTick is not public, so reflection fires cekani_refresh's Tick directly
                    ' while BackgroundWorker1 is busy; the full refresh must still finish and
                    ' bring three entries (empty slot plus two shows).
                    GetType(Timer).GetMethod("OnTick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.cekani_refresh, {EventArgs.Empty})
                    Cekat(Function() f.porady.Length = 3)
                End Sub)
    End Sub

    <Fact>
    Public Sub ListeningTimeIsTakenUpByTheNextStart()
        Spustit(Sub()
                    Stanice("10:00 - 14:00", "06:00;Ranní show;Jan")
                    Dim f = SpustitRadio()
                    ' Waiting until two seconds have been counted gives a non-zero value to store.
                    Cekat(Function() f.sekundy_radio >= 2)
                    f.Button3.PerformClick()
                    ' Button3 is expected to have stored the seconds as spusteno_kiss in
                    ' nastaveni.dat; the program's own parser reads them here, with "0" as the
                    ' default.
                    Dim ulozeno As Integer = Forms.vyber_radia.Nastaveni_nacist("spusteno_kiss", "0", File.ReadAllText(Path.Combine(Slozka, "nastaveni.dat")))
                    Assert.True(ulozeno >= 2)
                    ' A new start must continue from the stored count, not from zero.
                    Assert.True(SpustitRadio().sekundy_radio >= ulozeno)
                End Sub)
    End Sub

    <Fact>
    Public Sub PlayerControlsAreLogged()
        Spustit(Sub()
                    Stanice("10:00 - 14:00", "06:00;Ranní show;Jan")
                    Stranka("zendavik.cz/kissradio/player.dat", "kiss=3;1")
                    Dim f = SpustitRadio()
                    f.Button5.PerformClick()
                    Cekat(Function() f.Button5.Enabled)
                    ' Index 0 of ComboBox1 is the 64 kbps quality, as the second expected log line
                    ' shows.
                    f.ComboBox1.SelectedIndex = 0
                    f.ToolStripMenuItem5.PerformClick()
                    f.ComboBox2.SelectedIndex = 1
                    ' Video mode disables both the quality box and ToolStripMenuItem5; Or
                    ' evaluates both sides, so either one left enabled fails.
                    Assert.False(f.ComboBox1.Enabled Or f.ToolStripMenuItem5.Enabled)
                    f.Button4.PerformClick()
                    ' Skip(2) drops the program start and radio start lines. Each remaining line
                    ' is cut after "[Program] - " (12 characters), so only the action texts are
                    ' compared, in click order.
                    Assert.Equal({"manuální aktualizace u rádia Kiss Rádio.", "přepnutí kvality audia na 'Nízká kvalita (64 kbps)' u rádia Kiss Rádio.",
                                 "ztlumení/zapnutí zvuku u rádia Kiss Rádio.", "přepnutí do režimu video přehrávače u rádia Kiss Rádio.", "aktualizace přehrávače u rádia Kiss Rádio."},
                                 Log().Split({vbCrLf}, StringSplitOptions.RemoveEmptyEntries).Skip(2).Select(Function(r) r.Substring(r.IndexOf("[Program] - ") + 12)))
                End Sub)
        ' a manual refresh while a song refresh runs
        Spustit(Sub()
                    ' A manual refresh clicked while the song refresh is busy must not be lost:
                    ' the second show still arrives and the click is logged.
                    Dim f = Behem_obnovy()
                    f.Button5.PerformClick()
                    Cekat(Function() f.porady.Length = 3)
                    Assert.Contains("- [Program] - manuální aktualizace u rádia Kiss Rádio.", Log())
                End Sub)
    End Sub

    <Fact>
    Public Sub TrayHidesTheWindowAndEndsWithAQuestion()
        Spustit(Sub()
                    Stanice("10:00 - 14:00", "06:00;Ranní show;Jan")
                    Dim f = SpustitRadio()
                    Dim uvod = Forms.vyber_radia
                    ' The tray icon shows while the player runs; its menu item toggles the
                    ' window's visibility and its own text.
                    Assert.True(f.NotifyIcon1.Visible)
                    f.ZobrazitProgramToolStripMenuItem.PerformClick()
                    Assert.False(f.Visible)
                    f.ZobrazitProgramToolStripMenuItem.PerformClick()
                    Assert.True(f.Visible)
                    Assert.Equal("Skrýt program", f.ZobrazitProgramToolStripMenuItem.Text)
                    f.UkončitProgramToolStripMenuItem.PerformClick()
                    Assert.Equal({"Opravdu chcete ukončit Kiss rádio player?"}, Zpravy)
                    ' The Yes answer to the quit question must dispose both the player and the
                    ' welcome window.
                    Assert.True(f.IsDisposed And uvod.IsDisposed)
                    Assert.Contains("- [Program] - vypnutí programu Kiss rádio player 1.0.0.", Log())
                End Sub)
    End Sub

    ' starts the station and returns while a song refresh runs; a full refresh then brings a second show
    Private Shared Function Behem_obnovy() As Global.Kiss_radio.Form1
        Stanice("10:00 - 14:00", "06:00;Ranní show;Jan")
        Dim f = SpustitRadio()
        ' The second show is published only after the start, so only a later full refresh can
        ' bring it; callers then wait for porady.Length = 3.
        Stanice("10:00 - 14:00", "06:00;Ranní show;Jan", "10:00;Dopoledne;Petra")
        f.hraje_refresh.Interval = 100
        ' The 100 ms interval set above makes BackgroundWorker1, the song refresh, start soon.
        Cekat(Function() f.BackgroundWorker1.IsBusy)
        Return f
    End Function

    <Fact>
    Public Sub VersionCheckOffersTheUpdateOnlyWhenTheServerHasANewerVersion()
        ' the server's file may end with a line break
        For Each verze In {"1.0.1" & vbCrLf, "1.0.0", "1.0.0" & vbCrLf, "off"}
            Spustit(Sub()
                        ' "off" turns the check off while the server still offers 1.0.1, so no
                        ' dialog may appear.
                        If verze = "off" Then File.WriteAllText(Path.Combine(Slozka, "nastaveni.dat"), "kontrola_ver=false")
                        ' "1.0.0" both with and without a trailing CRLF must count as equal to the
                        ' running version.
                        Stranka("zendavik.cz/kissradio/verze.dat", If(verze = "off", "1.0.1", verze))
                        Stranka("zendavik.cz/kissradio/data_update.dat", "url=http://zendavik.cz/kissradio/down" & vbCrLf & "down=a.dat" & vbCrLf & "nazvy=a.dat" & vbCrLf & "velikost=1")
                        Dim novinky As String = Nothing
                        Dialog("new_ver", Sub(o) novinky = Forms.new_ver.Label2.Text)
                        Forms.vyber_radia.Show()
                        ' The welcome window hides Label4 when the check is done, which is what
                        ' the test waits for.
                        Cekat(Function() Not Forms.vyber_radia.Label4.Visible)
                        If verze.StartsWith("1.0.1") Then
                            Assert.Equal("Novinky ve verzi 1.0.1:", novinky)
                            Assert.Equal("http://zendavik.cz/kissradio/down", Forms.updater.urldown)
                            ' Version 1.0.1 is passed to updater as the number 101, together with
                            ' the download URL from data_update.dat.
                            Assert.Equal(101, Forms.updater.verze_down)
                        Else
                            ' Null means the new_ver form never appeared, since its Dialog action
                            ' never ran.
                            Assert.Null(novinky)
                        End If
                    End Sub)
        Next
    End Sub

End Class
