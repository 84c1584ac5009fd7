Imports System.IO
Imports System.Net.WebClient
Imports System.Text.RegularExpressions

Public Class vyber_radia

    ' sdílené proměnné
    ' rejstříkové
    Public nastaveni_text As String = "" ' pokud načíst inicializovat - <> empty
    Public log_aktual As String ' aktuální log
    Public vyp = True 'vypnutí programu při ukončování
    Dim server As String = Form1.server ' server
    Dim nova = False
    Public verze As String ' verze serveru
    Public url_down As String ' url download aktualizace
    Dim data_update As String ' data pro update
    ' konfigurační
    Public skladba_zacatek_nastav As String = "true" ' upozornění na začátek skladby
    Public moderator_zacatek_nastav As String = "true" ' upozornění na změnu moderátora a pořadu
    Public radky_omez As Integer = 0 ' omezit počet řádků u logu - 0 nebo číslo vyšší než 1
    Public skryt_minim As String = "true" ' skrýt mezi ikony
    Public playlist_limit As Integer = 20 ' omezit délku playlistů [základní /20]
    Public kontrola_ver As String = "true" ' kontrolovat verze
    Public prefer_rez As Integer = 1 ' preferovaný režim (1 - audio, 2 - video)
    Public prefer_kval As Integer = 3 ' preferovaná kvalita
    Public spusteno_kiss As Integer = 0 ' celková doba poslechu Kiss rádia v sekundách


    ' serverové - načtené + proměnná rejstříkové pro načtení nastavení, verze programu
    Public prehravac_rezimy As String


    ' vytvoření dat pro nastavení
    Function Nastaveni_nacist(Identifikator As String, vychozi As String, Optional text As String = "") As String
        Try

            ' funkce volitelných hodnot - příklad:
            ' 1) fun ("identifikátor", "výchozí hodnota") - nebude-li žádný výsledek vrácena
            ' výchozí hodnota, 2) fun ("identifikátor", "výchozí hodnota", "hodnoty z db")
            ' 3) fun ("", "", "") - tato funkce nečte cizí hodnoty z databáze - chryání hodnty" - nebude-li žádný výsledek vrácena prázdná hodnota

            Dim Hodnota As String = vychozi 'konečná hodnota
            Dim Hodnoty() As String 'dočásná hodnota

            If text = "" Then
                Hodnoty = nastaveni_text.Split(ControlChars.Lf)
            Else
                Hodnoty = text.Split(ControlChars.Lf)
            End If

            Dim zapis As String
            For Each zapis In Hodnoty
                If zapis.ToLower.StartsWith(Identifikator.ToLower & "=") Then
                    Hodnota = zapis.Substring(Identifikator.Length + 1)
                End If
            Next
            Return Hodnota.Trim
        Catch ex As Exception

        End Try

    End Function

    ' editace nastavení 
    Function Nastaveni_edit(Identifikator As String, ulozit As String) As String
        ' identifikátor a hodnota pro zápis
        Try
            Dim prvni As Integer = nastaveni_text.IndexOf(Identifikator & "=")
            If prvni <> -1 Then
                Dim konec As Integer = nastaveni_text.IndexOf(ControlChars.CrLf, prvni)
                If konec = -1 Then konec = nastaveni_text.Length
                nastaveni_text = nastaveni_text.Replace(nastaveni_text.Substring(prvni, konec - prvni), Identifikator & "=" & ulozit)
            ElseIf nastaveni_text <> "" Then
                nastaveni_text = nastaveni_text & ControlChars.CrLf & Identifikator & "=" & ulozit
            Else
                nastaveni_text = Identifikator & "=" & ulozit
            End If
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ' proměnná pro ukládání v logu
    Function Log_zapis(obsah As String)
        Try
            log_aktual = log_aktual & Date.Now & obsah & vbCrLf
            ' editace logu, kvuli omezeni
            If IsNumeric(radky_omez) And radky_omez >= 1 And radky_omez <= 9999 Then
                ' načtení řádků do pole
                Dim radky = log_aktual.Split(vbCrLf)
                Dim radku_px As Integer = radky.Length
                ' editace obsahu
                If radku_px > radky_omez Then
                    Dim newl As Integer = 0
                    For moc = radku_px - radky_omez To radku_px
                        newl = newl + 1
                        If newl = 1 Then
                            log_aktual = radky(moc - 1).Replace(vbLf, "")
                        Else
                            log_aktual += vbCrLf & radky(moc - 1).Replace(vbLf, "")
                        End If
                    Next
                End If
            End If
            ' zápis
            Dim sw As New StreamWriter(My.Computer.FileSystem.CurrentDirectory & "/log.dat")
            sw.Write(log_aktual)
            sw.Close()
            log.RichTextBox1.Text = log_aktual
            log.RichTextBox1.SelectionStart = log.RichTextBox1.Text.Length
            log.RichTextBox1.Focus()
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ' odstraňování html kódu
    Public Function StripTags(html As String) As String
        Return Regex.Replace(html, "<.*?>", "")
    End Function

    ' odkaz na stránku provozovatele
    Private Sub Label2_Click(sender As Object, e As EventArgs) Handles Label2.Click
        Process.Start("http://zendavik.example/?ref=kissplayer")
    End Sub

    ' tlačítko ukončení programu
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        End
    End Sub

    ' zápis do logu a vypnutí programu
    Private Sub vyber_radia_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        If vyp = True Then

            Call Log_zapis(" - [Program] - vypnutí programu Kiss rádio player " & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Build & ".")

        End If
    End Sub

    ' úvodní formulář pro výběr rádia
    Private Sub vyber_radia_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' úprava titulku
        Me.Text = Me.Text & " " & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Build & " | Úvod"

        ' kontrola připojení k internetu
        If My.Computer.Network.IsAvailable = False Then
            MsgBox("Program vyžaduje připojení k internetu!" & vbCrLf & "Program bude nyní ukončen.", MsgBoxStyle.Critical, "Není připojení k internetu")
            End
        End If

        ' načtení nastavení
        Try
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "/nastaveni.dat") = True Then
                nastaveni_text = My.Computer.FileSystem.ReadAllText(My.Application.Info.DirectoryPath & "/nastaveni.dat") ' načtení setting, neboli importace nastevení do proměnné textu
                skladba_zacatek_nastav = Nastaveni_nacist("skladba_zacatek", skladba_zacatek_nastav) ' skladba začátek
                moderator_zacatek_nastav = Nastaveni_nacist("moderator_zacatek", moderator_zacatek_nastav) ' moderátor začátek
                radky_omez = Nastaveni_nacist("radky_omez", radky_omez) ' počet řádek logu
                skryt_minim = Nastaveni_nacist("skryt_minim", skryt_minim) ' skrytí ikony
                playlist_limit = Nastaveni_nacist("playlist_limit", playlist_limit) ' hodnota limitu playlistů
                kontrola_ver = Nastaveni_nacist("kontrola_ver", kontrola_ver) ' kontrola verzí
                prefer_rez = Nastaveni_nacist("prefer_rez", prefer_rez) ' preferovaný režim
                prefer_kval = Nastaveni_nacist("prefer_kval", prefer_kval) ' preferovaná kvalita
                If playlist_limit < 2 Or playlist_limit > 200 Then playlist_limit = 20
                If radky_omez > 999 Then radky_omez = 999
                If prefer_rez < 1 Or prefer_rez > 2 Then prefer_rez = 1
                If prefer_kval < 1 Or prefer_kval > 3 Then prefer_kval = 3
                spusteno_kiss = Nastaveni_nacist("spusteno_kiss", spusteno_kiss) ' spuštěné Kiss
            End If
        Catch Ex As Exception

        End Try

        If Form1.sekundy_aktualne = 0 Then BackgroundWorker2.RunWorkerAsync() ' získání verze

        ' vytvoření logu pokud neexistuje
        If My.Computer.FileSystem.FileExists(My.Computer.FileSystem.CurrentDirectory & "/log.dat") = False Then
            Try
                Dim sw As New StreamWriter(My.Computer.FileSystem.CurrentDirectory & "/log.dat")
                sw.Write("")
                sw.Close()
            Catch Ex As Exception

            End Try
        End If

        ' vytvoření nastavení pokud neexistuje - první spuštění zvyšuje proměnnou pro výchozí obrázky v cache
        If My.Computer.FileSystem.FileExists(My.Computer.FileSystem.CurrentDirectory & "/nastaveni.dat") = False Then
            Form1.prvni = True
            Try
                Dim sw As New StreamWriter(My.Computer.FileSystem.CurrentDirectory & "/nastaveni.dat")
                sw.Write("")
                sw.Close()
            Catch Ex As Exception

            End Try
        End If

        ' načtení logu
        Try
            Dim cte_log As New StreamReader(My.Computer.FileSystem.CurrentDirectory & "/log.dat")
            log_aktual = cte_log.ReadToEnd()
            cte_log.Close()
        Catch Ex As Exception

        End Try

        ' zápis o zapnutí programu
        If Form1.sekundy_aktualne = 0 Then
            If Log_zapis(" - [Program] - spuštění programu Kiss rádio player " & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Build & ".") = False Then
                MsgBox("Pokus o zapsání záznamu/logu selhal!" & vbCrLf & "Má program oprávnění pro zápis v této složce?" & vbCrLf & "Program nemůže pokračovat v chodu, bude ukončen!", MsgBoxStyle.Critical)
                End
            End If
        End If

        Form1.NotifyIcon1.Visible = False ' skrytí ikony

    End Sub

    Private Sub PictureBox8_Click(sender As Object, e As EventArgs)
        Process.Start("http://play.cz")
    End Sub

    ' odkazová tlačítka
    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Process.Start("http://kiss.cz")
    End Sub

    Private Sub LinkLabel2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        Process.Start("http://zendavik.example/?ref=kissplayer")
    End Sub

    ' spuštění kiss rádia
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        vyp = False
        Form1.radio = "kiss"
        Form1.nazev = "Rádio"
        Form1.radio_url = "kiss.cz"
        Form1.Label9.Text = "Telefon: 601 111 601, e-mail: studio@kiss.cz" & vbCrLf & "SMS: 720 001 000"
        Form1.sekundy_radio = Nastaveni_nacist("spusteno_kiss", spusteno_kiss)
        Form1.Show()
        Me.Hide()
    End Sub

    ' funkce načítání deklarace pro jiná rejstříková data
    Function Nastaveni_load(Identifikator As String, vychozi As String, Optional text As String = "") As String
        Try

            ' funkce volitelných hodnot - příklad:
            ' 1) fun ("identifikátor", "výchozí hodnota") - nebude-li žádný výsledek vrácena
            ' výchozí hodnota, 2) fun ("identifikátor", "výchozí hodnota", "hodnoty z db")
            ' 3) fun ("", "", "") - tato funkce nečte cizí hodnoty z databáze - chryání hodnty" - nebude-li žádný výsledek vrácena prázdná hodnota

            Dim Hodnota As String = vychozi 'konečná hodnota
            Dim Hodnoty() As String 'dočásná hodnota

            If text = "" Then
                Hodnoty = nastaveni_text.Split(ControlChars.Lf)
            Else
                Hodnoty = text.Split(ControlChars.Lf)
            End If

            Dim zapis As String
            For Each zapis In Hodnoty
                If zapis.ToLower.StartsWith(Identifikator.ToLower & "=") Then
                    Hodnota = zapis.Substring(Identifikator.Length + 1)
                End If
            Next
            Return Hodnota.Trim
        Catch ex As Exception

        End Try
    End Function

    ' získávání verze serveru 
    Private Sub BackgroundWorker2_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker2.DoWork
        Dim Client As New Net.WebClient
        Client.Encoding = System.Text.Encoding.UTF8
        Try
            If kontrola_ver = "true" Then
                verze = Client.DownloadString("http://" & server & "/kissradio/verze.dat").Trim
                If New Version(verze) > New Version(My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Build) Then
                    ' nová verze je dostupná k dispozici
                    data_update = Client.DownloadString("http://" & server & "/kissradio/data_update.dat")
                    nova = True
                End If
            End If
        Catch ex As Exception
            ' žádné připojení k internetu nebo něco na serveru nefunguje
        End Try
        ' stáhnutí režimy přehrávače
        Try
            prehravac_rezimy = Client.DownloadString("http://" & server & "/kissradio/player.dat")
        Catch ex As Exception

        End Try

    End Sub

    Private Sub BackgroundWorker2_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker2.RunWorkerCompleted
        PictureBox1.Visible = False
        Label4.Visible = False
        If nova = True Then
            updater.urldown = Nastaveni_load("url", "", data_update)
            updater.filesdown = Nastaveni_load("down", "", data_update)
            updater.filesname = Nastaveni_load("nazvy", "", data_update)
            updater.velikost = Nastaveni_load("velikost", 0, data_update)
            updater.verze_down = verze.Replace(".", "")
            updater.verze = verze
            new_ver.WebBrowser1.Navigate("http://" & Form1.server & "/kissradio/news.php?verze=" & verze)
            new_ver.Label2.Text = "Novinky ve verzi " & verze & ":"
            new_ver.ShowDialog()
        End If

    End Sub

    Private Sub Button13_Click(sender As Object, e As EventArgs) Handles Button13.Click
        log.ShowDialog()
    End Sub

    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        about.ShowDialog()
    End Sub

    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click
        nastaveni.ShowDialog()
    End Sub
End Class
