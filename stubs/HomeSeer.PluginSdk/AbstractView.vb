' Stand-in for HomeSeer's HomeSeer.Jui.Views.AbstractView: only the type that the plug-in's
' OnSettingChange names. HomeSeer's settings pages are not rebuilt.
Namespace Global.HomeSeer.Jui.Views
    Public MustInherit Class AbstractView
    End Class
End Namespace
