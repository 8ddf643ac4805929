' Stand-in for HomeSeer's IHsController: the members of HomeSeer's system that the plug-in calls.
Public Interface IHsController
    Sub SaveINISetting(section As String, key As String, value As String, fileName As String)
    Function GetINISetting(section As String, key As String, defaultValue As String, fileName As String) As String
    Function Version() As String
End Interface
