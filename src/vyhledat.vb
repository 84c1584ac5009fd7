''' <summary>
''' Turns the interpret and skladba fields into an escaped search query and opens it on the site
''' chosen in ComboBox1. Both fields must be set before the form loads, because vyhledat_Load runs
''' nacist_skladbu, which builds hledat and fills the labels. Button1 then uses hledat and closes
''' the form.
''' </summary>
Public Class vyhledat
    Public interpret As String
    Public skladba As String
    Public hledat As String
    Public Function nacist_skladbu()
        skladba = skladba.Replace("- novinka", "")
        hledat = ""
        If interpret <> "Neznámý" Then
            ' With interpret "X" and skladba "Y", hledat becomes "X - Y". For "Neznámý" it is just
            ' "Y".
            hledat = interpret + " - "
        End If
        hledat += skladba
        ' Escapes "%" first, then "&", "+" and "#", so none of them ends or changes the query.
        hledat = hledat.Replace("%", "%25").Replace("&", "%26").Replace("+", "%2B").Replace("#", "%23")
        Label1.Text = "Interpret: " + interpret
        Label2.Text = "Skladba: " + skladba
        Return Nothing
    End Function
    Private Sub vyhledat_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ComboBox1.SelectedIndex = 0
        nacist_skladbu()
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        If ComboBox1.SelectedIndex = 0 Then 'yt
            Process.Start("http://www.youtube.com/results?search_query=" + hledat)
        ElseIf ComboBox1.SelectedIndex = 1 Then 'uloz
            Process.Start("http://www.uloz.to/hledej/?media=music&type=ratings__desc&q=" + hledat)
        ElseIf ComboBox1.SelectedIndex = 2 Then 'karaoketexty
            Process.Start("http://www.karaoketexty.cz/search?q=" + hledat)
        End If
        ' This runs even when the index matched no branch, so the form closes without opening a
        ' page.
        Me.Close()
    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

End Class
