''' <summary>
''' Dialog whose Button2 only closes it, while Button1 first shows updater, hides vyber_radia, then
''' closes this dialog.
''' </summary>
Public Class new_ver

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        'bezpečný výstup
        Me.Close()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        'otevření updateru
        updater.Show()
        vyber_radia.Hide()
        Me.Close()

    End Sub
End Class
