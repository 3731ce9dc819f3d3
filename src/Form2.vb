''' <summary>
''' Shown by Start a new program. Form1.Timer2 closes it after 5 seconds.
''' </summary>
Public Class Form2
    Private Sub Form2_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        Form1.Timer2.Start()
    End Sub
End Class
