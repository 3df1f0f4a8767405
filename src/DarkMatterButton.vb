'The project's own themed button, used for Open, Save and OK: a Button with a plain dark look.
Public Class DarkMatterButton
    Inherits Button

    Public Sub New()
        FlatStyle = FlatStyle.Flat
        BackColor = Color.FromArgb(30, 30, 30)
        ForeColor = Color.White
    End Sub
End Class
