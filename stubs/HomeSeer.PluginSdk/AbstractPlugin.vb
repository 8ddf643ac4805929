' Stand-in for HomeSeer's AbstractPlugin, the base of a plug-in. HomeSeer itself is the host
' program and is not rebuilt: Connect plays its part in-process and plainly. It hands the plug-in
' an HsController, calls Initialize, prints the plug-in's Status, then takes HomeSeer's calls from
' standard input, one a line: the name of one of the plug-in's public functions, then its
' arguments, each after a "|" (AutoRunScript|hello). It calls the function and prints what it
' returns. End of input is HomeSeer shutting down: Connect returns.
Imports HomeSeer.Jui.Views

Public MustInherit Class AbstractPlugin
    Public MustOverride ReadOnly Property Id As String
    Public MustOverride ReadOnly Property Name As String
    Public Property LogDebug As Boolean
    Public Property Status As PluginStatus
    Public Property HomeSeerSystem As IHsController

    Protected MustOverride Sub Initialize()
    Protected MustOverride Function OnSettingChange(pageId As String, currentView As AbstractView, changedView As AbstractView) As Boolean
    Protected MustOverride Sub BeforeReturnStatus()
    Public MustOverride Function PostBackProc(page As String, data As String, user As String, userRights As Integer) As String

    Public Sub Connect(args As String())
        HomeSeerSystem = New HsController()
        Initialize()
        BeforeReturnStatus()
        Console.WriteLine(Name & " status: " & Status.ToString())
        Dim line As String = Console.ReadLine()
        Do Until line Is Nothing
            Dim parts As String() = line.Split("|"c)
            Try
                Console.WriteLine(If(CallByName(Me, parts(0).Trim(), CallType.Method, parts.Skip(1).Cast(Of Object).ToArray()), "Nothing"))
            Catch ex As Exception
                Console.WriteLine("Error: " & ex.Message)
            End Try
            line = Console.ReadLine()
        Loop
    End Sub
End Class
