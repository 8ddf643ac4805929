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
        Me.SuspendLayout()
        '
        'lstEvents
        '
        Me.lstEvents.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstEvents.Name = "lstEvents"
        Me.lstEvents.TabIndex = 0
        '
        'belviTix
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(530, 300)
        Me.Controls.Add(Me.lstEvents)
        Me.Name = "belviTix"
        Me.Text = "pelneDor"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lstEvents As System.Windows.Forms.ListBox
End Class
