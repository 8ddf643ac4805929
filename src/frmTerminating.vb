''' <summary>
''' Defines a form whose Load handler is empty, so it has no behaviour of its own.
''' </summary>
Public Class frmTerminating

    Private Sub frmTerminating_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
