<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmScriptingReference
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtCurrentScriptingReference = New System.Windows.Forms.TextBox()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnPluginSDK = New System.Windows.Forms.Button()
        Me.btnRewrite = New System.Windows.Forms.Button()
        Me.chkCheckAtStartup = New System.Windows.Forms.CheckBox()
        Me.lblPluginSDKRefNotFound = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnGlobalMethods = New System.Windows.Forms.Button()
        Me.btnSQLite = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(13, 157)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(474, 25)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Current ScriptingReferences (Config\settings.ini)"
        '
        'txtCurrentScriptingReference
        '
        Me.txtCurrentScriptingReference.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCurrentScriptingReference.Location = New System.Drawing.Point(18, 186)
        Me.txtCurrentScriptingReference.Multiline = True
        Me.txtCurrentScriptingReference.Name = "txtCurrentScriptingReference"
        Me.txtCurrentScriptingReference.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtCurrentScriptingReference.Size = New System.Drawing.Size(1245, 107)
        Me.txtCurrentScriptingReference.TabIndex = 1
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(1067, 429)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(188, 44)
        Me.btnClose.TabIndex = 2
        Me.btnClose.Text = "CLOSE"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Location = New System.Drawing.Point(13, 70)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(1229, 58)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "You can manually edit the Current ScriptingReferences below or use one of the Add" &
    " buttons to add a reference.  Then, click REPLACE or CLOSE."
        '
        'btnPluginSDK
        '
        Me.btnPluginSDK.Location = New System.Drawing.Point(18, 311)
        Me.btnPluginSDK.Name = "btnPluginSDK"
        Me.btnPluginSDK.Size = New System.Drawing.Size(278, 44)
        Me.btnPluginSDK.TabIndex = 4
        Me.btnPluginSDK.Text = "Add PluginSDK"
        Me.btnPluginSDK.UseVisualStyleBackColor = True
        '
        'btnRewrite
        '
        Me.btnRewrite.Location = New System.Drawing.Point(586, 429)
        Me.btnRewrite.Name = "btnRewrite"
        Me.btnRewrite.Size = New System.Drawing.Size(406, 44)
        Me.btnRewrite.TabIndex = 5
        Me.btnRewrite.Text = "REPLACE ScriptingReferences"
        Me.btnRewrite.UseVisualStyleBackColor = True
        '
        'chkCheckAtStartup
        '
        Me.chkCheckAtStartup.AutoSize = True
        Me.chkCheckAtStartup.Location = New System.Drawing.Point(26, 12)
        Me.chkCheckAtStartup.Name = "chkCheckAtStartup"
        Me.chkCheckAtStartup.Size = New System.Drawing.Size(386, 29)
        Me.chkCheckAtStartup.TabIndex = 6
        Me.chkCheckAtStartup.Text = "Check for PluginSDK during Startup"
        Me.chkCheckAtStartup.UseVisualStyleBackColor = True
        '
        'lblPluginSDKRefNotFound
        '
        Me.lblPluginSDKRefNotFound.AutoSize = True
        Me.lblPluginSDKRefNotFound.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.875!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPluginSDKRefNotFound.ForeColor = System.Drawing.Color.Red
        Me.lblPluginSDKRefNotFound.Location = New System.Drawing.Point(480, 16)
        Me.lblPluginSDKRefNotFound.Name = "lblPluginSDKRefNotFound"
        Me.lblPluginSDKRefNotFound.Size = New System.Drawing.Size(387, 25)
        Me.lblPluginSDKRefNotFound.TabIndex = 7
        Me.lblPluginSDKRefNotFound.Text = "No Current Reference to PlugInSDK"
        Me.lblPluginSDKRefNotFound.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.875!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(1007, 439)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(45, 25)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "OR"
        '
        'btnGlobalMethods
        '
        Me.btnGlobalMethods.Location = New System.Drawing.Point(18, 369)
        Me.btnGlobalMethods.Name = "btnGlobalMethods"
        Me.btnGlobalMethods.Size = New System.Drawing.Size(278, 44)
        Me.btnGlobalMethods.TabIndex = 9
        Me.btnGlobalMethods.Text = "Add elnoMex"
        Me.btnGlobalMethods.UseVisualStyleBackColor = True
        '
        'btnSQLite
        '
        Me.btnSQLite.Location = New System.Drawing.Point(18, 429)
        Me.btnSQLite.Name = "btnSQLite"
        Me.btnSQLite.Size = New System.Drawing.Size(278, 44)
        Me.btnSQLite.TabIndex = 10
        Me.btnSQLite.Text = "Add SQLite"
        Me.btnSQLite.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Red
        Me.Label4.Location = New System.Drawing.Point(302, 381)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(866, 25)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "If you add elnoMex, be sure to copy elnoMex.dll to the HS4 root" &
    " folder"
        '
        'frmScriptingReference
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(12.0!, 25.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(1275, 494)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.btnSQLite)
        Me.Controls.Add(Me.btnGlobalMethods)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblPluginSDKRefNotFound)
        Me.Controls.Add(Me.chkCheckAtStartup)
        Me.Controls.Add(Me.btnRewrite)
        Me.Controls.Add(Me.btnPluginSDK)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.txtCurrentScriptingReference)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmScriptingReference"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Edit settings.ini ScriptingReferences"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtCurrentScriptingReference As System.Windows.Forms.TextBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnPluginSDK As System.Windows.Forms.Button
    Friend WithEvents btnRewrite As System.Windows.Forms.Button
    Friend WithEvents chkCheckAtStartup As System.Windows.Forms.CheckBox
    Friend WithEvents lblPluginSDKRefNotFound As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnGlobalMethods As Button
    Friend WithEvents btnSQLite As Button
    Friend WithEvents Label4 As Label
End Class
