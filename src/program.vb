''' <summary>
''' Shows today's broadcast schedule from Form1.porady, where each non-empty record is
''' "time;name;host;id". Each record becomes a ListView row, and its id goes into id_porady at the
''' same position. The row at Form1.akt_porad_poradi - 1 is highlighted. Selecting a row looks up
''' that id in Form1.porady_popis_id and shows the description in the browser control. Load sets the
''' window title and then calls nacist_program.
''' </summary>
Public Class program
    ''' <summary>
    ''' Row i of the ListView has its id at position i here, which lets the selection handler map a
    ''' row index to an id.
    ''' </summary>
    Dim id_porady As New List(Of String)

    Function nacist_program()
        ListView1.Items.Clear()
        If Form1.porady.Count <> 0 Then
            Dim I As Integer = 0
            For Each porad In Form1.porady
                ' Empty entries add neither a row nor an id, so the two lists stay aligned.
                If porad <> "" Then
                    Dim polozky = porad.Split(";")
                    Dim cas As String = polozky(0)
                    Dim porad_nazev As String = polozky(1)
                    Dim moderuje As String = polozky(2)
                    id_porady.Add(polozky(3))
                    ListView1.Items.Add(cas).SubItems.Add(porad_nazev)
                    ListView1.Items(I).SubItems.Add(moderuje)
                    I = I + 1
                End If
            Next
            ' Example: akt_porad_poradi = 3 turns row 1 white and row 2 yellow. A value of 0
            ' colours no row.
            If Form1.akt_porad_poradi > 1 Then
                ListView1.Items(Form1.akt_porad_poradi - 2).BackColor = Color.White
            End If
            If Form1.akt_porad_poradi - 1 > -1 Then
                ListView1.Items(Form1.akt_porad_poradi - 1).BackColor = Color.Yellow
            End If
            WebBrowser1.DocumentText = "Kliknutím na pořad zobrazíte popis..."
        Else
            MsgBox("Nepodařilo se načíst program vysílání!", MsgBoxStyle.Critical)
        End If
    End Function

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub program_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.Text = "Kiss rádio player | Kiss " & Form1.nazev & " | Program vysílání - dnešní den"
        nacist_program()
    End Sub

    Private Sub ListView1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListView1.SelectedIndexChanged
        ' FocusedItem's index is also the position of that row's id in id_porady.
        Dim id As String = id_porady.Item(ListView1.FocusedItem.Index)
        If Form1.porady_popis_id.ContainsKey(id) Then
            WebBrowser1.DocumentText = Form1.porady_popis_id(id)
        Else
            WebBrowser1.DocumentText = "Nejsou žádné informace"
        End If
    End Sub
End Class
