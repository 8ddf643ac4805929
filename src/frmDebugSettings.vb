''' <summary>
''' Edits the debug-logging switch and log path, and writes both to the application's saved settings
''' before closing when the button is clicked.
''' </summary>
Public Class frmDebugSettings

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        My.Settings.DebugLoggingEnabled = chkEnableDebugLog.Checked
        My.Settings.DebugLogPath = txtDebugLogPath.Text
        My.Settings.Save()
        Close()
    End Sub

    Private Sub chkEnableDebugLog_CheckedChanged(sender As Object, e As EventArgs) Handles chkEnableDebugLog.CheckedChanged
        ' The path box and its label show only while logging is checked, but the button still
        ' saves whatever path text is left in the box.
        txtDebugLogPath.Visible = chkEnableDebugLog.Checked
        lblDebugLogPath.Visible = chkEnableDebugLog.Checked
    End Sub

End Class
