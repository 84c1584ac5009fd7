Imports System.Threading

Public Class UpdaterTests

    ''' <summary>
    ''' Fills the updater form as a version check would, using the same list for server and local
    ''' names, then shows it; each file is fetched from urldown/101/&lt;name&gt;, as the pages
    ''' written in these tests show.
    ''' </summary>
    Private Shared Sub Stahnout(soubory As String)
        With Forms.updater
            .urldown = "http://zendavik.cz/kissradio/down"
            .filesdown = soubory
            .filesname = soubory
            .velikost = 1
            .verze_down = 101
            .verze = "1.0.1"
            .Show()
        End With
    End Sub

    ' The program ends itself (End) after a good download, so that runs in a process of its own:
    ' this assembly started with the argument "updater" (Main).
    <Fact>
    Public Sub UpdaterDownloadsTheListedFilesIntoTheProgramsFolder()
        Dim a As String = Path.Combine(Slozka, "a.dat"), b As String = Path.Combine(Slozka, "b.dat")
        File.WriteAllText(a, "stará verze")
        ' Runs this test assembly under mono with the argument "updater" in the program folder, so
        ' Main below performs the download in a child process.
        Dim proces As Process = Process.Start(New ProcessStartInfo("mono", """" & GetType(UpdaterTests).Assembly.Location & """ updater") With {.UseShellExecute = False, .WorkingDirectory = Slozka})
        Assert.True(proces.WaitForExit(60000))
        ' Exit code 0 is expected from the updater ending the process itself after a good
        ' download.
        Assert.Equal(0, proces.ExitCode)
        Assert.Equal({"nová verze A", "nová verze B"}, {File.ReadAllText(a), File.ReadAllText(b)})
        ' The .bck backup of the replaced a.dat is expected to be gone after success.
        Assert.False(File.Exists(a & ".bck"))
        Assert.Contains("- [Updater] - nová verze (1.0.1) programu úspěšně stažena.", Log())
        File.Delete(a)
        File.Delete(b)
    End Sub

    Public Shared Sub Main(args As String())
        If args.Length = 1 AndAlso args(0) = "updater" Then
            Spustit(Sub()
                        Stranka("zendavik.cz/kissradio/down/101/a.dat", "nová verze A")
                        Stranka("zendavik.cz/kissradio/down/101/b.dat", "nová verze B")
                        Stahnout("a.dat;b.dat")
                        ' The condition never holds; Cekat only pumps messages until the updater
                        ' ends the process, or throws after 60 seconds.
                        Cekat(Function() False, 60) ' until the program ends
                    End Sub)
        End If
    End Sub

    <Fact>
    Public Sub BadDownloadRestoresTheOldFiles()
        Dim a As String = Path.Combine(Slozka, "a.dat"), b As String = Path.Combine(Slozka, "b.dat"), c As String = Path.Combine(Slozka, "c.dat")
        File.WriteAllText(a, "stará verze")
        File.WriteAllText(c, "stará verze C")
        Spustit(Sub()
                    Stranka("zendavik.cz/kissradio/down/101/a.dat", "nová verze A")
                    Stranka("zendavik.cz/kissradio/down/101/c.dat", "nová verze C")
                    ' b.dat is not on the server; c.dat, listed after it, is not reached
                    Stahnout("a.dat;b.dat;c.dat")
                    ' The failure message on the second file is the signal that the run has
                    ' stopped and the restore has been done.
                    Cekat(Function() Forms.updater.Label1.Text.StartsWith("Soubor č. 2 byl bohužel stažen špatně!"))
                End Sub)
        ' a.dat holds its old text again, and c.dat was never replaced because the run stopped at
        ' b.dat.
        Assert.Equal({"stará verze", "stará verze C"}, {File.ReadAllText(a), File.ReadAllText(c)})
        ' Both the backup of a.dat and the partly fetched b.dat must be removed.
        Assert.False(File.Exists(a & ".bck") Or File.Exists(b))
        File.Delete(a)
        File.Delete(c)
    End Sub

    <Fact>
    Public Sub UpdaterRefusesANameOutsideTheFolder()
        Spustit(Sub()
                    ' The file sits where "../venku.dat" would resolve on the server, so only the
                    ' name check can stop the download.
                    Stranka("zendavik.cz/kissradio/down/venku.dat", "x") ' where the name would lead
                    Stahnout("../venku.dat")
                    Assert.Equal("Neplatný název souboru! Aktualizace se nezdařila!", Forms.updater.Label1.Text)
                    ' Nothing is written one level above the program folder.
                    Assert.False(File.Exists(Path.Combine(Slozka, "..", "venku.dat")))
                End Sub)
    End Sub

End Class
