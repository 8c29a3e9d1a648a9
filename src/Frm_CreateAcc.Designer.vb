<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_CreateAcc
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_CreateAcc))
        Me.Lbl_compagny = New System.Windows.Forms.Label()
        Me.TxtBx_compagny = New System.Windows.Forms.TextBox()
        Me.Lbl_ville = New System.Windows.Forms.Label()
        Me.TxtBx_ville = New System.Windows.Forms.TextBox()
        Me.Lbl_zip = New System.Windows.Forms.Label()
        Me.TxtBx_zip = New System.Windows.Forms.TextBox()
        Me.Lbl_adress = New System.Windows.Forms.Label()
        Me.TxtBx_adress = New System.Windows.Forms.TextBox()
        Me.Lbl_contact = New System.Windows.Forms.Label()
        Me.TxtBx_contact = New System.Windows.Forms.TextBox()
        Me.Lbl_tel = New System.Windows.Forms.Label()
        Me.TxtBx_tel = New System.Windows.Forms.TextBox()
        Me.Lbl_max = New System.Windows.Forms.Label()
        Me.TxtBx_max = New System.Windows.Forms.TextBox()
        Me.Lbl_email = New System.Windows.Forms.Label()
        Me.TxtBx_email = New System.Windows.Forms.TextBox()
        Me.RdBt_OneShot = New System.Windows.Forms.RadioButton()
        Me.RdBtn_EnCompte = New System.Windows.Forms.RadioButton()
        Me.lbl_helpOneShot = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btn_CreateAccCancel = New System.Windows.Forms.Button()
        Me.Btn_Create = New System.Windows.Forms.Button()
        Me.MySqlConnection1 = New Devart.Data.MySql.MySqlConnection()
        Me.SuspendLayout()
        '
        'Lbl_compagny
        '
        Me.Lbl_compagny.AutoSize = True
        Me.Lbl_compagny.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Lbl_compagny.ForeColor = System.Drawing.SystemColors.ControlLight
        Me.Lbl_compagny.Location = New System.Drawing.Point(12, 32)
        Me.Lbl_compagny.Name = "Lbl_compagny"
        Me.Lbl_compagny.Size = New System.Drawing.Size(152, 21)
        Me.Lbl_compagny.TabIndex = 0
        Me.Lbl_compagny.Text = "Nom d'entreprise :"
        '
        'TxtBx_compagny
        '
        Me.TxtBx_compagny.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.TxtBx_compagny.Location = New System.Drawing.Point(214, 28)
        Me.TxtBx_compagny.Name = "TxtBx_compagny"
        Me.TxtBx_compagny.Size = New System.Drawing.Size(190, 25)
        Me.TxtBx_compagny.TabIndex = 1
        '
        'Lbl_ville
        '
        Me.Lbl_ville.AutoSize = True
        Me.Lbl_ville.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Lbl_ville.ForeColor = System.Drawing.SystemColors.ControlLight
        Me.Lbl_ville.Location = New System.Drawing.Point(12, 74)
        Me.Lbl_ville.Name = "Lbl_ville"
        Me.Lbl_ville.Size = New System.Drawing.Size(53, 21)
        Me.Lbl_ville.TabIndex = 2
        Me.Lbl_ville.Text = "Ville :"
        '
        'TxtBx_ville
        '
        Me.TxtBx_ville.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.TxtBx_ville.Location = New System.Drawing.Point(213, 70)
        Me.TxtBx_ville.Name = "TxtBx_ville"
        Me.TxtBx_ville.Size = New System.Drawing.Size(190, 25)
        Me.TxtBx_ville.TabIndex = 3
        '
        'Lbl_zip
        '
        Me.Lbl_zip.AutoSize = True
        Me.Lbl_zip.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Lbl_zip.ForeColor = System.Drawing.SystemColors.ControlLight
        Me.Lbl_zip.Location = New System.Drawing.Point(12, 116)
        Me.Lbl_zip.Name = "Lbl_zip"
        Me.Lbl_zip.Size = New System.Drawing.Size(108, 21)
        Me.Lbl_zip.TabIndex = 4
        Me.Lbl_zip.Text = "Code postal :"
        '
        'TxtBx_zip
        '
        Me.TxtBx_zip.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.TxtBx_zip.Location = New System.Drawing.Point(213, 112)
        Me.TxtBx_zip.Name = "TxtBx_zip"
        Me.TxtBx_zip.Size = New System.Drawing.Size(190, 25)
        Me.TxtBx_zip.TabIndex = 5
        '
        'Lbl_adress
        '
        Me.Lbl_adress.AutoSize = True
        Me.Lbl_adress.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Lbl_adress.ForeColor = System.Drawing.SystemColors.ControlLight
        Me.Lbl_adress.Location = New System.Drawing.Point(12, 159)
        Me.Lbl_adress.Name = "Lbl_adress"
        Me.Lbl_adress.Size = New System.Drawing.Size(77, 21)
        Me.Lbl_adress.TabIndex = 6
        Me.Lbl_adress.Text = "Adresse :"
        '
        'TxtBx_adress
        '
        Me.TxtBx_adress.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.TxtBx_adress.Location = New System.Drawing.Point(213, 155)
        Me.TxtBx_adress.Name = "TxtBx_adress"
        Me.TxtBx_adress.Size = New System.Drawing.Size(190, 25)
        Me.TxtBx_adress.TabIndex = 7
        '
        'Lbl_contact
        '
        Me.Lbl_contact.AutoSize = True
        Me.Lbl_contact.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Lbl_contact.ForeColor = System.Drawing.SystemColors.ControlLight
        Me.Lbl_contact.Location = New System.Drawing.Point(12, 200)
        Me.Lbl_contact.Name = "Lbl_contact"
        Me.Lbl_contact.Size = New System.Drawing.Size(119, 21)
        Me.Lbl_contact.TabIndex = 8
        Me.Lbl_contact.Text = "Représentant :"
        '
        'TxtBx_contact
        '
        Me.TxtBx_contact.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.TxtBx_contact.Location = New System.Drawing.Point(213, 196)
        Me.TxtBx_contact.Name = "TxtBx_contact"
        Me.TxtBx_contact.Size = New System.Drawing.Size(190, 25)
        Me.TxtBx_contact.TabIndex = 9
        '
        'Lbl_tel
        '
        Me.Lbl_tel.AutoSize = True
        Me.Lbl_tel.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Lbl_tel.ForeColor = System.Drawing.SystemColors.ControlLight
        Me.Lbl_tel.Location = New System.Drawing.Point(12, 241)
        Me.Lbl_tel.Name = "Lbl_tel"
        Me.Lbl_tel.Size = New System.Drawing.Size(186, 21)
        Me.Lbl_tel.TabIndex = 10
        Me.Lbl_tel.Text = "Numero de telephone :"
        '
        'TxtBx_tel
        '
        Me.TxtBx_tel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.TxtBx_tel.Location = New System.Drawing.Point(213, 237)
        Me.TxtBx_tel.Name = "TxtBx_tel"
        Me.TxtBx_tel.Size = New System.Drawing.Size(190, 25)
        Me.TxtBx_tel.TabIndex = 11
        '
        'Lbl_max
        '
        Me.Lbl_max.AutoSize = True
        Me.Lbl_max.Enabled = False
        Me.Lbl_max.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Lbl_max.ForeColor = System.Drawing.SystemColors.ControlLight
        Me.Lbl_max.Location = New System.Drawing.Point(12, 298)
        Me.Lbl_max.Name = "Lbl_max"
        Me.Lbl_max.Size = New System.Drawing.Size(155, 21)
        Me.Lbl_max.TabIndex = 12
        Me.Lbl_max.Text = "Nombre de jetons :"
        '
        'TxtBx_max
        '
        Me.TxtBx_max.Enabled = False
        Me.TxtBx_max.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.TxtBx_max.Location = New System.Drawing.Point(214, 294)
        Me.TxtBx_max.Name = "TxtBx_max"
        Me.TxtBx_max.Size = New System.Drawing.Size(189, 25)
        Me.TxtBx_max.TabIndex = 13
        '
        'Lbl_email
        '
        Me.Lbl_email.AutoSize = True
        Me.Lbl_email.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Lbl_email.ForeColor = System.Drawing.SystemColors.ControlLight
        Me.Lbl_email.Location = New System.Drawing.Point(12, 362)
        Me.Lbl_email.Name = "Lbl_email"
        Me.Lbl_email.Size = New System.Drawing.Size(71, 21)
        Me.Lbl_email.TabIndex = 15
        Me.Lbl_email.Text = "E-mail : "
        '
        'TxtBx_email
        '
        Me.TxtBx_email.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.TxtBx_email.Location = New System.Drawing.Point(213, 358)
        Me.TxtBx_email.Name = "TxtBx_email"
        Me.TxtBx_email.Size = New System.Drawing.Size(190, 25)
        Me.TxtBx_email.TabIndex = 16
        '
        'RdBt_OneShot
        '
        Me.RdBt_OneShot.AccessibleDescription = ""
        Me.RdBt_OneShot.AutoSize = True
        Me.RdBt_OneShot.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.RdBt_OneShot.ForeColor = System.Drawing.SystemColors.ControlLight
        Me.RdBt_OneShot.Location = New System.Drawing.Point(16, 268)
        Me.RdBt_OneShot.Name = "RdBt_OneShot"
        Me.RdBt_OneShot.Size = New System.Drawing.Size(311, 25)
        Me.RdBt_OneShot.TabIndex = 18
        Me.RdBt_OneShot.TabStop = True
        Me.RdBt_OneShot.Text = "Je souhaite devenir client ""Ponctuel"""
        Me.RdBt_OneShot.UseVisualStyleBackColor = True
        '
        'RdBtn_EnCompte
        '
        Me.RdBtn_EnCompte.AutoSize = True
        Me.RdBtn_EnCompte.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.RdBtn_EnCompte.ForeColor = System.Drawing.SystemColors.ControlLight
        Me.RdBtn_EnCompte.Location = New System.Drawing.Point(16, 327)
        Me.RdBtn_EnCompte.Name = "RdBtn_EnCompte"
        Me.RdBtn_EnCompte.Size = New System.Drawing.Size(387, 25)
        Me.RdBtn_EnCompte.TabIndex = 19
        Me.RdBtn_EnCompte.TabStop = True
        Me.RdBtn_EnCompte.Text = "Je souhaite devenir client régulier ""en compte"""
        Me.RdBtn_EnCompte.UseVisualStyleBackColor = True
        '
        'lbl_helpOneShot
        '
        Me.lbl_helpOneShot.AutoSize = True
        Me.lbl_helpOneShot.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbl_helpOneShot.ForeColor = System.Drawing.SystemColors.ControlLight
        Me.lbl_helpOneShot.Location = New System.Drawing.Point(333, 268)
        Me.lbl_helpOneShot.Name = "lbl_helpOneShot"
        Me.lbl_helpOneShot.Size = New System.Drawing.Size(12, 15)
        Me.lbl_helpOneShot.TabIndex = 20
        Me.lbl_helpOneShot.Text = "?"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlLight
        Me.Label1.Location = New System.Drawing.Point(409, 327)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(12, 15)
        Me.Label1.TabIndex = 21
        Me.Label1.Text = "?"
        '
        'btn_CreateAccCancel
        '
        Me.btn_CreateAccCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_CreateAccCancel.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btn_CreateAccCancel.ForeColor = System.Drawing.Color.White
        Me.btn_CreateAccCancel.Image = My.Resources.Resources.Cancel
        Me.btn_CreateAccCancel.Location = New System.Drawing.Point(16, 391)
        Me.btn_CreateAccCancel.Name = "btn_CreateAccCancel"
        Me.btn_CreateAccCancel.Size = New System.Drawing.Size(124, 124)
        Me.btn_CreateAccCancel.TabIndex = 17
        Me.btn_CreateAccCancel.Text = "Annuler"
        Me.btn_CreateAccCancel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn_CreateAccCancel.UseVisualStyleBackColor = True
        '
        'Btn_Create
        '
        Me.Btn_Create.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn_Create.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Btn_Create.ForeColor = System.Drawing.Color.White
        Me.Btn_Create.Image = CType(resources.GetObject("Btn_Create.Image"), System.Drawing.Image)
        Me.Btn_Create.Location = New System.Drawing.Point(322, 391)
        Me.Btn_Create.Name = "Btn_Create"
        Me.Btn_Create.Size = New System.Drawing.Size(124, 124)
        Me.Btn_Create.TabIndex = 14
        Me.Btn_Create.Text = "Valider"
        Me.Btn_Create.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Btn_Create.UseVisualStyleBackColor = True
        '
        'MySqlConnection1
        '
        Me.MySqlConnection1.ConnectionString = "User Id=<db-user>;Password=<db-password>;Host=203.0.113.10;Database=Alledor" & _
    ";Protocol=Http;HTTP Url=http://203.0.113.10/tunnel.php;"
        Me.MySqlConnection1.Name = "MySqlConnection1"
        Me.MySqlConnection1.Protocol = Devart.Data.MySql.MySqlProtocol.Http
        Me.MySqlConnection1.Owner = Me
        '
        'Frm_CreateAcc
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(458, 527)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lbl_helpOneShot)
        Me.Controls.Add(Me.RdBtn_EnCompte)
        Me.Controls.Add(Me.RdBt_OneShot)
        Me.Controls.Add(Me.btn_CreateAccCancel)
        Me.Controls.Add(Me.TxtBx_email)
        Me.Controls.Add(Me.Lbl_email)
        Me.Controls.Add(Me.Btn_Create)
        Me.Controls.Add(Me.TxtBx_max)
        Me.Controls.Add(Me.Lbl_max)
        Me.Controls.Add(Me.TxtBx_tel)
        Me.Controls.Add(Me.Lbl_tel)
        Me.Controls.Add(Me.TxtBx_contact)
        Me.Controls.Add(Me.Lbl_contact)
        Me.Controls.Add(Me.TxtBx_adress)
        Me.Controls.Add(Me.Lbl_adress)
        Me.Controls.Add(Me.TxtBx_zip)
        Me.Controls.Add(Me.Lbl_zip)
        Me.Controls.Add(Me.TxtBx_ville)
        Me.Controls.Add(Me.Lbl_ville)
        Me.Controls.Add(Me.TxtBx_compagny)
        Me.Controls.Add(Me.Lbl_compagny)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpButton = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Frm_CreateAcc"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Création de compte"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Lbl_compagny As System.Windows.Forms.Label
    Friend WithEvents TxtBx_compagny As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_ville As System.Windows.Forms.Label
    Friend WithEvents TxtBx_ville As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_zip As System.Windows.Forms.Label
    Friend WithEvents TxtBx_zip As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_adress As System.Windows.Forms.Label
    Friend WithEvents TxtBx_adress As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_contact As System.Windows.Forms.Label
    Friend WithEvents TxtBx_contact As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_tel As System.Windows.Forms.Label
    Friend WithEvents TxtBx_tel As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_max As System.Windows.Forms.Label
    Friend WithEvents TxtBx_max As System.Windows.Forms.TextBox
    Friend WithEvents Btn_Create As System.Windows.Forms.Button
    Friend WithEvents Lbl_email As System.Windows.Forms.Label
    Friend WithEvents TxtBx_email As System.Windows.Forms.TextBox
    Friend WithEvents btn_CreateAccCancel As System.Windows.Forms.Button
    Friend WithEvents RdBt_OneShot As System.Windows.Forms.RadioButton
    Friend WithEvents RdBtn_EnCompte As System.Windows.Forms.RadioButton
    Friend WithEvents lbl_helpOneShot As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents MySqlConnection1 As Devart.Data.MySql.MySqlConnection
End Class
