Imports HomeSeer.PluginSdk

Module modMain
    ' HomeSeer's system, and whether its version is above 4.1.13; HSPI4.Initialize sets both.
    Public hs4 As IHsController
    Public VersionGreaterThan_4_1_13 As Boolean

    <STAThread>
    Public Sub Main(args As String())
        Application.Run(Start(args))
    End Sub

    ''' <summary>
    ''' Creates the plug-in and its main form and connects to HomeSeer on a background thread.
    ''' When HomeSeer lets go, frmTerminating is shown, then the main form is closed, which ends the program.
    ''' </summary>
    Public Function Start(args As String()) As belviTix
        Dim plugin As New HSPI4
        plugin.MainForm = New belviTix
        ' AutoRunScript's Invoke needs the form's handle.
        Dim handle As IntPtr = plugin.MainForm.Handle
        Dim host As New Threading.Thread(
            Sub()
                plugin.Connect(args)
                plugin.MainForm.Invoke(
                    Sub()
                        ' A dialog still open is closed first, so that closing the main form ends the program.
                        For Each dialog As Form In Application.OpenForms.Cast(Of Form).Where(Function(frm) frm.Modal).ToList()
                            dialog.Close()
                        Next
                        frmTerminating.Show()
                    End Sub)
                ' Long enough for a user to see it.
                Threading.Thread.Sleep(1000)
                plugin.MainForm.Invoke(Sub() plugin.MainForm.Close())
            End Sub)
        host.IsBackground = True
        host.Start()
        Return plugin.MainForm
    End Function

    ''' <summary>
    ''' HomeSeer's current ScriptingReferences (Config\settings.ini).
    ''' </summary>
    Public Function CurrentScriptingReferences() As String
        Return hs4.GetINISetting("Settings", "ScriptingReferences", "", "settings.ini")
    End Function
End Module
