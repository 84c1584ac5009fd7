''' <summary>
''' Downloads a list of files one at a time into the application folder, replacing local copies. The
''' caller fills the public fields before the form loads; filesdown and filesname are parallel
''' ";"-separated lists. Each local file is first renamed to ".bck". The progress handler records
''' byte counts, and the completion handler checks them. It then starts the next file, finishes by
''' deleting backups and ending the process, or restores backups on failure. Closing the form
''' cancels the transfer and sets preruseno, so the completion handler ends the process.
''' </summary>
Public Class updater
    Public verze_down As Integer
    Public verze As String
    Public urldown As String
    Public filesdown As String
    Public filesname As String
    ''' <summary>
    ''' Total update size in KB, used as the 100% reference for the overall percentage.
    ''' </summary>
    Public velikost As Integer
    ''' <summary>
    ''' 1-based position of the file currently downloading, in both soubory and nazvy.
    ''' </summary>
    Dim soubor_poradi As Integer
    Dim pocet_souboru As Integer
    ''' <summary>
    ''' KB of files already completed, added to the current file's progress.
    ''' </summary>
    Dim stazeno As Integer
    Dim procenta As Integer
    ''' <summary>
    ''' These four hold values from the latest progress event. The byte pair decides success in the
    ''' completion handler.
    ''' </summary>
    Dim soubor_velikost As Integer
    Dim soubor_velikost_bytes As Integer
    Dim stazeno_soubor As Integer
    Dim stazeno_soubor_bytes As Integer
    Dim soubory() As String
    Dim nazvy() As String
    ''' <summary>
    ''' Set to -1 once a failure has been reported, so closing the form afterwards does not log a
    ''' user interruption.
    ''' </summary>
    Dim chyba As Double = 0
    Dim preruseno As Double = 0
    Public WithEvents download As New System.Net.WebClient()

    Private Sub updater_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If chyba = 0 Then
            vyber_radia.Log_zapis(" - [Updater] - aktualizace na verzi " & verze & " přerušena uživatelem.")
        End If
        ' The flag is set before cancelling, so the completion raised by the cancel sees it and
        ' terminates the process.
        Me.preruseno = -1
        Me.download.CancelAsync()
    End Sub

    Private Sub updater_Load(sender As Object, e As EventArgs) Handles Me.Load
        vyber_radia.Log_zapis(" - [Updater] - zahájeno stahování programu verze " & verze & ".")
        Label1.ForeColor = Color.Black
        ProgressBar1.Value = 0
        soubory = Me.filesdown.Split(";")
        nazvy = Me.filesname.Split(";")
        Me.pocet_souboru = soubory.Count
        ' Every target name must resolve inside the application folder, otherwise nothing is
        ' downloaded. An empty filesdown splits into one empty element, hence the explicit empty
        ' checks.
        If Me.filesdown <> "" AndAlso Not Array.TrueForAll(nazvy, AddressOf nazev_v_adresari) Then
            Label1.ForeColor = Color.Red
            Label1.Text = "Neplatný název souboru! Aktualizace se nezdařila!"
            vyber_radia.Log_zapis(" - [Updater] - aktualizace na verzi " & verze & " se nezdařila! Neplatný název souboru.")
            chyba = -1
        ElseIf Me.filesdown <> "" Then
            Me.soubor_poradi = 1
            Try
                ' An existing file is renamed to ".bck", overwriting any older backup. Rename
                ' failures are ignored and the download still starts.
                If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\" & nazvy(Me.soubor_poradi - 1)) Then
                    My.Computer.FileSystem.MoveFile(My.Application.Info.DirectoryPath & "\" & nazvy(Me.soubor_poradi - 1), My.Application.Info.DirectoryPath & "\" & nazvy(Me.soubor_poradi - 1) & ".bck", True)
                End If
            Catch Ex As Exception

            End Try
            ' Remote path is urldown/verze_down/remote name, e.g. version 12 and "a.exe" give
            ' ".../12/a.exe". The local name comes from nazvy.
            download.DownloadFileAsync(New Uri(Me.urldown & "/" & Me.verze_down & "/" & Me.soubory(Me.soubor_poradi - 1)), My.Application.Info.DirectoryPath & "\" & nazvy(Me.soubor_poradi - 1))
        Else
            Label1.ForeColor = Color.Red
            Label1.Text = "Není nic ke stažení! Aktualizace se nezdařila!"
            vyber_radia.Log_zapis(" - [Updater] - aktualizace na verzi " & verze & " se nezdařila! Není nic ke stažení.")
            chyba = -1
        End If
    End Sub

    Private Function nazev_v_adresari(nazev As String) As Boolean
        Try
            ' The trailing separator keeps a sibling folder sharing the prefix, such as "App2"
            ' beside "App", from passing.
            Dim zaklad As String = System.IO.Path.GetFullPath(My.Application.Info.DirectoryPath & "\")
            ' A name like "..\x.exe" resolves outside the folder and returns False. Names
            ' GetFullPath rejects also return False via the catch.
            Dim cesta As String = System.IO.Path.GetFullPath(My.Application.Info.DirectoryPath & "\" & nazev)
            Return cesta.StartsWith(zaklad, StringComparison.OrdinalIgnoreCase)
        Catch Ex As Exception
            Return False
        End Try
    End Function

    Private Sub download_DownloadFileCompleted(sender As Object, e As System.ComponentModel.AsyncCompletedEventArgs) Handles download.DownloadFileCompleted
        ' Success means the last progress event reported all bytes and more than zero. A
        ' cancelled, failed or empty download, or one whose final progress fell short, takes the
        ' rollback branch.
        If Me.stazeno_soubor_bytes = Me.soubor_velikost_bytes And Me.stazeno_soubor_bytes > 0 Then
            Me.stazeno = Me.stazeno + Me.stazeno_soubor
            ' Reset so the next file's check cannot reuse this file's counts.
            Me.stazeno_soubor = 0
            Me.soubor_velikost = 0
            Me.stazeno_soubor_bytes = 0
            Me.soubor_velikost_bytes = 0
            If Me.pocet_souboru > Me.soubor_poradi Then
                Me.soubor_poradi = Me.soubor_poradi + 1
                Try
                    If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\" & nazvy(Me.soubor_poradi - 1)) Then
                        My.Computer.FileSystem.MoveFile(My.Application.Info.DirectoryPath & "\" & nazvy(Me.soubor_poradi - 1), My.Application.Info.DirectoryPath & "\" & nazvy(Me.soubor_poradi - 1) & ".bck", True)
                    End If
                Catch Ex As Exception

                End Try
                download.DownloadFileAsync(New Uri(Me.urldown & "/" & Me.verze_down & "/" & Me.soubory(Me.soubor_poradi - 1)), My.Application.Info.DirectoryPath & "\" & nazvy(Me.soubor_poradi - 1))
            Else
                ' All files are done, so the backups are removed before End terminates the
                ' application.
                For Each soub In nazvy
                    Try
                        If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\" & soub & ".bck") Then
                            System.IO.File.Delete(My.Application.Info.DirectoryPath & "\" & soub & ".bck")
                        End If
                    Catch Ex As Exception

                    End Try
                Next
                vyber_radia.Log_zapis(" - [Updater] - nová verze (" & Me.verze & ") programu úspěšně stažena.")
                Label1.ForeColor = Color.Green
                Label1.Text = "Nová verze (" & Me.verze & ") programu úspěšně stažena."
                MsgBox("Nová verze (" & Me.verze & ") programu úspěšně stažena." & vbCrLf & "Novou verzi naleznete ve složce s programem.", MsgBoxStyle.OkOnly + MsgBoxStyle.Information)
                End
            End If
        Else
            ' Only the files reached so far were replaced; the later ones are left as they are.
            For Each soub In nazvy.Take(Me.soubor_poradi)
                Try
                    ' The partial download is deleted. If no backup exists because the file is
                    ' new, nothing is put back.
                    If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\" & soub) Then
                        System.IO.File.Delete(My.Application.Info.DirectoryPath & "\" & soub)
                    End If
                    If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\" & soub & ".bck") Then
                        System.IO.File.Copy(My.Application.Info.DirectoryPath & "\" & soub & ".bck", My.Application.Info.DirectoryPath & "\" & soub, True)
                        System.IO.File.Delete(My.Application.Info.DirectoryPath & "\" & soub & ".bck")
                    End If
                Catch Ex As Exception

                End Try
            Next
            Label1.ForeColor = Color.Red
            Label1.Text = "Soubor č. " & Me.soubor_poradi & " byl bohužel stažen špatně! Aktualizace se nezdařila!"
            ' Skipped after a user close, because FormClosing already logged the interruption.
            If Me.preruseno = 0 Then
                vyber_radia.Log_zapis(" - [Updater] - aktualizace na verzi " & verze & " se nezdařila! Soubor č. " & Me.soubor_poradi & " byl bohužel stažen špatně.")
            End If
            chyba = -1
        End If
        ' After a user close, the process ends here whichever branch ran.
        If Me.preruseno = -1 Then
            End
        End If
    End Sub

    Private Sub download_DownloadProgressChanged(sender As Object, e As System.Net.DownloadProgressChangedEventArgs) Handles download.DownloadProgressChanged
        ' Overall percent = (current KB + completed KB) / (velikost / 100). Example: velikost
        ' 2000, stazeno 500, 300 KB received gives 800 / 20 = 40, stored as a whole number.
        Me.procenta = Math.Round(((Math.Round(e.BytesReceived / 1024) + Me.stazeno) / (Me.velikost / 100)), 2)
        Label1.Text = "Stahování aktualizace programu, soubor č. " & Me.soubor_poradi & " z " & Me.pocet_souboru & ", " & Me.procenta & "% (" & Math.Round(e.BytesReceived / 1024) + Me.stazeno & " KB z " & Me.velikost & " KB)."
        ' Values above 100 can occur when the files total more than velikost. They are not passed
        ' to the progress bar.
        If Me.procenta <= 100 Then
            ProgressBar1.Value = Me.procenta
        End If
        Me.soubor_velikost = Math.Round(e.TotalBytesToReceive / 1024)
        ' Byte totals are kept alongside the KB values so the completion check compares exact
        ' counts.
        Me.soubor_velikost_bytes = e.TotalBytesToReceive
        Me.stazeno_soubor = Math.Round(e.BytesReceived / 1024)
        Me.stazeno_soubor_bytes = e.BytesReceived
    End Sub
End Class
