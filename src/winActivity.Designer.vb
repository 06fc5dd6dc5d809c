<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class winActivity
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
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

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnNewActivity = New System.Windows.Forms.Button()
        Me.tbxName = New System.Windows.Forms.TextBox()
        Me.lblName = New System.Windows.Forms.Label()
        Me.btnDeleteActivity = New System.Windows.Forms.Button()
        Me.dgvActivities = New System.Windows.Forms.DataGridView()
        CType(Me.dgvActivities, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(665, 417)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Annuler"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnNewActivity
        '
        Me.btnNewActivity.Location = New System.Drawing.Point(153, 417)
        Me.btnNewActivity.Name = "btnNewActivity"
        Me.btnNewActivity.Size = New System.Drawing.Size(132, 23)
        Me.btnNewActivity.TabIndex = 6
        Me.btnNewActivity.Text = "Ajouter"
        Me.btnNewActivity.UseVisualStyleBackColor = True
        '
        'tbxName
        '
        Me.tbxName.Location = New System.Drawing.Point(331, 12)
        Me.tbxName.MaxLength = 20
        Me.tbxName.Name = "tbxName"
        Me.tbxName.Size = New System.Drawing.Size(409, 20)
        Me.tbxName.TabIndex = 4
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.Location = New System.Drawing.Point(288, 15)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(37, 13)
        Me.lblName.TabIndex = 5
        Me.lblName.Text = "Libellé"
        '
        'btnDeleteActivity
        '
        Me.btnDeleteActivity.Location = New System.Drawing.Point(12, 417)
        Me.btnDeleteActivity.Name = "btnDeleteActivity"
        Me.btnDeleteActivity.Size = New System.Drawing.Size(135, 23)
        Me.btnDeleteActivity.TabIndex = 7
        Me.btnDeleteActivity.Text = "Supprimer"
        Me.btnDeleteActivity.UseVisualStyleBackColor = True
        '
        'dgvActivities
        '
        Me.dgvActivities.AllowUserToAddRows = False
        Me.dgvActivities.AllowUserToDeleteRows = False
        Me.dgvActivities.AllowUserToResizeColumns = False
        Me.dgvActivities.AllowUserToResizeRows = False
        Me.dgvActivities.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvActivities.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvActivities.ColumnHeadersVisible = False
        Me.dgvActivities.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.dgvActivities.Location = New System.Drawing.Point(12, 12)
        Me.dgvActivities.Name = "dgvActivities"
        Me.dgvActivities.ReadOnly = True
        Me.dgvActivities.RowHeadersVisible = False
        Me.dgvActivities.ShowEditingIcon = False
        Me.dgvActivities.ShowRowErrors = False
        Me.dgvActivities.Size = New System.Drawing.Size(270, 399)
        Me.dgvActivities.TabIndex = 8
        '
        'winActivity
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(752, 474)
        Me.ControlBox = False
        Me.Controls.Add(Me.dgvActivities)
        Me.Controls.Add(Me.btnDeleteActivity)
        Me.Controls.Add(Me.btnNewActivity)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.tbxName)
        Me.Controls.Add(Me.btnCancel)
        Me.Name = "winActivity"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Activités"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.dgvActivities, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnNewActivity As System.Windows.Forms.Button
    Friend WithEvents tbxName As System.Windows.Forms.TextBox
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents btnDeleteActivity As System.Windows.Forms.Button
    Friend WithEvents dgvActivities As System.Windows.Forms.DataGridView
End Class
