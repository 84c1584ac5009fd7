' Runs a radio player window: it sets up the station's playback modes and quality levels, hosts a
' web player, and scrapes the station's web pages for the current song, the current show, the
' day's schedule and the recent playlist. BackgroundWorker1 downloads and parses on a worker
' thread into shared fields (interpret, skladba, moderator, porad, casporad, porady,
' playlist_hralo), and its completion handler copies them into labels, logs changes, shows tray
' balloons and restarts the timers. Setting typrefresh to "vse" before a run also reloads the
' show, schedule and playlist, and completion clears it again, so hraje_refresh ticks fetch only
' the song. porad_zmena moves to the next show from the cached schedule when the current show
' ends, and it falls back to a full refresh through cekani_refresh. doba counts listening time and
' saves it through vyber_radia's settings text.
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports System.Text.RegularExpressions
Imports System.Text
Imports System.IO
Imports System.Math
Imports System.Text.Encoding

Public Class Form1
    ''' <summary>
    ''' Both counters go up once per doba tick and are shown as seconds. sekundy_radio is the
    ''' station's total, saved under "spusteno_" plus radio. sekundy_aktualne covers only this
    ''' session.
    ''' </summary>
    Public sekundy_radio As Integer = 0, sekundy_aktualne As Integer = 0
    ''' <summary>
    ''' Ticks since the last save of sekundy_radio. doba_Tick resets it at 300.
    ''' </summary>
    Private pocet_do_ulozeni As Integer = 0
    ''' <summary>
    ''' skladba and interpret hold the latest scraped song. The _old copies keep the values from
    ''' before the current worker run, so completion can detect a song change. casporad has the form
    ''' "start - end".
    ''' </summary>
    Private skladba, interpret, skladba_old, interpret_old, moderator, porad, casporad, nasledujiciporad As String
    ''' <summary>
    ''' "vse" makes DoWork also fetch the show, the schedule and the playlist. Completion sets it to
    ''' "", and the initial value makes the first run at load a full one.
    ''' </summary>
    Private typrefresh As String = "vse"
    ''' <summary>
    ''' moderator, porad and casporad joined together, used as the baseline for detecting a show
    ''' change. An empty value means there is no baseline yet, so no change is logged.
    ''' </summary>
    Public moderator_porad_cas_old As String
    Public radio As String = ""
    Public nazev As String = ""
    ''' <summary>
    ''' 0 when a song is shown and -1 when completion recognises the placeholder "nothing playing"
    ''' values. Search and the tray balloon both check it.
    ''' </summary>
    Private nicnehraje As Double = 0
    ''' <summary>
    ''' 1 while Form1_Load runs and 0 afterwards. It keeps the selection handlers and the song
    ''' logging in completion from logging or navigating during setup.
    ''' </summary>
    Private spusteni As Integer = 1
    Public server As String = "zendavik.cz"
    ''' <summary>
    ''' Button3 sets this to False, so FormClosing does not log shutdown or close the other forms
    ''' when the user only goes back to station selection.
    ''' </summary>
    Private vyp = True
    ''' <summary>
    ''' Host name of the station site used in every scrape URL. Form1_Load fills in a default when
    ''' it is empty.
    ''' </summary>
    Public radio_url As String = ""
    ''' <summary>
    ''' Compared with True to decide whether the first-run help balloon is shown.
    ''' </summary>
    Public prvni
    Private posledni_akt As Integer
    ''' <summary>
    ''' Schedule entries "time;name;moderator;id". Index 0 stays empty, so the first show is at
    ''' index 1.
    ''' </summary>
    Public porady(0) As String
    ''' <summary>
    ''' Maps a program id to its description. It is declared as Object, so calls on it are late
    ''' bound. The first description seen for an id is kept across refreshes because existing keys
    ''' are skipped.
    ''' </summary>
    Public porady_popis_id As Object = New Dictionary(Of String, String)
    Public moderatori_id As Object = New Dictionary(Of String, String)
    ''' <summary>
    ''' Index in porady of the show that is on air now. 0 means no scheduled show has started yet.
    ''' </summary>
    Public akt_porad_poradi As Integer = 0
    ''' <summary>
    ''' Recent songs as "time;artist;title". Completion inserts new songs at index 0 and trims the
    ''' list to vyber_radia.playlist_limit.
    ''' </summary>
    Public playlist_hralo As New List(Of String)

    ' Funkce na odstranění tagů z obsahu
    Function StripTags(ByVal html As String) As String
        ' The non-greedy pattern removes each tag separately and keeps the text between tags.
        ' Entities stay encoded, hence the Replace calls. For example, "<b>A</b> &amp; B" becomes
        ' "A &amp; B".
        Return Regex.Replace(html, "<.*?>", "")
    End Function

    ' Vyhledá hranou skladbu
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click, HledatNaYoutubecomToolStripMenuItem.Click
        ' When completion has marked the station as silent there is no artist or title to search
        ' for.
        If nicnehraje = -1 Then
            MsgBox("Skladba nelze vyhledat! Nic aktuálně nehraje." + vbCrLf + "Zkuste se podívat do seznamu posledních hraných skladeb.", MsgBoxStyle.Exclamation)
        Else
            ' Passes the current song to vyhledat. If that window is already open it reloads
            ' instead, because ShowDialog throws on a form that is already visible.
            vyhledat.interpret = interpret
            vyhledat.skladba = skladba
            If vyhledat.Visible = False Then
                vyhledat.ShowDialog()
            Else
                vyhledat.nacist_skladbu()
            End If
        End If
    End Sub

    ' Dvojité kliknutí na NotifyIcon
    Private Sub NotifyIcon1_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles NotifyIcon1.MouseDoubleClick
        ' The labels hold song data only when nicnehraje is 0. Otherwise a fixed message is shown.
        If nicnehraje = 0 Then
            NotifyIcon1.ShowBalloonTip(5000, "Právě hraje - Kiss " + nazev, "Interpret: " + Label3.Text + vbCrLf + "Skladba: " + Label4.Text, ToolTipIcon.Info)
        Else
            NotifyIcon1.ShowBalloonTip(5000, "Právě hraje - Kiss " + nazev, "Právě nic nehraje/nejsou data!", ToolTipIcon.Info)
        End If
    End Sub

    ' Funkce před zavřením formu
    Private Sub Form1_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Stores the total listening time in the settings text, then writes the whole text to
        ' nastaveni.dat in the application folder. A failed write is ignored.
        vyber_radia.Nastaveni_edit("spusteno_" + radio, sekundy_radio)
        Try
            Dim SW As New StreamWriter(My.Application.Info.DirectoryPath + "\nastaveni.dat")
            SW.Write(vyber_radia.nastaveni_text)
            SW.Close()
        Catch ex As Exception
        End Try
        ' Only a real exit logs shutdown and closes the other forms. The return to station
        ' selection sets vyp to False first.
        If vyp = True Then
            vyber_radia.Log_zapis(" - [Program] - vypnutí programu Kiss rádio player " + My.Application.Info.Version.Major.ToString + "." + My.Application.Info.Version.Minor.ToString + "." + My.Application.Info.Version.Build.ToString + ".")
            log.Close()
            program.Close()
            playlist.Close()
            vyber_radia.Close()
        End If
    End Sub

    ' Funkce při přesouvání formu
    Private Sub Form1_Move(sender As Object, e As EventArgs) Handles Me.Move
        ' Zda se okno minimalizuje
        If Me.WindowState = FormWindowState.Minimized And vyber_radia.skryt_minim = "true" Then
            ' Spustí "skrytí"
            ZobrazitProgramToolStripMenuItem.Text = "Zobrazit program"
            ' Hiding removes the window from the taskbar while the tray icon stays. The menu text
            ' is flipped first, so the tray menu then offers to show the program again.
            Me.Hide()
        End If
    End Sub

    ' Při "skrytí"/"zobrazení"
    Private Sub ZobrazitProgramToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ZobrazitProgramToolStripMenuItem.Click
        ' The menu item's own text records whether the window is currently shown, and each branch
        ' flips it.
        If ZobrazitProgramToolStripMenuItem.Text = "Skrýt program" Then
            Me.Visible = False
            Me.WindowState = FormWindowState.Minimized
            ZobrazitProgramToolStripMenuItem.Text = "Zobrazit program"
        Else
            Me.Visible = True
            Me.WindowState = FormWindowState.Normal
            ZobrazitProgramToolStripMenuItem.Text = "Skrýt program"
        End If
    End Sub

    ' Ukončit program
    Private Sub UkončitProgramToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UkončitProgramToolStripMenuItem.Click
        If MsgBox("Opravdu chcete ukončit Kiss rádio player?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then Me.Close()
    End Sub

    ' Funkce na manuální aktualizaci
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click, ToolStripMenuItem1.Click
        ' The spinner shows and the button stays disabled until completion re-enables it, which
        ' prevents stacked manual refreshes.
        PictureBox1.Visible = True
        Button5.Enabled = False
        If BackgroundWorker1.IsBusy = True Then BackgroundWorker1.CancelAsync()
        ' DoWork does not stop on the cancel, and RunWorkerAsync throws while it runs, so the
        ' running refresh is let finish first.
        Do While BackgroundWorker1.IsBusy : Application.DoEvents() : Threading.Thread.Sleep(10) : Loop
        ' Marks the run as full, so the show, the schedule and the playlist are reloaded too.
        typrefresh = "vse"
        BackgroundWorker1.RunWorkerAsync()
        ' Both timers stop during the manual run. Completion starts them again, so no timed
        ' refresh overlaps this one.
        hraje_refresh.Stop()
        porad_zmena.Stop()
        If vyber_radia.Log_zapis(" - [Program] - manuální aktualizace u rádia Kiss " + nazev + ".") = False Then MsgBox("Chyba při zapisování záznamu!", MsgBoxStyle.Critical)
    End Sub

    ' Načtení Formu 1
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Appends major.minor.build to the tray tooltip. The same version string is used in the
        ' window title and in the shutdown log line.
        NotifyIcon1.Text = NotifyIcon1.Text + " " + My.Application.Info.Version.Major.ToString + "." + My.Application.Info.Version.Minor.ToString + "." + My.Application.Info.Version.Build.ToString
        moderator_porad_cas_old = ""
        Try
            ' Loads the existing log from the current directory into vyber_radia.log_aktual before
            ' the first Log_zapis call below. If the read fails, a message is shown and startup
            ' goes on.
            Dim SR As New StreamReader(My.Computer.FileSystem.CurrentDirectory + "/log.dat")
            vyber_radia.log_aktual = SR.ReadToEnd
            SR.Close()
        Catch ex As Exception
            MsgBox("Chyba při čtení záznamu!", MsgBoxStyle.Critical)
        End Try
        If vyber_radia.Log_zapis(" - [Program] - zapnutí rádia Kiss " + nazev + ".") = False Then MsgBox("Chyba při zapisování záznamu!", MsgBoxStyle.Critical)
        Me.Text = Me.Text + " " + My.Application.Info.Version.Major.ToString + "." + My.Application.Info.Version.Minor.ToString + "." + My.Application.Info.Version.Build.ToString + " | Kiss " + nazev
        Label5.Text = "Na Kiss " + nazev + ":"
        ' The first worker run needs a host, so an empty value gets a default here.
        If radio_url = "" Then radio_url = "kiss.cz"

        ' Spuštění prvního běhu
        BackgroundWorker1.RunWorkerAsync()

        ' Blocks Form1_Load until the first run finishes. Completion closes this dialog, and
        ' progress text from DoWork goes to its Label2. The combo boxes below are filled only
        ' afterwards, while spusteni is still 1.
        nacitani.ShowDialog()

        ' Načte rádia výběru
        ComboBox1.Items.Clear()

        ' The station setting has the form "quality count;video flag". The default "1;0" means one
        ' quality and no video.
        Dim nastav_rezimy As String = vyber_radia.Nastaveni_nacist(radio, "1;0", vyber_radia.prehravac_rezimy)
        ' The string parts are converted implicitly to Integer.
        Dim rez_kval As Integer = nastav_rezimy.Split(";")(0)
        Dim rez_zatrz As Integer = nastav_rezimy.Split(";")(1)

        ComboBox2.Items.Add("Audio")
        ' Video is offered only when the flag is 1, so ComboBox2 has one or two items.
        If rez_zatrz = 1 Then ComboBox2.Items.Add("Video")
        ' A preferred Video mode that the station does not offer falls back to Audio.
        ComboBox2.SelectedIndex = Min(vyber_radia.prefer_rez, ComboBox2.Items.Count) - 1

        ' A count of 2 or 3 adds that many qualities. Any other value leaves only the low quality.
        If rez_kval = 2 Then
            ComboBox1.Items.Add("Nízká kvalita (64 kbps)")
            ComboBox1.Items.Add("Vysoká kvalita (128 kbps)")
        ElseIf rez_kval = 3 Then
            ComboBox1.Items.Add("Nízká kvalita (64 kbps)")
            ComboBox1.Items.Add("Vysoká kvalita (128 kbps)")
            ComboBox1.Items.Add("Nejvyšší kvalita (256 kbps)")
        Else
            ComboBox1.Items.Add("Nízká kvalita (64 kbps)")
        End If
        ' The preferred quality is capped to what the station offers. For example, rez_kval 2 and
        ' prefer_kval 3 select index 1 (128 kbps). Setting SelectedIndex raises
        ' ComboBox1_SelectedIndexChanged while spusteni is still 1.
        If rez_kval < vyber_radia.prefer_kval Then
            ComboBox1.SelectedIndex = rez_kval - 1
        Else
            ComboBox1.SelectedIndex = vyber_radia.prefer_kval - 1
        End If

        ' From here on the selection handlers log and navigate on every change.
        spusteni = 0

    End Sub

    ' Otevře okno log
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click, ToolStripMenuItem2.Click
        log.Show()
    End Sub

    ' Otevře okno o programu
    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click, ToolStripMenuItem4.Click
        about.Show()
    End Sub

    ' Timer, který počítá čas zapnutí
    Private Sub doba_Tick(sender As Object, e As EventArgs) Handles doba.Tick
        ' Any exception, including a failed settings write, ends this tick silently and leaves the
        ' label as it was.
        Try
            ' Plus jedna sekunda
            sekundy_radio += 1

            ' Plus jedna sekunda aktuální spuštění
            sekundy_aktualne += 1

            ' Plus jedna sekunda počet sekund do uložení
            pocet_do_ulozeni += 1
            ' Saves every 300 ticks, so an abnormal exit loses at most that many ticks of total
            ' time.
            If pocet_do_ulozeni = 300 Then
                pocet_do_ulozeni = 0
                vyber_radia.Nastaveni_edit("spusteno_" + radio, sekundy_radio)
                Dim SW As New StreamWriter(My.Application.Info.DirectoryPath + "\nastaveni.dat")
                SW.Write(vyber_radia.nastaveni_text)
                SW.Close()
            End If

            ' Založení času v klasickém čase
            Dim cas As TimeSpan = TimeSpan.FromSeconds(sekundy_aktualne)
            ' TimeSpan splits the count into parts. For example, 90061 seconds gives 1 d, 1 h, 1
            ' m, 1 s.
            Dim sekunda As Integer = cas.Seconds
            Dim hodina As Integer = cas.Hours
            Dim minuta As Integer = cas.Minutes
            Dim den As Integer = cas.Days
            Dim cas_celk As TimeSpan = TimeSpan.FromSeconds(sekundy_radio)
            Dim sekunda_celk As Integer = cas_celk.Seconds
            Dim hodina_celk As Integer = cas_celk.Hours
            Dim minuta_celk As Integer = cas_celk.Minutes
            Dim den_celk As Integer = cas_celk.Days

            ' Nastavení label s časem zapnutí
            Label11.Text = "Rádio spuštěno: " + den.ToString() + " d, " + hodina.ToString() + " h, " + minuta.ToString() + " m, " + sekunda.ToString() + "s (celkem " + den_celk.ToString() + " d, " + hodina_celk.ToString() + " h, " + minuta_celk.ToString() + " m, " + sekunda_celk.ToString() + " s)"
        Catch ex As Exception
        End Try
    End Sub

    ' Kliknutí na tlačítko zpět na úvod rádia
    Private Sub Button3_Click_1(sender As Object, e As EventArgs) Handles Button3.Click
        ' Clears vyp before Me.Close, so FormClosing skips shutdown and does not close
        ' vyber_radia, which is shown again here.
        vyp = False
        vyber_radia.Show()
        log.Close()
        program.Close()
        playlist.Close()
        Me.Close()
    End Sub

    ' Funkce na změnu režimu
    Private Sub ComboBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox2.SelectedIndexChanged
        ' Index 0 is Audio and index 1 is Video.
        If ComboBox2.SelectedIndex = 0 Then
            If spusteni = 0 Then If vyber_radia.Log_zapis(" - [Program] - přepnutí do režimu audio přehrávače u rádia Kiss " + nazev + " - " & ComboBox1.SelectedItem & ".") = False Then MsgBox("Chyba při zapisování záznamu!", MsgBoxStyle.Critical)
            ' And binds tighter than Or, so this is (spusteni = 1 And prefer_rez = 2) Or spusteni
            ' = 0. After load every change navigates. During load it navigates only when the
            ' preferred mode is 2.
            If spusteni = 1 And vyber_radia.prefer_rez = 2 Or spusteni = 0 Then
                ' The audio player URL carries the zero-based quality index and the station. Audio
                ' enables the quality box and the mute item, which Video disables below.
                WebBrowser2.Navigate("http://" + server + "/kissradio/player.php?kvalita=" & ComboBox1.SelectedIndex & "&radio=" & radio) : ComboBox1.Enabled = True : ToolStripMenuItem5.Enabled = True
            End If
        Else
            If spusteni = 0 Then If vyber_radia.Log_zapis(" - [Program] - přepnutí do režimu video přehrávače u rádia Kiss " + nazev + ".") = False Then MsgBox("Chyba při zapisování záznamu!", MsgBoxStyle.Critical)
            If spusteni = 1 And vyber_radia.prefer_rez = 2 Or spusteni = 0 Then
                WebBrowser2.Navigate("http://" + server + "/kissradio/studio.php?radio=" & radio) : ComboBox1.Enabled = False : ToolStripMenuItem5.Enabled = False
            End If
        End If
    End Sub

    ' Funkce na změnu kvality
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' Same precedence as the mode handler. During load, this navigates only when the Audio
        ' mode is selected (preferred, or the fallback for a missing Video mode).
        If spusteni = 1 And ComboBox2.SelectedIndex = 0 Or spusteni = 0 Then
            ' kvalita is the zero-based ComboBox1 index, so 0 is the low quality.
            WebBrowser2.Navigate("http://" + server + "/kissradio/player.php?kvalita=" & ComboBox1.SelectedIndex & "&radio=" & radio)
        End If
        ' Logged only after load, so the quality chosen at startup produces no log entry.
        If spusteni = 0 Then If vyber_radia.Log_zapis(" - [Program] - přepnutí kvality audia na '" & ComboBox1.SelectedItem & "' u rádia Kiss " & nazev & ".") = False Then MsgBox("Chyba při zapisování záznamu!", MsgBoxStyle.Critical)
    End Sub

    ' Menu výběry
    Private Sub VýběrRádiíToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VýběrRádiíToolStripMenuItem.Click
        ' After confirmation it restores the window and reuses Button3's return-to-selection path.
        If MsgBox("Opravdu chcete ukončit přehrávání aktuálního rádia a přejít na výběr?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Me.Visible = True
            Me.WindowState = FormWindowState.Normal
            Button3.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Runs on a worker thread and returns nothing through e. It only writes the form's fields,
    ''' which RunWorkerCompleted reads. It does not check CancellationPending, so a cancel request
    ''' does not shorten a run.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork


        ' WebClient
        Dim WebKlient As New System.Net.WebClient
        ' The downloaded pages and JSON are decoded as UTF-8.
        WebKlient.Encoding = UTF8

        ' Refreshování aktualní skladby
        BackgroundWorker1.ReportProgress(0, "Získávání aktuálně hrané skladby...")
        Try
            ' Keeps the previous song before it is overwritten. Completion compares the two to log
            ' a start or an end of playing.
            skladba_old = skladba
            interpret_old = interpret
            ' Získává aktuální skladbu a interpreta
            Dim soubor = JObject.Parse(WebKlient.DownloadString("http://www." & radio_url & "/ajax/prave-hraje.html"))
            Dim status As String = soubor.SelectToken("status")

            Dim data As JObject = soubor.SelectToken("data")
            ' A status other than 200, or any download or parse failure, yields "Neznámý" with an
            ' empty title. Completion then takes its empty-title branch.
            If status = 200 Then
                ' Tags are stripped and only &quot; and &amp; are decoded, then the value is
                ' trimmed.
                interpret = StripTags(data.SelectToken("c_artist")).Replace("&quot;", """").Replace("&amp;", "&").Trim
                skladba = StripTags(data.SelectToken("c_title")).Replace("&quot;", """").Replace("&amp;", "&").Trim
            Else
                skladba = ""
                interpret = "Neznámý"
            End If
        Catch ex As Exception
            skladba = ""
            interpret = "Neznámý"
        End Try


        ' Refreshování i pořadu, programu a playlistu
        If typrefresh = "vse" Then
            ' Takes the show baseline before the fields are overwritten, so completion can compare
            ' old against new.
            moderator_porad_cas_old = moderator + porad + casporad

            ' TELO
            Dim data As String
            BackgroundWorker1.ReportProgress(0, "Získávání aktualního pořadu...")
            'Získávání aktuálního pořadu + moderátor
            Try
                ' If the download fails, data stays Nothing. Each Regex.Match below then throws,
                ' and its Catch assigns the default value.
                data = WebKlient.DownloadString("http://www." & radio_url)
            Catch ex As Exception
            End Try

            'Datum od do
            Try
                Dim cas As Match
                ' The first "cas" div should hold two spans, start and end, joined as "start -
                ' end". Fewer than two spans throws, and the value becomes "-".
                cas = Regex.Match(data, "<div class=""cas"">(.*?)<\/div>", RegexOptions.Singleline)
                If cas.Success Then
                    Dim casy As MatchCollection = Regex.Matches(cas.Value, "<span>(.*?)</span>", RegexOptions.Singleline)
                    casporad = casy(0).Groups(1).Value + " - " + casy(1).Groups(1).Value
                Else
                    casporad = "-"
                End If
            Catch ex As Exception
                casporad = "-"
            End Try

            'Moderátor
            Try
                Dim moder As Match
                ' The whole match, tags included, is stripped, so the value is the text inside the
                ' strong element.
                moder = Regex.Match(data, "<strong class=""colorRed"">(.*?)<\/strong>", RegexOptions.Singleline)
                If moder.Success Then
                    moderator = StripTags(moder.Value)
                Else
                    moderator = "Neznámo/Automat"
                End If
            Catch ex As Exception
                moderator = "Neznámo/Automat"
            End Try

            'Pořad
            Try
                Dim pora As Match
                ' Takes the span text after the large icon. StripTags on the whole match leaves
                ' only the text content.
                pora = Regex.Match(data, "<i class=""icon large""><\/i>.*?<span>(.*?)<\/span><br>", RegexOptions.Singleline)
                If pora.Success Then
                    porad = StripTags(pora.Value).Trim
                Else
                    porad = "-Žádný pořad-"
                End If
            Catch ex As Exception
                porad = "-Žádný pořad-"
            End Try

            'Následující pořad po
            '<i class="icon large fa fa-angle-double-right popup" data-content="Následuje pořad"></i>Chaos v hlavě</p>
            Try
                Dim nasled As Match
                ' Finds the "next show" marker and keeps the text up to the closing paragraph tag.
                nasled = Regex.Match(data, "<i class=""icon large fa fa-angle-double-right popup"" data-content=""Následuje pořad""></i>(.*?)<\/p>", RegexOptions.Singleline)
                If nasled.Success Then
                    nasledujiciporad = StripTags(nasled.Value).Trim
                Else
                    nasledujiciporad = "-Není známo-"
                End If
            Catch ex As Exception
                nasledujiciporad = "-Není známo-"
            End Try

            BackgroundWorker1.ReportProgress(0, "Získávání programu na aktuální den...")
            'Získání programu na aktualní den
            Try
                ' porady is reset to a single slot. Index 0 is never filled, so entries start at
                ' index 1, which the row offset and index checks in porad_zmena_Tick rely on.
                ' akt_porad_poradi is reset with it, so it never points past a shorter list.
                Array.Clear(porady, 0, porady.Length)
                Array.Resize(porady, 1)
                akt_porad_poradi = 0

                ' Any failure from here on skips the rest of the schedule and the whole playlist,
                ' and shows the error text.
                data = WebKlient.DownloadString("http://www." & radio_url & "/program")

                ' Each schedule article gives its numeric id in group 1 and its body in the full
                ' match.
                Dim zachycenipovidky As MatchCollection = Regex.Matches(data, "<article id=""program_(.*?)"" class=""event clear-fix"">(.*?)<\/article>", RegexOptions.Singleline)

                'Načtení programu
                For Each Match As Match In zachycenipovidky

                    ' Implicit conversion to Integer, so a non-numeric id throws and ends the
                    ' section in the Catch below.
                    Dim programid As Integer = Match.Groups(1).Value
                    Dim programdata As String = Match.Value 'celý text porady jeden

                    ' Získání času
                    Dim porad_cas = Regex.Match(programdata, "<span class=""eventTime"">(.*?)</span>", RegexOptions.Singleline)
                    Dim cas_vysilani As String
                    If porad_cas.Success Then
                        cas_vysilani = porad_cas.Groups(1).Value
                    Else
                        cas_vysilani = "-"
                    End If

                    ' Získání pořadu a autora
                    Dim porad_autor = Regex.Match(programdata, "<span class=""eventEvent pull-left""><span class=""text-uppercase"">(.*?)</span> (.*?)</span>", RegexOptions.Singleline)
                    Dim nazevporadu, jmenomoderator As String
                    If porad_autor.Success Then
                        ' Group 1 is the uppercase show name and group 2 is the moderator text
                        ' that follows it.
                        nazevporadu = StripTags(porad_autor.Groups(1).Value).Replace("&quot;", """")
                        jmenomoderator = StripTags(porad_autor.Groups(2).Value).Replace("&quot;", """")
                    Else
                        nazevporadu = "-"
                        jmenomoderator = "-"
                    End If

                    ' Získání popisu porady

                    Dim porad_obsah = Regex.Match(programdata, "<p class=""eventDetail"">.*?<span class=""image-lightbox pull-right"">.*</span>(.*?)</p>", RegexOptions.Singleline)
                    Dim popis_porad As String
                    If porad_obsah.Success Then
                        popis_porad = StripTags(porad_obsah.Groups(1).Value).Replace("&quot;", """")
                    Else
                        popis_porad = "Pro tento pořad není žádný popis!"
                    End If

                    ' A description already stored for an id is kept, so later refreshes do not
                    ' replace it.
                    If porady_popis_id.ContainsKey(programid) = False Then
                        porady_popis_id.Add(programid, popis_porad)
                    End If

                    ' Grows the array by one for each article, so the entries take indexes 1, 2, 3
                    ' and so on.
                    Array.Resize(porady, porady.Length + 1)

                    ' Fields are joined with ";" and split again by porad_zmena_Tick to rebuild
                    ' the current and the next show.
                    porady(porady.Length - 1) = cas_vysilani + ";" + nazevporadu + ";" + jmenomoderator + ";" & programid

                    Dim aktualniCas As Date = Date.Now
                    ' A string comparison of "HH:mm" values orders correctly only when both are
                    ' zero-padded: "09:30" >= "09:00". The result is the last entry whose start
                    ' has passed. If none has, the value stays 0.
                    If aktualniCas.ToString("HH:mm") >= cas_vysilani Then akt_porad_poradi = porady.Length - 1

                Next

                ' The playlist is rebuilt from the site, which drops the songs that completion
                ' added locally.
                playlist_hralo.Clear()

                BackgroundWorker1.ReportProgress(0, "Získávání playlistu rádia...")

                data = WebKlient.DownloadString("http://www." & radio_url & "/playlist")

                ' Načtení playlistu pomocí RegExp
                Dim zachycena As MatchCollection = Regex.Matches(data, "<div class=""event clear-fix playlist.*?"">(.*?)<\/div>", RegexOptions.Singleline)

                'Načtení playlistu
                Dim pocitani As Integer = 0
                For Each Match As Match In zachycena
                    pocitani += 1
                    Dim programdata As String = Match.Value 'celý text porady jeden
                    ' Získání času
                    Dim porad_cas = Regex.Match(programdata, "<span class=""eventTime pull-left"">(.*?)</span>", RegexOptions.Singleline)
                    Dim cas_vysilani As String
                    If porad_cas.Success Then
                        cas_vysilani = porad_cas.Groups(1).Value
                    Else
                        cas_vysilani = "-"
                    End If

                    ' The greedy (.*) makes group 1 run to the last inner </span>, and group 2 is
                    ' the text after it.
                    Dim porad_autor = Regex.Match(programdata, "<span class=""eventEvent pull-left"">.*?<span>(.*)</span>(.*?)</span>.*?</div>", RegexOptions.Singleline)
                    Dim interpret_vu, skladba_vu As String
                    If porad_autor.Success Then
                        interpret_vu = StripTags(porad_autor.Groups(1).Value).Replace("&quot;", """").Replace("&amp;", "&").Trim()
                        skladba_vu = StripTags(porad_autor.Groups(2).Value).Replace("&quot;", """").Replace("&amp;", "&").Trim()
                    Else
                        interpret_vu = "-"
                        skladba_vu = "-"
                    End If
                    ' Inserting at 0 and then reversing after the loop leaves the entries in page
                    ' order. Exit For stops after 10 entries.
                    playlist_hralo.Insert(0, cas_vysilani + ";" + interpret_vu + ";" + skladba_vu)
                    If pocitani >= 10 Then Exit For
                Next

                playlist_hralo.Reverse()
            Catch ex As Exception
                ' Shows the full exception. porady may then be only partly filled, and
                ' playlist_hralo may be empty.
                MsgBox("Nepodařilo se získat program vysílání rádia!" + Chr(13) + Chr(10) & ex.ToString(), MsgBoxStyle.Critical)
            End Try
        End If

    End Sub

    ' Konec
    Private Sub BackgroundWorker1_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        ' Runs on the UI thread after DoWork, so it may touch controls. Any exception goes to the
        ' Catch, which ends the program if this was the first run.
        Try
            ' Skladba a interpret
            Label3.Text = interpret
            Label4.Text = skladba
            nicnehraje = 0
            ' These placeholder values mean nothing is playing. The song labels are hidden and
            ' nicnehraje is set to -1.
            If Label3.Text = "NEJVÍC HUDBY" Or Label3.Text = "KISS" Or Label4.Text = "To nejlepší od 90. let" Then

                ' Nic nehraje
                Label2.Visible = False
                Label3.Visible = False
                Label4.Visible = False
                Label1.Text = "Právě nic nehraje/nejsou data."
                nicnehraje = -1
            ElseIf Label4.Text = "" Then
                Label2.Visible = False
            Else
                Label2.Visible = True
                Label3.Visible = True
                Label4.Visible = True
                Label1.Text = "Interpret:"
            End If


            ' vcecase is the time text for display. A missing start becomes "do end".
            Dim vcecase As String = casporad

            ' For example, " - 10:00" splits into "", "-" and "10:00", which gives "do 10:00". A
            ' plain "-" splits into a single non-empty part and is left as it is.
            If casporad.Split(" ")(0) = "" Then vcecase = "do " + casporad.Split(" ")(2)

            Label6.Text = "Čas: " + vcecase.Trim + vbCrLf + "Moderátor: " + moderator.Trim + vbCrLf + "Pořad: " + porad.Trim + vbCrLf + vbCrLf + "Následuje: " + nasledujiciporad

            ' Aktualizuje program
            If typrefresh = "vse" Then If program.Visible = True Then program.nacist_program()
            ' Only the first run finds the loading dialog open. zavrit is True just for this
            ' Close. Closing the dialog ends ShowDialog in Form1_Load, which then goes on to fill
            ' the combo boxes.
            If nacitani.Visible = True Then

                nacitani.zavrit = True

                ' Zavře nacitani
                nacitani.Close()
                nacitani.zavrit = False

                ' Aktivuje notifyicon
                NotifyIcon1.Visible = True

                ' Napověda poprvé
                If prvni = True Then NotifyIcon1.ShowBalloonTip(10000, "Nápověda", "Program se nachází v liště." + vbCrLf + "Klikněte 2x pro zjištění hrané hudby." + vbCrLf + "Klikněte pravým tlačítkem pro možnosti." + vbCrLf + "Program po minimalizování zůstane v liště.", ToolTipIcon.Info)
            End If

            ' hraje_refresh stops itself on its first tick, so each timed refresh starts one timer
            ' interval after the previous run has finished.
            hraje_refresh.Start()

            porad_zmena.Start()

            PictureBox1.Visible = False

            ' Resets to a song-only refresh. A full refresh needs typrefresh set to "vse" again
            ' before the worker starts.
            typrefresh = ""

            ' Logování hudby (spuštění, stahování hudby po potřetí a více)
            If spusteni = 0 Then

                If nicnehraje = 0 Then
                    ' A change in either the artist or the title counts as a new song.
                    If interpret <> interpret_old Or skladba <> skladba_old Then
                        vyber_radia.Log_zapis(" - [Kiss " + nazev + "] - začátek hraní " + interpret + " - " + skladba + ".")
                        If vyber_radia.skladba_zacatek_nastav = "true" Then NotifyIcon1.ShowBalloonTip(5000, "Začalo hrát - Kiss " + nazev, "Interpret: " + interpret + vbCrLf + "Skladba: " + skladba, ToolTipIcon.Info)
                        ' The newest song goes to index 0 with the local time, and an open
                        ' playlist window gets the same row at the top.
                        playlist_hralo.Insert(0, Format(Date.Now, "HH:mm:ss") + ";" + interpret + ";" + skladba)

                        ' Aktualizace okna playlist
                        If playlist.Visible = True Then
                            playlist.ListView1.Items.Insert(0, Format(Date.Now, "HH:mm:ss")).SubItems.Add(interpret)
                            playlist.ListView1.Items(0).SubItems.Add(skladba)
                        End If

                        ' Trims the list to the limit. For example, a limit of 10 and a count of
                        ' 12 removes the two entries at indexes 10 and 11. The open ListView loses
                        ' its rows from the end down to the limit.
                        If playlist_hralo.Count > vyber_radia.playlist_limit Then

                            Dim pocet_veta As Integer = playlist_hralo.Count - vyber_radia.playlist_limit
                            playlist_hralo.RemoveRange(vyber_radia.playlist_limit, pocet_veta)

                            ' Aktualizace okna playlist
                            If playlist.Visible = True Then
                                For rad = playlist.ListView1.Items.Count - 1 To vyber_radia.playlist_limit Step -1
                                    playlist.ListView1.Items.RemoveAt(rad)
                                Next
                            End If

                        End If
                    End If
                Else
                    ' The end of the last song is logged only on the switch from a real song. Once
                    ' interpret_old or skladba_old is filler, repeated refreshes stay silent.
                    If interpret_old <> "NEJVÍC HUDBY" And interpret_old <> "KISS" And skladba_old <> "To nejlepší od 90. let" Then vyber_radia.Log_zapis(" - [Kiss " + nazev + "] - konec hraní " + interpret_old + " - " + skladba_old + ".")
                End If

                ' An empty baseline, as on the first full run, logs nothing. A baseline that
                ' differs from the current values logs the new show and updates the baseline.
                If moderator_porad_cas_old <> "" Then
                    If moderator + porad + casporad <> moderator_porad_cas_old Then
                        vyber_radia.Log_zapis(" - [Kiss " + nazev + "] - moderátor/ka: " + moderator + ", pořad: " + porad + " (" + vcecase + ").")
                        If vyber_radia.moderator_zacatek_nastav = "true" Then NotifyIcon1.ShowBalloonTip(10000, "Změna - Kiss " + nazev, "Moderátor: " + moderator + vbCrLf + "Pořad: " + porad + vbCrLf + "Čas: " + vcecase + vbCrLf + nasledujiciporad, ToolTipIcon.Info)
                        moderator_porad_cas_old = moderator + porad + casporad
                    End If
                End If

            End If

            ' Tooltips show the full text when it does not fit in the labels.
            ToolTip1.SetToolTip(Label3, interpret)
            ToolTip1.SetToolTip(Label4, skladba)

        Catch ex As Exception

            ' Pokud se nepodaří stáhnout data
            MsgBox("Vyskytla se chyba při stahování dat!" + Chr(13) + Chr(10) + "Zkontrolujte připojení k internetu!" + Chr(13) + Chr(10) + "Program bude nyní ukončen." + Chr(13) + Chr(10) & ex.ToString(), MsgBoxStyle.Critical)
            ' Only a failure during the first run closes the loading dialog and ends the process.
            ' Later failures only show the message.
            If nacitani.Visible = True Then
                nacitani.zavrit = True
                nacitani.Close()
                nacitani.zavrit = False
                End
            End If

        End Try

        ' Po každém refreshu se timer resetuje aby nepřekrýval
        doba.Start()

        ' Povolení tlačítka aktualizací (neumožní opakované stahování)
        Button5.Enabled = True

    End Sub

    ' Funkce na refresh timer
    Private Sub hraje_refresh_Tick(sender As Object, e As EventArgs) Handles hraje_refresh.Tick
        ' typrefresh is normally "" here, so this run fetches only the song.
        Try
            PictureBox1.Visible = True


            ' Skips the start if a run is still going. The timer is stopped either way, and
            ' completion restarts it.
            If BackgroundWorker1.IsBusy <> True Then
                ' Start the asynchronous operation.
                BackgroundWorker1.RunWorkerAsync()
            End If

            hraje_refresh.Stop()
        Catch ex As Exception
        End Try
    End Sub

    ' Funkce na odkaz zendavik.eu
    Private Sub Label7_Click(sender As Object, e As EventArgs) Handles Label7.Click
        ' Process.Start with a URL opens it in the default browser.
        Process.Start("http://zendavik.eu/?ref=kissplayer")
    End Sub

    Private Sub LinkLabel4_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)

    End Sub

    ' Funkce na ztlumení zvuku
    Private Sub ToolStripMenuItem5_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem5.Click
        Try
            ' Runs script in the embedded page to toggle the player's mute. Script errors are
            ' ignored, but the toggle is logged anyway.
            WebBrowser2.Document.Window.DomWindow.execscript("javascript:jwplayer('playerbWbjrFFkWeHe').setMute();", "JavaScript")
        Catch ex As Exception
        End Try
        If vyber_radia.Log_zapis(" - [Program] - ztlumení/zapnutí zvuku u rádia Kiss " + nazev + ".") = False Then MsgBox("Chyba při zapisování záznamu!", MsgBoxStyle.Critical)
    End Sub

    ' Čekání pár vteřin
    Private Sub cekani_refresh_Tick(sender As Object, e As EventArgs) Handles cekani_refresh.Tick
        ' porad_zmena starts this timer when the cached schedule runs out. It waits for any
        ' running refresh, then starts a full one and stops itself.
        PictureBox1.Visible = True
        If BackgroundWorker1.IsBusy = True Then BackgroundWorker1.CancelAsync()
        ' As in Button5_Click, a running refresh is let finish first.
        Do While BackgroundWorker1.IsBusy : Application.DoEvents() : Threading.Thread.Sleep(10) : Loop
        typrefresh = "vse"
        BackgroundWorker1.RunWorkerAsync()
        cekani_refresh.Stop()
    End Sub

    ' Funkce na refreshovaní webbrowseru
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        ' Reloads the embedded player page without changing the mode or the quality.
        WebBrowser2.Refresh()
        If vyber_radia.Log_zapis(" - [Program] - aktualizace přehrávače u rádia Kiss " + nazev + ".") = False Then MsgBox("Chyba při zapisování záznamu!", MsgBoxStyle.Critical)
    End Sub

    ' Nastavení
    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click, ToolStripMenuItem3.Click
        ' ShowDialog is called only when the settings form is not already visible.
        If nastaveni.Visible = False Then nastaveni.ShowDialog()
    End Sub

    ' Program
    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click, ToolStripMenuItem6.Click
        program.Show()
    End Sub

    ' Kontrola času
    Private Sub porad_zmena_Tick(sender As Object, e As EventArgs) Handles porad_zmena.Tick
        ' Needs casporad as "start - end", three tokens. "-" or a missing time skips the check.
        If casporad.Split(" ").Length < 3 Then Exit Sub

        ' The end time "HH:mm" is split into hour and minute, which are converted implicitly to
        ' Integer.
        Dim C_cas_h As Integer = casporad.Split(" ")(2).Split(":")(0)
        Dim C_cas_min As Integer = casporad.Split(" ")(2).Split(":")(1)

        ' Matches during the end minute of the current show. The code below then replaces casporad
        ' with the next show's times, so the same minute does not match again.
        If (DateTime.Now.Hour = C_cas_h And DateTime.Now.Minute = C_cas_min) AndAlso
            porady.Length <> 0 Then
            ' Building the next show needs two entries after the current one. Near the end of the
            ' list a full refresh is scheduled instead. For example, with length 5 (entries 1 to
            ' 4) and a current index of 3, 3 equals 5 - 2.
            If akt_porad_poradi = porady.Length - 1 Or akt_porad_poradi = porady.Length - 2 Then

                cekani_refresh.Start()
                porad_zmena.Stop()
                Exit Sub

            End If

            ' Sets the baseline to the outgoing show, so the next full refresh logs only if the
            ' site disagrees with this change.
            moderator_porad_cas_old = moderator + porad + casporad
            Dim porad_dalsi As String() = porady(akt_porad_poradi + 1).Split(";")
            Dim porad_dalsi_nasl As String() = porady(akt_porad_poradi + 2).Split(";")

            ' The next show runs from its own start to the start of the show after it.
            casporad = porad_dalsi(0) + " - " + porad_dalsi_nasl(0)
            porad = porad_dalsi(1)
            moderator = porad_dalsi(2)
            nasledujiciporad = porad_dalsi_nasl(1)

            akt_porad_poradi += 1

            ' ListView row n shows porady entry n + 1. For example, when the index becomes 3, row
            ' 1 turns white and row 2 turns yellow.
            If program.ListView1.Items.Count <> 0 Then

                If akt_porad_poradi <> 1 Then program.ListView1.Items(akt_porad_poradi - 2).BackColor = Color.White
                program.ListView1.Items(akt_porad_poradi - 1).BackColor = Color.Yellow
            End If

        End If
    End Sub

    Private Sub BackgroundWorker1_ProgressChanged(sender As Object, e As System.ComponentModel.ProgressChangedEventArgs) Handles BackgroundWorker1.ProgressChanged
        ' Shows worker progress on the loading dialog. Later runs also write to it while it is
        ' closed.
        nacitani.Label2.Text = e.UserState
    End Sub

    ' Načtení playlistu
    Private Sub Button2_Click_1(sender As Object, e As EventArgs) Handles Button2.Click, PosledníHranéSkladbyToolStripMenuItem.Click
        ' Show is not modal, so the playlist window stays open next to the player and completion
        ' updates it live.
        playlist.Show()
    End Sub

End Class
