<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class belviTix
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lstEvents = New System.Windows.Forms.ListBox()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.mnuScriptingReferences = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDebugSettings = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHomeSeerHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lstEvents
        '
        Me.lstEvents.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstEvents.Name = "lstEvents"
        Me.lstEvents.TabIndex = 0
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuScriptingReferences, Me.mnuDebugSettings, Me.mnuHomeSeerHelp})
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.TabIndex = 1
        '
        'mnuScriptingReferences
        '
        Me.mnuScriptingReferences.Name = "mnuScriptingReferences"
        Me.mnuScriptingReferences.Text = "Scripting References"
        '
        'mnuDebugSettings
        '
        Me.mnuDebugSettings.Name = "mnuDebugSettings"
        Me.mnuDebugSettings.Text = "Debug Logging"
        '
        'mnuHomeSeerHelp
        '
        Me.mnuHomeSeerHelp.Name = "mnuHomeSeerHelp"
        Me.mnuHomeSeerHelp.Text = "HomeSeer Help"
        '
        'belviTix
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(530, 300)
        Me.Controls.Add(Me.lstEvents)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "belviTix"
        Me.Text = "pelneDor"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lstEvents As System.Windows.Forms.ListBox
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuScriptingReferences As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDebugSettings As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHomeSeerHelp As System.Windows.Forms.ToolStripMenuItem
End Class
