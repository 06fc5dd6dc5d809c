<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ALTATOR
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
        Me.mbrMenu = New System.Windows.Forms.MenuStrip()
        Me.btnMember = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnMonitor = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnActivity = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnClass = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnQuit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mbrMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'mbrMenu
        '
        Me.mbrMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnMember, Me.btnMonitor, Me.btnActivity, Me.btnClass, Me.btnQuit})
        Me.mbrMenu.Location = New System.Drawing.Point(0, 0)
        Me.mbrMenu.Name = "mbrMenu"
        Me.mbrMenu.Size = New System.Drawing.Size(752, 24)
        Me.mbrMenu.TabIndex = 0
        Me.mbrMenu.Text = "MenuStrip1"
        '
        'btnMember
        '
        Me.btnMember.Name = "btnMember"
        Me.btnMember.Size = New System.Drawing.Size(68, 20)
        Me.btnMember.Text = "Adhérent"
        '
        'btnMonitor
        '
        Me.btnMonitor.Name = "btnMonitor"
        Me.btnMonitor.Size = New System.Drawing.Size(68, 20)
        Me.btnMonitor.Text = "Moniteur"
        '
        'btnActivity
        '
        Me.btnActivity.Name = "btnActivity"
        Me.btnActivity.Size = New System.Drawing.Size(59, 20)
        Me.btnActivity.Text = "Activité"
        '
        'btnClass
        '
        Me.btnClass.Name = "btnClass"
        Me.btnClass.Size = New System.Drawing.Size(50, 20)
        Me.btnClass.Text = "Cours"
        '
        'btnQuit
        '
        Me.btnQuit.Name = "btnQuit"
        Me.btnQuit.Size = New System.Drawing.Size(56, 20)
        Me.btnQuit.Text = "Quitter"
        '
        'ALTATOR
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(752, 474)
        Me.Controls.Add(Me.mbrMenu)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.mbrMenu
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(768, 512)
        Me.MinimumSize = New System.Drawing.Size(768, 512)
        Me.Name = "ALTATOR"
        Me.RightToLeftLayout = True
        Me.Text = "ALTATOR"
        Me.mbrMenu.ResumeLayout(False)
        Me.mbrMenu.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents mbrMenu As System.Windows.Forms.MenuStrip
    Friend WithEvents btnMember As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnMonitor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnActivity As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnClass As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnQuit As System.Windows.Forms.ToolStripMenuItem

End Class
