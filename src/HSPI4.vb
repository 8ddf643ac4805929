Imports HomeSeer.PluginSdk
Imports HomeSeer.Jui.Views

#Const LogIPC = False

Public Class HSPI4
    Inherits AbstractPlugin

    Public MainForm As belviTix

    Public Overrides ReadOnly Property Id As String
        Get
            Return "pelneDor"
        End Get
    End Property

    Public Overrides ReadOnly Property Name As String
        Get
            Return "pelneDor"
        End Get
    End Property

    Public Sub New
        'Do not call any HomeSeerAPI functions (e.g. GetStatusOnly(), RegisterGui, etc) in the New procedure.
        'HomeSeerAPI functions will fail if HomeSeer has not yet been started when this plugin is loaded.
        MyBase.New
        MyBase.LogDebug = True
    End Sub

    Private Sub InitializeSettingsPages

    End Sub

    Protected Overrides Sub Initialize()
        Console.WriteLine("Initialized")
        ' Reports a healthy status to the hub as soon as initialization runs; nothing here ever
        ' sets a failure status.
        Status = PluginStatus.Ok()
        hs4 = HomeSeerSystem
        VersionGreaterThan_4_1_13 = New Version(hs4.Version()) > New Version(4, 1, 13, 0)
        ' Check for PluginSDK during Startup, on the UI thread, without holding up HomeSeer.
        If My.Settings.CheckScriptingReferences AndAlso Not CurrentScriptingReferences().ToUpper.Contains("PLUGINSDK") Then
            MainForm.BeginInvoke(New MethodInvoker(AddressOf MainForm.ShowScriptingReference))
        End If

    End Sub
    Protected Overrides Function OnSettingChange(pageId As String, currentView As AbstractView, changedView As AbstractView) As Boolean
        ' Returning True accepts every settings change as it stands.
        Return True
    End Function

    Protected Overrides Sub BeforeReturnStatus()

    End Sub

    Public Overrides Function PostBackProc(page As String, data As String, user As String, userRights As Integer) As String

        Return ""

    End Function


    Public Function GetSampleSelectList() As String
        Return ""

    End Function

    Public Delegate Sub delAutoScriptEvent(parms As String)
    Public Function AutoRunScript(parm1 As Object) As Object
        ' Invoke runs AutoScriptEvent on the form's UI thread and blocks until it returns.
        ' MainForm must be assigned and its handle created first, and parm1 must not be Nothing,
        ' or this call throws.
        MainForm.Invoke(New delAutoScriptEvent(AddressOf MainForm.AutoScriptEvent), parm1.ToString)
        Return Nothing
    End Function

    ''' <summary>
    ''' numTriggerOptions is not used; the list returned is always empty.
    ''' </summary>
    Public Function GetTriggerOptionsHtml(ByVal numTriggerOptions As Integer) As List(Of String)

        Return New List(Of String)

    End Function

End Class
