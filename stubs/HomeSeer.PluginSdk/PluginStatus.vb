' Stand-in for HomeSeer's PluginStatus: the status a plug-in reports to HomeSeer.
Public Class PluginStatus
    Private ReadOnly _text As String

    Private Sub New(text As String)
        _text = text
    End Sub

    Public Shared Function Ok() As PluginStatus
        Return New PluginStatus("OK")
    End Function

    Public Overrides Function ToString() As String
        Return _text
    End Function
End Class
