<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_SMTP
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
        Me.Lbl_Server = New System.Windows.Forms.Label()
        Me.TxtBx_Server = New System.Windows.Forms.TextBox()
        Me.Lbl_Port = New System.Windows.Forms.Label()
        Me.TxtBx_Port = New System.Windows.Forms.TextBox()
        Me.Lbl_User = New System.Windows.Forms.Label()
        Me.TxtBx_User = New System.Windows.Forms.TextBox()
        Me.Lbl_Password = New System.Windows.Forms.Label()
        Me.TxtBx_Password = New System.Windows.Forms.TextBox()
        Me.Bttn_Valider = New System.Windows.Forms.Button()
        Me.Bttn_Cancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Lbl_Server
        '
        Me.Lbl_Server.AutoSize = True
        Me.Lbl_Server.Location = New System.Drawing.Point(12, 15)
        Me.Lbl_Server.Name = "Lbl_Server"
        Me.Lbl_Server.Text = "Serveur SMTP"
        '
        'TxtBx_Server
        '
        Me.TxtBx_Server.Location = New System.Drawing.Point(130, 12)
        Me.TxtBx_Server.Name = "TxtBx_Server"
        Me.TxtBx_Server.Size = New System.Drawing.Size(200, 20)
        Me.TxtBx_Server.TabIndex = 0
        '
        'Lbl_Port
        '
        Me.Lbl_Port.AutoSize = True
        Me.Lbl_Port.Location = New System.Drawing.Point(12, 45)
        Me.Lbl_Port.Name = "Lbl_Port"
        Me.Lbl_Port.Text = "Port"
        '
        'TxtBx_Port
        '
        Me.TxtBx_Port.Location = New System.Drawing.Point(130, 42)
        Me.TxtBx_Port.Name = "TxtBx_Port"
        Me.TxtBx_Port.Size = New System.Drawing.Size(200, 20)
        Me.TxtBx_Port.TabIndex = 1
        '
        'Lbl_User
        '
        Me.Lbl_User.AutoSize = True
        Me.Lbl_User.Location = New System.Drawing.Point(12, 75)
        Me.Lbl_User.Name = "Lbl_User"
        Me.Lbl_User.Text = "Adresse e-mail"
        '
        'TxtBx_User
        '
        Me.TxtBx_User.Location = New System.Drawing.Point(130, 72)
        Me.TxtBx_User.Name = "TxtBx_User"
        Me.TxtBx_User.Size = New System.Drawing.Size(200, 20)
        Me.TxtBx_User.TabIndex = 2
        '
        'Lbl_Password
        '
        Me.Lbl_Password.AutoSize = True
        Me.Lbl_Password.Location = New System.Drawing.Point(12, 105)
        Me.Lbl_Password.Name = "Lbl_Password"
        Me.Lbl_Password.Text = "Mot de passe"
        '
        'TxtBx_Password
        '
        Me.TxtBx_Password.Location = New System.Drawing.Point(130, 102)
        Me.TxtBx_Password.Name = "TxtBx_Password"
        Me.TxtBx_Password.Size = New System.Drawing.Size(200, 20)
        Me.TxtBx_Password.TabIndex = 3
        Me.TxtBx_Password.UseSystemPasswordChar = True
        '
        'Bttn_Valider
        '
        Me.Bttn_Valider.Location = New System.Drawing.Point(255, 140)
        Me.Bttn_Valider.Name = "Bttn_Valider"
        Me.Bttn_Valider.Size = New System.Drawing.Size(75, 23)
        Me.Bttn_Valider.TabIndex = 4
        Me.Bttn_Valider.Text = "Valider"
        Me.Bttn_Valider.UseVisualStyleBackColor = True
        '
        'Bttn_Cancel
        '
        Me.Bttn_Cancel.Location = New System.Drawing.Point(12, 140)
        Me.Bttn_Cancel.Name = "Bttn_Cancel"
        Me.Bttn_Cancel.Size = New System.Drawing.Size(75, 23)
        Me.Bttn_Cancel.TabIndex = 5
        Me.Bttn_Cancel.Text = "Annuler"
        Me.Bttn_Cancel.UseVisualStyleBackColor = True
        '
        'Frm_SMTP
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(345, 175)
        Me.Controls.Add(Me.Lbl_Server)
        Me.Controls.Add(Me.TxtBx_Server)
        Me.Controls.Add(Me.Lbl_Port)
        Me.Controls.Add(Me.TxtBx_Port)
        Me.Controls.Add(Me.Lbl_User)
        Me.Controls.Add(Me.TxtBx_User)
        Me.Controls.Add(Me.Lbl_Password)
        Me.Controls.Add(Me.TxtBx_Password)
        Me.Controls.Add(Me.Bttn_Valider)
        Me.Controls.Add(Me.Bttn_Cancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_SMTP"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Configuration serveur SMTP"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Lbl_Server As System.Windows.Forms.Label
    Friend WithEvents TxtBx_Server As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_Port As System.Windows.Forms.Label
    Friend WithEvents TxtBx_Port As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_User As System.Windows.Forms.Label
    Friend WithEvents TxtBx_User As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_Password As System.Windows.Forms.Label
    Friend WithEvents TxtBx_Password As System.Windows.Forms.TextBox
    Friend WithEvents Bttn_Valider As System.Windows.Forms.Button
    Friend WithEvents Bttn_Cancel As System.Windows.Forms.Button
End Class
