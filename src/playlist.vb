Public Class playlist

    Function nacist_playlist()
        'smazání seznamu
        ListView1.Items.Clear()
        If Not Form1.playlist_hralo.Count = 0 Then 'ošetření, aby se nemohlo zobrazit prázdné okno

            Dim b As Integer = 0 'vlastní přidávání řádků
            For Each line As String In Form1.playlist_hralo
                If (Not line = "") Then 'pokud je řádek prázdný, není co zobrazovat, protože to musí být 3 hodnoty oddělené ";"

                    ' Each non-empty line needs at least three fields, e.g. "12:30;Artist;Title".
                    ' Fewer fields throw, and extra fields are ignored.
                    Dim strsplit() As String = line.Split(";"c) 'oddělení hodnot od sebe
                    Dim cas As String = strsplit(0) 'čas hrání
                    Dim interpret As String = strsplit(1) 'jméno umělce
                    Dim skladba As String = strsplit(2) 'název skladby

                    ListView1.Items.Add(cas).SubItems.Add(interpret) 'přidání první a druhé položky
                    ' b equals the index of the row just added, because the list was cleared first
                    ' and rows are only appended.
                    ListView1.Items(b).SubItems.Add(skladba) 'přidání třetí položky
                    b += 1 'počítat jaké číslo bude následující položka

                End If
            Next
        End If
    End Function

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        'Uzavření formu
        Me.Close()
    End Sub

    Private Sub playlist_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = "Kiss rádio player | Kiss " & Form1.nazev & " | Poslední hrané skladby"
        ' The menu stays disabled until a row is selected, and SelectedIndexChanged toggles it.
        ListView1.ContextMenuStrip.Enabled = False
        nacist_playlist()
    End Sub

    Private Sub ZkopírovatNázevToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ZkopírovatNázevToolStripMenuItem.Click
        Dim kopie As String
        ' With no row selected, SelectedItems(0) throws and the error message is shown instead.
        Try
            'oddělení položek listview
            Dim sinterpret As String = ListView1.SelectedItems(0).SubItems(1).Text
            Dim skladba As String = ListView1.SelectedItems(0).SubItems(2).Text
            'přidání interpreta, pokud existuje
            If Not sinterpret = "Neznámý" Then
                kopie = ListView1.SelectedItems(0).SubItems(1).Text & " - "
            End If
            ' This gives "Artist - Title", or only the title when the artist is "Neznámý".
            kopie = kopie & skladba
            My.Computer.Clipboard.SetText(kopie)
            MsgBox("Zkopírováno do schránky!", MsgBoxStyle.Information)
        Catch ex As Exception
            MsgBox("Nelze zkopírovat!", MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Sub VyhledatSkladbuToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VyhledatSkladbuToolStripMenuItem.Click
        Try
            'předání položek listviewu vyhledávači
            vyhledat.interpret = ListView1.SelectedItems(0).SubItems(1).Text
            vyhledat.skladba = ListView1.SelectedItems(0).SubItems(2).Text
            vyhledat.ShowDialog() 'zobrazení vyhledávače
        Catch ex As Exception
            MsgBox("Nelze vyhledat!", MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Sub ListView1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListView1.SelectedIndexChanged
        'zakázání / povolení contextmenu
        If Not ListView1.SelectedItems.Count = 0 Then
            ListView1.ContextMenuStrip.Enabled = True
        Else
            ListView1.ContextMenuStrip.Enabled = False
        End If
    End Sub
End Class
