''' <summary>
''' Form whose closing ends the whole application unless the public zavrit flag is True.
''' </summary>
Public Class nacitani
    Public zavrit = False
    Private Sub nacitani_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If zavrit = True Then e.Cancel = False Else End
    End Sub

    Private Sub nacitani_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub
End Class
