''' <summary>
''' Shows the log text read from log.dat in the current directory, keeps a line and character count
''' in the status bar, and lets the user search that text repeatedly. The fields start and hledat
''' keep the last match position and term between clicks, so each button press or Enter in TextBox1
''' steps to the next match. CheckBox1 makes the search case-sensitive and CheckBox2 makes it run
''' backward. Closing the form clears the search box and resets both checkboxes. Button3 empties
''' both the shared vyber_radia.log_aktual and the file.
''' </summary>
Public Class log

    Private Sub RichTextBox1_TextChanged(sender As Object, e As EventArgs) Handles RichTextBox1.TextChanged
        ToolStripStatusLabel1.Text = "Počet řádků: " & RichTextBox1.Lines.Count & ", počet znaků: " & RichTextBox1.TextLength
    End Sub

    Private Sub log_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        TextBox1.Text = ""
        CheckBox1.CheckState = CheckState.Unchecked
        CheckBox2.CheckState = CheckState.Checked
    End Sub

    Private Sub log_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' On a read failure the message is shown and the previously held
            ' vyber_radia.log_aktual text is displayed instead.
            Dim sr As New System.IO.StreamReader(My.Computer.FileSystem.CurrentDirectory & "/log.dat")
            vyber_radia.log_aktual = sr.ReadToEnd
            sr.Close()
        Catch ex As Exception
            MsgBox("Chyba při čtení záznamu!", MsgBoxStyle.Critical)
        End Try
        RichTextBox1.Text = vyber_radia.log_aktual
        RichTextBox1.SelectionStart = RichTextBox1.Text.Length
        ToolStripStatusLabel1.Text = "Počet řádků: " & RichTextBox1.Lines.Count & ", počet znaků: " & RichTextBox1.TextLength
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Close()
    End Sub

    ''' <summary>
    ''' A value of -1 makes a forward search begin at index 0, because IndexOf starts at start + 1.
    ''' Text.Length makes a backward search begin at the last character.
    ''' </summary>
    Dim start As Integer = -1
    Dim hledat As String
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try
            If TextBox1.Text.Trim <> "" Then
                Dim hledani, cele_hledat As String
                If CheckBox1.CheckState = CheckState.Checked Then
                    hledani = TextBox1.Text
                    cele_hledat = RichTextBox1.Text
                Else
                    hledani = TextBox1.Text.ToLower
                    cele_hledat = RichTextBox1.Text.ToLower
                End If
                ' A new term restarts the search from the end for a backward search or from the
                ' beginning for a forward one. For example, with 10 characters and a backward
                ' search, start becomes 10, and LastIndexOf(term, 9) scans from index 9 down.
                If hledat <> hledani Then
                    If CheckBox2.CheckState = CheckState.Checked Then start = RichTextBox1.Text.Length Else start = -1
                End If
                hledat = hledani
                If CheckBox2.CheckState = CheckState.Checked Then
                    ' A start of 0 means the previous match began at index 0, so nothing earlier
                    ' can match.
                    If start > 0 Then
                        start = cele_hledat.LastIndexOf(hledat, start - 1)
                    Else
                        start = -1
                    End If
                Else
                    start = cele_hledat.IndexOf(hledat, start + 1)
                End If
                If start <> -1 Then
                    RichTextBox1.Focus()
                    RichTextBox1.Select(start, TextBox1.Text.Length)
                Else
                    MsgBox("Bohužel nebylo nic nalezeno (nic dalšího)!", MsgBoxStyle.Exclamation)
                    ' After a miss, a backward search resets to the end so the next click wraps
                    ' around. A forward search is already at -1 and restarts from index 0.
                    If CheckBox2.CheckState = CheckState.Checked Then start = RichTextBox1.Text.Length
                End If
            Else
                MsgBox("Vyplňte hledaný text!", MsgBoxStyle.Exclamation)
            End If
        Catch ex As Exception
            MsgBox("Vyskytla se chyba při vyhledávání!", MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub TextBox1_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.Enter Then Button1.PerformClick()
    End Sub

    ''' <summary>
    ''' A direction change moves a position left at the end to -1, or one left at -1 to the end.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox2.CheckedChanged
        If Not CheckBox2.Checked Then
            If start = RichTextBox1.Text.Length Then
                start = -1
            End If
        Else
            If start = -1 Then start = RichTextBox1.Text.Length
        End If
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        If MsgBox("Opravdu chcete vymazat záznam programu a Kiss rádií?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Try
                vyber_radia.log_aktual = ""
                Dim sw As System.IO.StreamWriter = New System.IO.StreamWriter(My.Computer.FileSystem.CurrentDirectory & "/log.dat")
                sw.Write("")
                sw.Close()
                RichTextBox1.Text = ""
                MsgBox("Záznam programu a Kiss rádií úspěšně vymazán!", MsgBoxStyle.Information)
            Catch ex As Exception
                MsgBox("Chyba při zápisu záznamu!", MsgBoxStyle.Critical)
            End Try
        End If
    End Sub
End Class
