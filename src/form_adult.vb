Public Class form_adult
End Class
