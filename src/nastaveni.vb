Imports System.IO

Public Class nastaveni

    ' zobrazení aktuálního nastavení
    Private Sub nastaveni_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Flags are kept in vyber_radia as lowercase "true"/"false" strings, so a checkbox is
        ' checked only when the stored text is exactly "true".
        CheckBox1.Checked = vyber_radia.skladba_zacatek_nastav = "true"
        CheckBox2.Checked = vyber_radia.moderator_zacatek_nastav = "true"
        CheckBox3.Checked = vyber_radia.skryt_minim = "true"
        CheckBox4.Checked = vyber_radia.kontrola_ver = "true"
        NumericUpDown1.Value = vyber_radia.radky_omez
        NumericUpDown2.Value = vyber_radia.playlist_limit
        ' The combo boxes count from 0 while prefer_rez and prefer_kval are stored from 1, so a
        ' stored 1 selects index 0 and a stored 0 gives -1, which clears the selection.
        ComboBox1.SelectedIndex = vyber_radia.prefer_rez - 1
        ComboBox2.SelectedIndex = vyber_radia.prefer_kval - 1
    End Sub

    ' uložení nastavení do proměnných, textu nastavení a nastaveni.dat
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Boolean.ToString gives "True" or "False"; lowering it keeps the "true" form that the
        ' load handler compares against.
        vyber_radia.skladba_zacatek_nastav = CheckBox1.Checked.ToString.ToLower
        vyber_radia.moderator_zacatek_nastav = CheckBox2.Checked.ToString.ToLower
        vyber_radia.skryt_minim = CheckBox3.Checked.ToString.ToLower
        vyber_radia.kontrola_ver = CheckBox4.Checked.ToString.ToLower
        vyber_radia.radky_omez = NumericUpDown1.Value
        vyber_radia.playlist_limit = NumericUpDown2.Value
        vyber_radia.prefer_rez = ComboBox1.SelectedIndex + 1
        vyber_radia.prefer_kval = ComboBox2.SelectedIndex + 1
        ' These edits must come before the StreamWriter below, since the file receives
        ' nastaveni_text as it stands after them.
        vyber_radia.Nastaveni_edit("skladba_zacatek", vyber_radia.skladba_zacatek_nastav)
        vyber_radia.Nastaveni_edit("moderator_zacatek", vyber_radia.moderator_zacatek_nastav)
        vyber_radia.Nastaveni_edit("skryt_minim", vyber_radia.skryt_minim)
        vyber_radia.Nastaveni_edit("kontrola_ver", vyber_radia.kontrola_ver)
        vyber_radia.Nastaveni_edit("radky_omez", vyber_radia.radky_omez)
        vyber_radia.Nastaveni_edit("playlist_limit", vyber_radia.playlist_limit)
        vyber_radia.Nastaveni_edit("prefer_rez", vyber_radia.prefer_rez)
        vyber_radia.Nastaveni_edit("prefer_kval", vyber_radia.prefer_kval)
        Try
            ' StreamWriter overwrites nastaveni.dat in the application folder. On any error the
            ' message is shown and the window still closes, so the values in vyber_radia stay
            ' changed even when the file is not.
            Dim SW As New StreamWriter(My.Application.Info.DirectoryPath + "\nastaveni.dat")
            SW.Write(vyber_radia.nastaveni_text)
            SW.Close()
        Catch ex As Exception
            MsgBox("Chyba při ukládání nastavení!", MsgBoxStyle.Critical)
        End Try
        Me.Close()
    End Sub

    ''' <summary>
    ''' Closes without touching vyber_radia or the file, since values are copied over only in
    ''' Button1_Click.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
