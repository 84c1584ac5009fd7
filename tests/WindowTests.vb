Imports System.Drawing

' The windows that need no server.
Public Class WindowTests

    <Fact>
    Public Sub SongSearchQuery()
        Spustit(Sub()
                    ' The fields are set before Show so that the form builds its query as it
                    ' opens.
                    Forms.vyhledat.interpret = "Tina & Bryan"
                    Forms.vyhledat.skladba = "Love - novinka"
                    Forms.vyhledat.Show()
                    ' & is escaped as %26, and the title is cut at " - " with its trailing space
                    ' kept.
                    Assert.Equal("Tina %26 Bryan - Love ", Forms.vyhledat.hledat)
                    Forms.vyhledat.interpret = "Neznámý"
                    Forms.vyhledat.skladba = "Stars"
                    Forms.vyhledat.nacist_skladbu()
                    ' With the artist "Neznámý" only the title is searched.
                    Assert.Equal("Stars", Forms.vyhledat.hledat)
                End Sub)
    End Sub

    <Fact>
    Public Sub LastPlayedSongsAreListedAndCopied()
        Spustit(Sub()
                    ' The playlist form reads Form1.playlist_hralo, so filling that list first is
                    ' enough; entries are "time;artist;title".
                    Forms.Form1.playlist_hralo.AddRange({"10:21;Roxette;Joyride", "10:17;Neznámý;Stars"})
                    Forms.playlist.Show()
                    Dim seznam = Forms.playlist.ListView1
                    ' Each entry becomes one row with its three fields as subitems.
                    Assert.Equal({"10:21 Roxette Joyride", "10:17 Neznámý Stars"}, seznam.Items.Cast(Of ListViewItem).Select(Function(r) String.Join(" ", r.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(p) p.Text))))
                    ' The context menu is enabled only while a row is selected.
                    Assert.False(seznam.ContextMenuStrip.Enabled)
                    seznam.Items(0).Selected = True
                    Assert.True(seznam.ContextMenuStrip.Enabled)
                    Forms.playlist.ZkopírovatNázevToolStripMenuItem.PerformClick()
                    ' A known artist is copied as "artist - title".
                    Assert.Equal("Roxette - Joyride", Clipboard.GetText())
                    seznam.Items(0).Selected = False
                    seznam.Items(1).Selected = True
                    Forms.playlist.ZkopírovatNázevToolStripMenuItem.PerformClick()
                    ' For the artist Neznámý only the title is copied.
                    Assert.Equal("Stars", Clipboard.GetText())
                End Sub)
    End Sub

    <Fact>
    Public Sub TodaysProgramHighlightsTheCurrentShow()
        Spustit(Sub()
                    ' Index 0 is a placeholder; rows start at index 1, and the fourth field is the
                    ' show id.
                    Forms.Form1.porady = {"", "06:00;Ranní show;Jan;1", "10:00;Dopoledne;Petra;2", "14:00;Odpoledne;Karel;3"}
                    ' akt_porad_poradi 2 marks the show with id 2, which is the second row.
                    Forms.Form1.akt_porad_poradi = 2
                    Forms.program.Show()
                    Dim seznam = Forms.program.ListView1
                    Assert.Equal({"06:00", "10:00", "14:00"}, seznam.Items.Cast(Of ListViewItem).Select(Function(r) r.Text))
                    Assert.Equal("Petra", seznam.Items(1).SubItems(2).Text)
                    Assert.Equal(Color.Yellow, seznam.Items(1).BackColor)
                    Assert.NotEqual(Color.Yellow, seznam.Items(0).BackColor)
                End Sub)
    End Sub

    <Fact>
    Public Sub LogWindowFindsBothWaysAndClears()
        Spustit(Sub()
                    ' In "abcAbc", "bc" occurs at 1 and 4, and "Ab" only at 3 when case is
                    ' matched.
                    File.WriteAllText(Path.Combine(Slozka, "log.dat"), "abcAbc")
                    Dim okno = Forms.log
                    okno.Show()
                    Dim najit = Function(text As String) As Integer
                                    okno.TextBox1.Text = text
                                    okno.Button1.PerformClick()
                                    Return If(Zpravy.Count = 0, okno.RichTextBox1.SelectionStart, -1)
                                End Function
                    ' upward is the default: from the end, then wrap around after the message
                    Assert.Equal(4, najit("bc"))
                    ' Searching upward from the end finds 4, then 1. The third search finds
                    ' nothing and returns -1 through the message; after Zpravy is cleared the
                    ' search starts again from the end.
                    Assert.Equal(1, najit("bc"))
                    Assert.Equal(-1, najit("bc"))
                    Zpravy.Clear()
                    Assert.Equal(4, najit("bc"))
                    okno.CheckBox2.Checked = False
                    okno.CheckBox1.Checked = True
                    ' CheckBox2 off searches downward and CheckBox1 on matches case, so "ab" at 0
                    ' is skipped and 3 is found.
                    Assert.Equal(3, najit("Ab"))
                    Assert.Equal(-1, najit("Ab"))
                    ' After the last match the next search finds nothing and says so once; the
                    ' search after it wraps to 3 again.
                    Assert.Equal({"Bohužel nebylo nic nalezeno (nic dalšího)!"}, Zpravy)
                    Zpravy.Clear()
                    Assert.Equal(3, najit("Ab"))
                    ' Text made only of spaces is refused with a message instead of being
                    ' searched.
                    najit(" ")
                    Assert.Equal({"Vyplňte hledaný text!"}, Zpravy)
                    ' Button3 empties both log.dat and the text shown in the window.
                    okno.Button3.PerformClick()
                    Assert.Equal("", File.ReadAllText(Path.Combine(Slozka, "log.dat")))
                    Assert.Equal("", okno.RichTextBox1.Text)
                End Sub)
    End Sub

    <Fact>
    Public Sub LogKeepsOnlyTheNewestLines()
        Spustit(Sub()
                    ' radky_omez caps log.dat at its newest lines; with 3, five writes leave
                    ' entries 3 to 5.
                    Forms.vyber_radia.radky_omez = 3
                    For i = 1 To 5
                        Forms.vyber_radia.Log_zapis(" - záznam " & i)
                    Next
                    ' Each line begins with a prefix that varies from line to line, so it is cut
                    ' at the first " - " and only the written text is compared.
                    Assert.Equal({" - záznam 3", " - záznam 4", " - záznam 5"}, File.ReadAllLines(Path.Combine(Slozka, "log.dat")).Select(Function(r) r.Substring(r.IndexOf(" - "))))
                End Sub)
    End Sub

End Class
