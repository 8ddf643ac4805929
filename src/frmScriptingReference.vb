''' <summary>
''' A dialog for editing the ScriptingReferences setting. Buttons append fixed "name;path" entries
''' to the text box, separated by commas and skipping duplicates. The rewrite button saves the
''' trimmed text to settings.ini through hs4 and closes the dialog. A warning label is shown when
''' the text lacks "PLUGINSDK" and VersionGreaterThan_4_1_13 is false; this is rechecked on Enter
''' and MouseEnter. A check box stores the startup-check preference in My.Settings.
''' </summary>
Public Class frmScriptingReference

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnPluginSDK_Click(sender As Object, e As EventArgs) Handles btnPluginSDK.Click
        AddReferenceToTextBox("PluginSdk;bin\homeseer\PluginSdk.dll")
    End Sub

    Private Sub btnGlobalMethods_Click(sender As Object, e As EventArgs) Handles btnGlobalMethods.Click
        AddReferenceToTextBox("elnoMex;elnoMex.dll")
    End Sub

    Private Sub AddReferenceToTextBox(ByVal NewReference As String)
        Dim CurrentText As String = txtCurrentScriptingReference.Text.Trim
        ' Trimmed text shorter than two characters counts as empty, so it is replaced outright
        ' rather than given a leading comma.
        If CurrentText.Length < 2 Then
            txtCurrentScriptingReference.Text = NewReference
        Else
            ' The duplicate test is a case-insensitive substring match on the whole entry. For
            ' example, adding "PluginSdk;bin\homeseer\PluginSdk.dll" when the box holds
            ' "pluginsdk;BIN\homeseer\pluginsdk.dll" shows the message and leaves the text
            ' unchanged.
            If CurrentText.ToUpper.Contains(NewReference.ToUpper) Then
                MessageBox.Show(NewReference & vbCrLf & vbCrLf & "already exists in the current ScriptingReferences entry", "pelneDor", MessageBoxButtons.OK)
            Else
                txtCurrentScriptingReference.Text = CurrentText & "," & NewReference
            End If
        End If
    End Sub

    Private Sub frmScriptingReference_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        chkCheckAtStartup.Checked = My.Settings.CheckScriptingReferences
    End Sub

    Private Sub frmScriptingReference_Enter(sender As Object, e As EventArgs) Handles Me.Enter
        ' The label stays hidden whenever the reference is present; otherwise it appears only when
        ' VersionGreaterThan_4_1_13 is false.
        If txtCurrentScriptingReference.Text.ToUpper.Contains("PLUGINSDK") Then
            lblPluginSDKRefNotFound.Hide()
        Else
            If Not VersionGreaterThan_4_1_13 Then lblPluginSDKRefNotFound.Show()
        End If
    End Sub

    Private Sub frmScriptingReference_MouseEnter(sender As Object, e As EventArgs) Handles Me.MouseEnter
        If txtCurrentScriptingReference.Text.ToUpper.Contains("PLUGINSDK") Then
            lblPluginSDKRefNotFound.Hide()
        Else
            If Not VersionGreaterThan_4_1_13 Then lblPluginSDKRefNotFound.Show()
        End If
    End Sub

    Private Sub chkCheckAtStartup_CheckedChanged(sender As Object, e As EventArgs) Handles chkCheckAtStartup.CheckedChanged
        ' The value is saved on every toggle, so it persists even if the dialog is closed without
        ' rewriting.
        My.Settings.CheckScriptingReferences = chkCheckAtStartup.Checked
        My.Settings.Save()
    End Sub

    Private Sub btnRewrite_Click(sender As Object, e As EventArgs) Handles btnRewrite.Click
        Dim NewScriptingReference As String = txtCurrentScriptingReference.Text.Trim
        ' The trimmed text is written as typed to key ScriptingReferences in section Settings of
        ' settings.ini.
        hs4.SaveINISetting("Settings", "ScriptingReferences", NewScriptingReference, "settings.ini")
        Me.Close()
    End Sub

    Private Sub btnSQLite_Click(sender As Object, e As EventArgs) Handles btnSQLite.Click
        AddReferenceToTextBox("System.Data.SQLite;bin\homeseer\System.Data.SQLite.dll")
    End Sub
End Class
