Imports System.Collections.Concurrent
Imports System.IO
Imports System.Threading
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Standard input for the HomeSeer stand-in: the lines a test adds, then end of input once adding completes.
Friend Class HomeSeerCalls
    Inherits TextReader
    Public ReadOnly Lines As New BlockingCollection(Of String)

    Public Overrides Function ReadLine() As String
        Dim line As String = Nothing
        Return If(Lines.TryTake(line, Timeout.Infinite), line, Nothing)
    End Function
End Class

Public Class ProgramTests
    Private ReadOnly calls As New HomeSeerCalls
    Private ReadOnly output As New StringWriter
    Private ReadOnly settings As pelneDor.My.MySettings = pelneDor.My.Settings

    Public Sub New()
        If Directory.Exists("Config") Then Directory.Delete("Config", True)
        hs4 = Nothing
        settings.Reset()
        Console.SetIn(calls)
        Console.SetOut(output)
    End Sub

    ' Pumps the UI thread's messages until done returns True.
    Private Shared Sub PumpUntil(done As Func(Of Boolean))
        Dim giveUp As Date = Date.Now.AddSeconds(20)
        Do Until done() OrElse Date.Now > giveUp
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
    End Sub

    ' Connects the plug-in to HomeSeer with no calls to make, which sets hs4.
    Private Sub ConnectWithoutCalls()
        calls.Lines.CompleteAdding()
        Call New HSPI4().Connect({})
    End Sub

    <Fact>
    Public Sub StartConnectsAndAutoRunScriptReachesTheMainWindowUntilHomeSeerShutsDown()
        settings.CheckScriptingReferences = False
        Dim form As belviTix = Start({})
        form.Show()
        calls.Lines.Add("AutoRunScript|hello")
        PumpUntil(Function() form.lstEvents.Items.Contains("hello"))
        Assert.Contains("pelneDor status: OK", output.ToString())
        Assert.Equal({"hello"}, form.lstEvents.Items.Cast(Of String))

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
            Call New HSPI4().Connect({})
            Assert.True(VersionGreaterThan_4_1_13)
        Finally
            Environment.SetEnvironmentVariable("HOMESEER_VERSION", Nothing)
        End Try
    End Sub

    <Fact>
    Public Sub ReplaceWritesTheTrimmedScriptingReferencesToSettingsIni()
        settings.CheckScriptingReferences = False
        ConnectWithoutCalls()
        Using frm As New frmScriptingReference
            frm.Show()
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
        settings.Reload()
        Assert.True(settings.DebugLoggingEnabled)
        Assert.Equal("/tmp/hs-debug.log", settings.DebugLogPath)
    End Sub
End Class
