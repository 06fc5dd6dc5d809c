<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class winMember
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
        Me.tbxName = New System.Windows.Forms.TextBox()
        Me.lblName = New System.Windows.Forms.Label()
        Me.lblSurname = New System.Windows.Forms.Label()
        Me.tbxSurname = New System.Windows.Forms.TextBox()
        Me.lblDateOfBirth = New System.Windows.Forms.Label()
        Me.tbxDateOfBirth = New System.Windows.Forms.TextBox()
        Me.lblPhone = New System.Windows.Forms.Label()
        Me.tbxTelephone = New System.Windows.Forms.TextBox()
        Me.lblEmail = New System.Windows.Forms.Label()
        Me.tbxMail = New System.Windows.Forms.TextBox()
        Me.btnDeleteMember = New System.Windows.Forms.Button()
        Me.btnNewMember = New System.Windows.Forms.Button()
        Me.dgvMembers = New System.Windows.Forms.DataGridView()
        Me.lblCity = New System.Windows.Forms.Label()
        Me.tbxCity = New System.Windows.Forms.TextBox()
        Me.btnModify = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        CType(Me.dgvMembers, System.ComponentModel.ISupportInitialize).BeginInit()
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
        'tbxName
        '
        Me.tbxName.Location = New System.Drawing.Point(453, 12)
        Me.tbxName.Name = "tbxName"
        Me.tbxName.Size = New System.Drawing.Size(287, 20)
        Me.tbxName.TabIndex = 4
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.Location = New System.Drawing.Point(291, 12)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(29, 13)
        Me.lblName.TabIndex = 5
        Me.lblName.Text = "Nom"
        '
        'lblSurname
        '
        Me.lblSurname.AutoSize = True
        Me.lblSurname.Location = New System.Drawing.Point(291, 38)
        Me.lblSurname.Name = "lblSurname"
        Me.lblSurname.Size = New System.Drawing.Size(43, 13)
        Me.lblSurname.TabIndex = 8
        Me.lblSurname.Text = "Prénom"
        '
        'tbxSurname
        '
        Me.tbxSurname.Location = New System.Drawing.Point(453, 38)
        Me.tbxSurname.Name = "tbxSurname"
        Me.tbxSurname.Size = New System.Drawing.Size(287, 20)
        Me.tbxSurname.TabIndex = 7
        '
        'lblDateOfBirth
        '
        Me.lblDateOfBirth.AutoSize = True
        Me.lblDateOfBirth.Location = New System.Drawing.Point(291, 64)
        Me.lblDateOfBirth.Name = "lblDateOfBirth"
        Me.lblDateOfBirth.Size = New System.Drawing.Size(96, 13)
        Me.lblDateOfBirth.TabIndex = 10
        Me.lblDateOfBirth.Text = "Date de naissance"
        '
        'tbxDateOfBirth
        '
        Me.tbxDateOfBirth.Location = New System.Drawing.Point(453, 64)
        Me.tbxDateOfBirth.Name = "tbxDateOfBirth"
        Me.tbxDateOfBirth.Size = New System.Drawing.Size(287, 20)
        Me.tbxDateOfBirth.TabIndex = 9
        '
        'lblPhone
        '
        Me.lblPhone.AutoSize = True
        Me.lblPhone.Location = New System.Drawing.Point(291, 90)
        Me.lblPhone.Name = "lblPhone"
        Me.lblPhone.Size = New System.Drawing.Size(58, 13)
        Me.lblPhone.TabIndex = 12
        Me.lblPhone.Text = "Téléphone"
        '
        'tbxTelephone
        '
        Me.tbxTelephone.Location = New System.Drawing.Point(453, 90)
        Me.tbxTelephone.Name = "tbxTelephone"
        Me.tbxTelephone.Size = New System.Drawing.Size(287, 20)
        Me.tbxTelephone.TabIndex = 11
        '
        'lblEmail
        '
        Me.lblEmail.AutoSize = True
        Me.lblEmail.Location = New System.Drawing.Point(291, 116)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Size = New System.Drawing.Size(159, 13)
        Me.lblEmail.TabIndex = 14
        Me.lblEmail.Text = "Adresse de courrier électronique"
        '
        'tbxMail
        '
        Me.tbxMail.Location = New System.Drawing.Point(453, 116)
        Me.tbxMail.Name = "tbxMail"
        Me.tbxMail.Size = New System.Drawing.Size(287, 20)
        Me.tbxMail.TabIndex = 13
        '
        'btnDeleteMember
        '
        Me.btnDeleteMember.Location = New System.Drawing.Point(15, 417)
        Me.btnDeleteMember.Name = "btnDeleteMember"
        Me.btnDeleteMember.Size = New System.Drawing.Size(135, 23)
        Me.btnDeleteMember.TabIndex = 16
        Me.btnDeleteMember.Text = "Supprimer"
        Me.btnDeleteMember.UseVisualStyleBackColor = True
        '
        'btnNewMember
        '
        Me.btnNewMember.Location = New System.Drawing.Point(153, 417)
        Me.btnNewMember.Name = "btnNewMember"
        Me.btnNewMember.Size = New System.Drawing.Size(132, 23)
        Me.btnNewMember.TabIndex = 15
        Me.btnNewMember.Text = "Ajouter"
        Me.btnNewMember.UseVisualStyleBackColor = True
        '
        'dgvMembers
        '
        Me.dgvMembers.AllowUserToAddRows = False
        Me.dgvMembers.AllowUserToDeleteRows = False
        Me.dgvMembers.AllowUserToResizeColumns = False
        Me.dgvMembers.AllowUserToResizeRows = False
        Me.dgvMembers.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvMembers.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvMembers.ColumnHeadersVisible = False
        Me.dgvMembers.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.dgvMembers.Location = New System.Drawing.Point(15, 12)
        Me.dgvMembers.Name = "dgvMembers"
        Me.dgvMembers.ReadOnly = True
        Me.dgvMembers.RowHeadersVisible = False
        Me.dgvMembers.ShowEditingIcon = False
        Me.dgvMembers.ShowRowErrors = False
        Me.dgvMembers.Size = New System.Drawing.Size(270, 399)
        Me.dgvMembers.TabIndex = 17
        '
        'lblCity
        '
        Me.lblCity.AutoSize = True
        Me.lblCity.Location = New System.Drawing.Point(291, 142)
        Me.lblCity.Name = "lblCity"
        Me.lblCity.Size = New System.Drawing.Size(26, 13)
        Me.lblCity.TabIndex = 19
        Me.lblCity.Text = "Ville"
        '
        'tbxCity
        '
        Me.tbxCity.Location = New System.Drawing.Point(453, 142)
        Me.tbxCity.Name = "tbxCity"
        Me.tbxCity.Size = New System.Drawing.Size(287, 20)
        Me.tbxCity.TabIndex = 18
        '
        'btnModify
        '
        Me.btnModify.Location = New System.Drawing.Point(584, 417)
        Me.btnModify.Name = "btnModify"
        Me.btnModify.Size = New System.Drawing.Size(75, 23)
        Me.btnModify.TabIndex = 20
        Me.btnModify.Text = "Modifier"
        Me.btnModify.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(584, 417)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 21
        Me.btnOK.Text = "Valider"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(153, 417)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(132, 23)
        Me.btnSave.TabIndex = 22
        Me.btnSave.Text = "Enregistrer"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'winMember
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(752, 474)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnModify)
        Me.Controls.Add(Me.lblCity)
        Me.Controls.Add(Me.tbxCity)
        Me.Controls.Add(Me.dgvMembers)
        Me.Controls.Add(Me.btnDeleteMember)
        Me.Controls.Add(Me.btnNewMember)
        Me.Controls.Add(Me.lblEmail)
        Me.Controls.Add(Me.tbxMail)
        Me.Controls.Add(Me.lblPhone)
        Me.Controls.Add(Me.tbxTelephone)
        Me.Controls.Add(Me.lblDateOfBirth)
        Me.Controls.Add(Me.tbxDateOfBirth)
        Me.Controls.Add(Me.lblSurname)
        Me.Controls.Add(Me.tbxSurname)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.tbxName)
        Me.Controls.Add(Me.btnCancel)
        Me.Name = "winMember"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Adhérents"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.dgvMembers, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents tbxName As System.Windows.Forms.TextBox
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents lblSurname As System.Windows.Forms.Label
    Friend WithEvents tbxSurname As System.Windows.Forms.TextBox
    Friend WithEvents lblDateOfBirth As System.Windows.Forms.Label
    Friend WithEvents tbxDateOfBirth As System.Windows.Forms.TextBox
    Friend WithEvents lblPhone As System.Windows.Forms.Label
    Friend WithEvents tbxTelephone As System.Windows.Forms.TextBox
    Friend WithEvents lblEmail As System.Windows.Forms.Label
    Friend WithEvents tbxMail As System.Windows.Forms.TextBox
    Friend WithEvents btnDeleteMember As System.Windows.Forms.Button
    Friend WithEvents btnNewMember As System.Windows.Forms.Button
    Friend WithEvents dgvMembers As System.Windows.Forms.DataGridView
    Friend WithEvents lblCity As System.Windows.Forms.Label
    Friend WithEvents tbxCity As System.Windows.Forms.TextBox
    Friend WithEvents btnModify As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
End Class
