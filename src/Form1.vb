''' <summary>
''' Startup form that, once shown, opens Form2 and hides itself.
''' </summary>
Public Class Form1
    Inherits Form
    Private Sub Form1_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        Form2.Show()
        Hide()
    End Sub
End Class
