Imports System.Collections.Concurrent
Imports System.IO
Imports System.Threading
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Standard input for the HomeSeer stand-in: the lines a test adds, then end of input once adding completes.
Friend Class HomeSeerCalls
    Inherits TextReader
    ''' <summary>
    ''' A test adds HomeSeer's calls here, one line each, and Connect's loop reads them through
    ''' Console.ReadLine.
    ''' </summary>
    Public ReadOnly Lines As New BlockingCollection(Of String)

    Public Overrides Function ReadLine() As String
        Dim line As String = Nothing
        ' TryTake with an infinite timeout blocks until a line arrives, and returns False only
        ' once CompleteAdding has been called and no lines remain; the Nothing returned then is
        ' end of input, so Connect's loop stops and Connect returns.
        Return If(Lines.TryTake(line, Timeout.Infinite), line, Nothing)
    End Function
End Class

Public Class ProgramTests
    Private ReadOnly calls As New HomeSeerCalls
    Private ReadOnly output As New StringWriter
    Private ReadOnly settings As pelneDor.My.MySettings = pelneDor.My.Settings

    ''' <summary>
    ''' Runs before each test, since xUnit builds a new instance per test: deleting Config makes
    ''' GetINISetting fall back to its default, and Console's input and output go to this test's own
    ''' calls and output. The tests share Console, hs4, My.Settings and the Config directory, which
    ''' is why parallel runs are disabled.
    ''' </summary>
    Public Sub New()
        If Directory.Exists("Config") Then Directory.Delete("Config", True)
        hs4 = Nothing
        settings.Reset()
        Console.SetIn(calls)
        Console.SetOut(output)
    End Sub

    ' Pumps the UI thread's messages until done returns True, or the time is up.
    Private Shared Sub PumpUntil(done As Func(Of Boolean), Optional milliseconds As Integer = 20000)
        Dim giveUp As Date = Date.Now.AddMilliseconds(milliseconds)
        ' Running out of time does not fail the test; the caller's assertions that follow do.
        Do Until done() OrElse Date.Now > giveUp
            ' The test thread never calls Application.Run, so the Invoke calls posted by Start's
            ' background thread and the timer ticks in DialogsDuring run only here.
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
    End Sub

    ' Runs action on the UI thread; each dialog that opens meanwhile is kept and closed.
    Private Shared Function DialogsDuring(action As Action) As List(Of Form)
        Dim dialogs As New List(Of Form)
        ' A Windows Forms timer ticks on this thread while messages are pumped, such as inside
        ' ShowDialog's modal loop or PumpUntil, so a dialog opened during action is closed and
        ' ShowDialog can return.
        Using closer As New System.Windows.Forms.Timer With {.Interval = 50}
            AddHandler closer.Tick,
                Sub()
                    ' ToList copies the forms first, because closing a form changes
                    ' Application.OpenForms.
                    For Each dialog As Form In Application.OpenForms.Cast(Of Form).Where(Function(frm) frm.Modal).ToList()
                        dialogs.Add(dialog)
                        dialog.Close()
                    Next
                End Sub
            closer.Start()
            action()
        End Using
        Return dialogs
    End Function

    ' Connects the plug-in to HomeSeer with no calls to make, which sets hs4.
    Private Sub ConnectWithoutCalls()
        ' With adding already complete, ReadLine returns Nothing at once, so Connect runs
        ' Initialize, prints the status and returns on this thread.
        calls.Lines.CompleteAdding()
        Call New HSPI4().Connect({})
    End Sub

    <Fact>
    Public Sub StartConnectsAndAutoRunScriptReachesTheMainWindowUntilHomeSeerShutsDown()
        settings.CheckScriptingReferences = False
        Dim form As belviTix = Start({})
        form.Show()
        ' Connect's loop calls AutoRunScript on Start's background thread; the line reaches the
        ' list only once the UI thread pumps, hence PumpUntil.
        calls.Lines.Add("AutoRunScript|hello")
        PumpUntil(Function() form.lstEvents.Items.Contains("hello"))
        Assert.Contains("pelneDor status: OK", output.ToString())
        Assert.Equal({"hello"}, form.lstEvents.Items.Cast(Of String))

        ' Ending input makes Connect return: Start's thread shows frmTerminating, waits one
        ' second, then closes the main form, leaving frmTerminating open for the test to close.
        calls.Lines.CompleteAdding()
        PumpUntil(Function() form.IsDisposed)
        Assert.True(form.IsDisposed)
        Dim terminating As frmTerminating = Application.OpenForms.OfType(Of frmTerminating).Single()
        terminating.Close()
    End Sub

    <Fact>
    Public Sub InitializeComparesHomeSeersVersionWith4_1_13()
        settings.CheckScriptingReferences = False
        Try
            Environment.SetEnvironmentVariable("HOMESEER_VERSION", "4.1.13.0")
            ConnectWithoutCalls()
            Assert.False(VersionGreaterThan_4_1_13)
            Environment.SetEnvironmentVariable("HOMESEER_VERSION", "4.1.14.0")
            ' Adding is still complete, so this second Connect also returns at once.
            Call New HSPI4().Connect({})
            Assert.True(VersionGreaterThan_4_1_13)
        Finally
            ' Nothing removes the variable, so later tests get Version's default of 4.2.0.0.
            Environment.SetEnvironmentVariable("HOMESEER_VERSION", Nothing)
        End Try
    End Sub

    <Fact>
    Public Sub ReplaceWritesTheTrimmedScriptingReferencesToSettingsIni()
        settings.CheckScriptingReferences = False
        ConnectWithoutCalls()
        Using frm As New frmScriptingReference
            frm.Show()
            ' Spaces are added around the text; the file is expected to hold it trimmed, in a new
            ' [Settings] section, since Config was deleted.
            frm.txtCurrentScriptingReference.Text = " PluginSdk;bin\homeseer\PluginSdk.dll "
            frm.btnRewrite.PerformClick()
        End Using
        Assert.Equal({"[Settings]", "ScriptingReferences=PluginSdk;bin\homeseer\PluginSdk.dll"}, File.ReadAllLines("Config/settings.ini"))
    End Sub

    <Fact>
    Public Sub AddButtonsReplaceAnAlmostEmptyListAndAppendToAnother()
        Using frm As New frmScriptingReference
            frm.Show()
            frm.txtCurrentScriptingReference.Text = " x "
            frm.btnPluginSDK.PerformClick()
            Assert.Equal("PluginSdk;bin\homeseer\PluginSdk.dll", frm.txtCurrentScriptingReference.Text)
            frm.btnSQLite.PerformClick()
            frm.btnGlobalMethods.PerformClick()
            Assert.Equal("PluginSdk;bin\homeseer\PluginSdk.dll,System.Data.SQLite;bin\homeseer\System.Data.SQLite.dll,elnoMex;elnoMex.dll", frm.txtCurrentScriptingReference.Text)
        End Using
    End Sub

    <Fact>
    Public Sub DebugSettingsOkSavesMySettings()
        Using frm As New frmDebugSettings
            frm.Show()
            frm.chkEnableDebugLog.Checked = True
            frm.txtDebugLogPath.Text = "/tmp/hs-debug.log"
            frm.Button1.PerformClick()
        End Using
        ' Reload reads the stored values back, showing they were saved and not just set in memory.
        settings.Reload()
        Assert.True(settings.DebugLoggingEnabled)
        Assert.Equal("/tmp/hs-debug.log", settings.DebugLogPath)
    End Sub

    <Fact>
    Public Sub StartupOpensScriptingReferencesFilledFromSettingsIniOnlyWithoutPluginSdk()
        Directory.CreateDirectory("Config")
        ' Only the second string contains the lowercase "pluginsdk"; a dialog is expected just for
        ' the first, so the startup check must match PluginSdk in any case.
        For Each references As String In {"Foo;foo.dll", "foo;foo.dll,pluginsdk;bin\homeseer\PluginSdk.dll"}
            File.WriteAllLines("Config/settings.ini", {"[Settings]", "ScriptingReferences=" & references})
            ' Cleared so that the first pass's status line cannot satisfy the second pass's wait.
            output.GetStringBuilder().Clear()
            Dim form As belviTix = Nothing
            Dim dialogs As List(Of Form) = DialogsDuring(
                Sub()
                    form = Start({})
                    form.Show()
                    PumpUntil(Function() output.ToString().Contains("status: OK"))
                    ' A further half second lets a dialog that opens after the status line still
                    ' be caught.
                    PumpUntil(Function() False, 500)
                End Sub)
            If references.Contains("pluginsdk") Then
                Assert.Empty(dialogs)
            Else
                Assert.Equal("Foo;foo.dll", DirectCast(dialogs.Single(), frmScriptingReference).txtCurrentScriptingReference.Text)
            End If
            form.Close()
        Next
    End Sub

    <Fact>
    Public Sub DebugLoggingMenuShowsTheSavedSettings()
        settings.DebugLoggingEnabled = True
        settings.DebugLogPath = "/tmp/hs-debug.log"
        Using form As New belviTix
            form.Show()
            Dim dialog As frmDebugSettings = DialogsDuring(AddressOf form.mnuDebugSettings.PerformClick).Cast(Of frmDebugSettings).Single()
            Assert.True(dialog.chkEnableDebugLog.Checked)
            Assert.Equal("/tmp/hs-debug.log", dialog.txtDebugLogPath.Text)
        End Using
    End Sub
End Class
