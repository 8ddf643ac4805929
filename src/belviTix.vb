Public Class belviTix

    ''' <summary>
    ''' Shows the parms of each AutoRunScript call that HomeSeer made.
    ''' </summary>
    Public Sub AutoScriptEvent(parms As String)
        lstEvents.Items.Add(parms)
    End Sub

    ''' <summary>
    ''' Opens frmScriptingReference with HomeSeer's current ScriptingReferences.
    ''' </summary>
    Public Sub ShowScriptingReference()
        Using frm As New frmScriptingReference
            frm.txtCurrentScriptingReference.Text = CurrentScriptingReferences()
            frm.ShowDialog(Me)
        End Using
    End Sub

    Private Sub mnuScriptingReferences_Click(sender As Object, e As EventArgs) Handles mnuScriptingReferences.Click
        ShowScriptingReference()
    End Sub

    Private Sub mnuDebugSettings_Click(sender As Object, e As EventArgs) Handles mnuDebugSettings.Click
        Using frm As New frmDebugSettings
            frm.chkEnableDebugLog.Checked = My.Settings.DebugLoggingEnabled
            frm.txtDebugLogPath.Text = My.Settings.DebugLogPath
            frm.ShowDialog(Me)
        End Using
    End Sub

    ''' <summary>
    ''' Opens HomeSeer's help at the port typed into frmWebPort; HomeSeer runs on this machine.
    ''' </summary>
    Private Sub mnuHomeSeerHelp_Click(sender As Object, e As EventArgs) Handles mnuHomeSeerHelp.Click
        Using frm As New frmWebPort
            frm.ShowDialog(Me)
            Dim url As String = "http://localhost:" & frm.txtPort.Text.Trim & "/WebHelp/HomeSeer.htm"
            Try
                Process.Start(url)
            Catch ex As System.ComponentModel.Win32Exception
                ' Mono cannot open a URL by itself: the desktop's opener takes it.
                Process.Start("xdg-open", url)
            End Try
        End Using
    End Sub

End Class
