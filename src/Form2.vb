''' <summary>
''' The demo splash. Form1 stays disabled until the button raises demoOnly, and the 30 minutes of
''' the demo start counting from then.
''' </summary>
Public Class Form2
    Public Event demoOnly()

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        RaiseEvent demoOnly()
        Me.Close()
    End Sub
End Class
