' Defines a HomeSeer plug-in built on the SDK's AbstractPlugin. It reports an Ok status when
' initialized, accepts every settings change and answers page postbacks with an empty string.
' AutoRunScript is the entry point that forwards a parameter, as text, to the main form's
' AutoScriptEvent, so MainForm must be assigned before that call.
Imports HomeSeer.PluginSdk

Public Class HSPI
    Inherits HomeSeer.PluginSdk.AbstractPlugin
    ''' <summary>
    ''' Target of AutoRunScript's Invoke; it is Nothing until other code assigns it.
    ''' </summary>
    Public MainForm As belviTix
    Public Delegate Sub delAutoScriptEvent(parms As String)
    ''' <summary>
    ''' Id and Name both return "pelneDor"; the controller identifies the plug-in by Id.
    ''' </summary>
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
    Public Sub New()
        'Enable LogDebug by default. Users may disable after installing if desired.
        LogDebug = True
    End Sub

    Private Sub InitializeSettingsPages()
    End Sub
    Protected Overrides Sub Initialize()
        Console.WriteLine("HSPI.Initialize Method Called")
        Status = PluginStatus.Ok()
    End Sub

    Protected Overrides Function OnSettingChange(pageId As String, currentView As HomeSeer.Jui.Views.AbstractView, changedView As HomeSeer.Jui.Views.AbstractView) As Boolean
        ' Returning True accepts every change without checking the new view.
        Return True
    End Function

    Protected Overrides Sub BeforeReturnStatus()
    End Sub

    Public Overrides Function PostBackProc(page As String, data As String, user As String, userRights As Integer) As String
        Return ""
    End Function

    Public Function AutoRunScript(parm1 As Object) As Object
        ' Invoke runs the handler synchronously on the thread that owns the form and waits for it
        ' to finish. A Nothing parm1 fails at ToString before the form is reached.
        MainForm.Invoke(New delAutoScriptEvent(AddressOf MainForm.AutoScriptEvent), parm1.ToString)
        Return Nothing
    End Function

End Class
