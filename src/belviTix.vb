Public Class belviTix

    ''' <summary>
    ''' Shows the parms of each AutoRunScript call that HomeSeer made.
    ''' </summary>
    Public Sub AutoScriptEvent(parms As String)
        lstEvents.Items.Add(parms)
    End Sub

End Class
