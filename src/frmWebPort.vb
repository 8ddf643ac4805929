''' <summary>
''' Defines a form whose only behaviour is closing itself when Button1 is clicked.
''' </summary>
Public Class frmWebPort

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
