<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_admin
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_admin))
        Me.LstVw_Users = New System.Windows.Forms.ListView()
        Me.ClmnHdr_student_id = New System.Windows.Forms.ColumnHeader()
        Me.ClmnHdr_LastName = New System.Windows.Forms.ColumnHeader()
        Me.ClmnHdr_Name = New System.Windows.Forms.ColumnHeader()
        Me.ClmnHdr_BirthDate = New System.Windows.Forms.ColumnHeader()
        Me.ClmnHdr_Login = New System.Windows.Forms.ColumnHeader()
        Me.ClmnHdr_Pass = New System.Windows.Forms.ColumnHeader()
        Me.ClmnHdr_QCM = New System.Windows.Forms.ColumnHeader()
        Me.ClmnHdr_QCM_date = New System.Windows.Forms.ColumnHeader()
        Me.ClmnHdr_SentLogin = New System.Windows.Forms.ColumnHeader()
        Me.SpltCnt_Admin = New System.Windows.Forms.SplitContainer()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.MenuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeDeconnecterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SauvegarderEnFormatCsvToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConfigurationServeurSMTPToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StagiereToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AttestationDeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EmailToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OutlookToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SMTPPrivéToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AutreToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GestionDeCompteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChangerLeMotDePasseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LesInformationsDeBaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AlledorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FacturesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HotLineALLEDORToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RééditionJetonsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Bttn_AddStdnt = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.CmbBx_AddStdnt = New System.Windows.Forms.ComboBox()
        Me.Lbl_Number = New System.Windows.Forms.Label()
        Me.Lbl_add = New System.Windows.Forms.Label()
        Me.MySqlConnection1 = New Devart.Data.MySql.MySqlConnection()
        CType(Me.SpltCnt_Admin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SpltCnt_Admin.Panel1.SuspendLayout()
        Me.SpltCnt_Admin.Panel2.SuspendLayout()
        Me.SpltCnt_Admin.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LstVw_Users
        '
        Me.LstVw_Users.BackColor = System.Drawing.SystemColors.ControlLight
        Me.LstVw_Users.CheckBoxes = True
        Me.LstVw_Users.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ClmnHdr_student_id, Me.ClmnHdr_LastName, Me.ClmnHdr_Name, Me.ClmnHdr_BirthDate, Me.ClmnHdr_Login, Me.ClmnHdr_Pass, Me.ClmnHdr_QCM, Me.ClmnHdr_QCM_date, Me.ClmnHdr_SentLogin})
        Me.LstVw_Users.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LstVw_Users.GridLines = True
        Me.LstVw_Users.Location = New System.Drawing.Point(0, 24)
        Me.LstVw_Users.Name = "LstVw_Users"
        Me.LstVw_Users.Size = New System.Drawing.Size(458, 417)
        Me.LstVw_Users.TabIndex = 1
        Me.LstVw_Users.UseCompatibleStateImageBehavior = False
        Me.LstVw_Users.View = System.Windows.Forms.View.Details
        '
        'ClmnHdr_student_id
        '
        Me.ClmnHdr_student_id.Text = "ID"
        Me.ClmnHdr_student_id.Width = 36
        '
        'ClmnHdr_LastName
        '
        Me.ClmnHdr_LastName.Text = "Nom"
        Me.ClmnHdr_LastName.Width = 61
        '
        'ClmnHdr_Name
        '
        Me.ClmnHdr_Name.Text = "Prénom"
        Me.ClmnHdr_Name.Width = 70
        '
        'ClmnHdr_BirthDate
        '
        Me.ClmnHdr_BirthDate.Text = "Date de naissance"
        Me.ClmnHdr_BirthDate.Width = 102
        '
        'ClmnHdr_Login
        '
        Me.ClmnHdr_Login.Text = "Login"
        Me.ClmnHdr_Login.Width = 98
        '
        'ClmnHdr_Pass
        '
        Me.ClmnHdr_Pass.Text = "Mot de passe"
        Me.ClmnHdr_Pass.Width = 80
        '
        'ClmnHdr_QCM
        '
        Me.ClmnHdr_QCM.Text = "Nombre de réponses correctes"
        Me.ClmnHdr_QCM.Width = 162
        '
        'ClmnHdr_QCM_date
        '
        Me.ClmnHdr_QCM_date.Text = "Date d’attestation"
        Me.ClmnHdr_QCM_date.Width = 100
        '
        'ClmnHdr_SentLogin
        '
        Me.ClmnHdr_SentLogin.Text = "Jeton en utilisation"
        Me.ClmnHdr_SentLogin.Width = 103
        '
        'SpltCnt_Admin
        '
        Me.SpltCnt_Admin.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SpltCnt_Admin.Location = New System.Drawing.Point(0, 0)
        Me.SpltCnt_Admin.Name = "SpltCnt_Admin"
        '
        'SpltCnt_Admin.Panel1
        '
        Me.SpltCnt_Admin.Panel1.Controls.Add(Me.LstVw_Users)
        Me.SpltCnt_Admin.Panel1.Controls.Add(Me.MenuStrip1)
        '
        'SpltCnt_Admin.Panel2
        '
        Me.SpltCnt_Admin.Panel2.Controls.Add(Me.TextBox1)
        Me.SpltCnt_Admin.Panel2.Controls.Add(Me.Bttn_AddStdnt)
        Me.SpltCnt_Admin.Panel2.Controls.Add(Me.Label1)
        Me.SpltCnt_Admin.Panel2.Controls.Add(Me.PictureBox1)
        Me.SpltCnt_Admin.Panel2.Controls.Add(Me.CmbBx_AddStdnt)
        Me.SpltCnt_Admin.Panel2.Controls.Add(Me.Lbl_Number)
        Me.SpltCnt_Admin.Panel2.Controls.Add(Me.Lbl_add)
        Me.SpltCnt_Admin.Size = New System.Drawing.Size(625, 441)
        Me.SpltCnt_Admin.SplitterDistance = 458
        Me.SpltCnt_Admin.TabIndex = 2
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuToolStripMenuItem, Me.StagiereToolStripMenuItem, Me.GestionDeCompteToolStripMenuItem, Me.AlledorToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(458, 24)
        Me.MenuStrip1.TabIndex = 2
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'MenuToolStripMenuItem
        '
        Me.MenuToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SeDeconnecterToolStripMenuItem, Me.SauvegarderEnFormatCsvToolStripMenuItem, Me.ConfigurationServeurSMTPToolStripMenuItem})
        Me.MenuToolStripMenuItem.Name = "MenuToolStripMenuItem"
        Me.MenuToolStripMenuItem.Size = New System.Drawing.Size(50, 20)
        Me.MenuToolStripMenuItem.Text = "Menu"
        '
        'SeDeconnecterToolStripMenuItem
        '
        Me.SeDeconnecterToolStripMenuItem.Name = "SeDeconnecterToolStripMenuItem"
        Me.SeDeconnecterToolStripMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.SeDeconnecterToolStripMenuItem.Text = "Se deconnecter"
        '
        'SauvegarderEnFormatCsvToolStripMenuItem
        '
        Me.SauvegarderEnFormatCsvToolStripMenuItem.Name = "SauvegarderEnFormatCsvToolStripMenuItem"
        Me.SauvegarderEnFormatCsvToolStripMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.SauvegarderEnFormatCsvToolStripMenuItem.Text = "Sauvegarder en format csv"
        '
        'ConfigurationServeurSMTPToolStripMenuItem
        '
        Me.ConfigurationServeurSMTPToolStripMenuItem.Name = "ConfigurationServeurSMTPToolStripMenuItem"
        Me.ConfigurationServeurSMTPToolStripMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.ConfigurationServeurSMTPToolStripMenuItem.Text = "Configuration serveur SMTP"
        '
        'StagiereToolStripMenuItem
        '
        Me.StagiereToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AttestationDeToolStripMenuItem, Me.EmailToolStripMenuItem})
        Me.StagiereToolStripMenuItem.Name = "StagiereToolStripMenuItem"
        Me.StagiereToolStripMenuItem.Size = New System.Drawing.Size(64, 20)
        Me.StagiereToolStripMenuItem.Text = "Stagiaire"
        '
        'AttestationDeToolStripMenuItem
        '
        Me.AttestationDeToolStripMenuItem.Name = "AttestationDeToolStripMenuItem"
        Me.AttestationDeToolStripMenuItem.Size = New System.Drawing.Size(204, 22)
        Me.AttestationDeToolStripMenuItem.Text = "Attestation de formation"
        '
        'EmailToolStripMenuItem
        '
        Me.EmailToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OutlookToolStripMenuItem, Me.SMTPPrivéToolStripMenuItem, Me.AutreToolStripMenuItem})
        Me.EmailToolStripMenuItem.Name = "EmailToolStripMenuItem"
        Me.EmailToolStripMenuItem.Size = New System.Drawing.Size(204, 22)
        Me.EmailToolStripMenuItem.Text = "Contacter stagiaire"
        '
        'OutlookToolStripMenuItem
        '
        Me.OutlookToolStripMenuItem.Name = "OutlookToolStripMenuItem"
        Me.OutlookToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.OutlookToolStripMenuItem.Text = "Envoyer un e-mail"
        '
        'SMTPPrivéToolStripMenuItem
        '
        Me.SMTPPrivéToolStripMenuItem.Name = "SMTPPrivéToolStripMenuItem"
        Me.SMTPPrivéToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.SMTPPrivéToolStripMenuItem.Text = "SMTP Privé"
        '
        'AutreToolStripMenuItem
        '
        Me.AutreToolStripMenuItem.Name = "AutreToolStripMenuItem"
        Me.AutreToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.AutreToolStripMenuItem.Text = "Envoyer un e-mail"
        Me.AutreToolStripMenuItem.Visible = False
        '
        'GestionDeCompteToolStripMenuItem
        '
        Me.GestionDeCompteToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ChangerLeMotDePasseToolStripMenuItem, Me.LesInformationsDeBaseToolStripMenuItem})
        Me.GestionDeCompteToolStripMenuItem.Name = "GestionDeCompteToolStripMenuItem"
        Me.GestionDeCompteToolStripMenuItem.Size = New System.Drawing.Size(119, 20)
        Me.GestionDeCompteToolStripMenuItem.Text = "Gestion de compte"
        '
        'ChangerLeMotDePasseToolStripMenuItem
        '
        Me.ChangerLeMotDePasseToolStripMenuItem.Name = "ChangerLeMotDePasseToolStripMenuItem"
        Me.ChangerLeMotDePasseToolStripMenuItem.Size = New System.Drawing.Size(205, 22)
        Me.ChangerLeMotDePasseToolStripMenuItem.Text = "Changer le mot de passe"
        '
        'LesInformationsDeBaseToolStripMenuItem
        '
        Me.LesInformationsDeBaseToolStripMenuItem.Name = "LesInformationsDeBaseToolStripMenuItem"
        Me.LesInformationsDeBaseToolStripMenuItem.Size = New System.Drawing.Size(205, 22)
        Me.LesInformationsDeBaseToolStripMenuItem.Text = "Les informations de base"
        '
        'AlledorToolStripMenuItem
        '
        Me.AlledorToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FacturesToolStripMenuItem, Me.HotLineALLEDORToolStripMenuItem, Me.RééditionJetonsToolStripMenuItem})
        Me.AlledorToolStripMenuItem.Name = "AlledorToolStripMenuItem"
        Me.AlledorToolStripMenuItem.Size = New System.Drawing.Size(110, 20)
        Me.AlledorToolStripMenuItem.Text = "Mes commandes"
        '
        'FacturesToolStripMenuItem
        '
        Me.FacturesToolStripMenuItem.Name = "FacturesToolStripMenuItem"
        Me.FacturesToolStripMenuItem.Size = New System.Drawing.Size(205, 22)
        Me.FacturesToolStripMenuItem.Text = "Mes Bons de commande"
        '
        'HotLineALLEDORToolStripMenuItem
        '
        Me.HotLineALLEDORToolStripMenuItem.Name = "HotLineALLEDORToolStripMenuItem"
        Me.HotLineALLEDORToolStripMenuItem.Size = New System.Drawing.Size(205, 22)
        Me.HotLineALLEDORToolStripMenuItem.Text = "Hot line"
        '
        'RééditionJetonsToolStripMenuItem
        '
        Me.RééditionJetonsToolStripMenuItem.Name = "RééditionJetonsToolStripMenuItem"
        Me.RééditionJetonsToolStripMenuItem.Size = New System.Drawing.Size(205, 22)
        Me.RééditionJetonsToolStripMenuItem.Text = "Réédition Jetons"
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.Black
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TextBox1.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Italic)
        Me.TextBox1.ForeColor = System.Drawing.SystemColors.ControlLight
        Me.TextBox1.Location = New System.Drawing.Point(0, 171)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(163, 167)
        Me.TextBox1.TabIndex = 7
        Me.TextBox1.Text = resources.GetString("TextBox1.Text")
        '
        'Bttn_AddStdnt
        '
        Me.Bttn_AddStdnt.Dock = System.Windows.Forms.DockStyle.Top
        Me.Bttn_AddStdnt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Bttn_AddStdnt.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Bttn_AddStdnt.ForeColor = System.Drawing.SystemColors.ControlLight
        Me.Bttn_AddStdnt.Location = New System.Drawing.Point(0, 161)
        Me.Bttn_AddStdnt.Name = "Bttn_AddStdnt"
        Me.Bttn_AddStdnt.Size = New System.Drawing.Size(163, 10)
        Me.Bttn_AddStdnt.TabIndex = 3
        Me.Bttn_AddStdnt.Text = "Ajouter"
        Me.Bttn_AddStdnt.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label1.Location = New System.Drawing.Point(0, 119)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(10, 42)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = vbCrLf & vbCrLf
        '
        'PictureBox1
        '
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PictureBox1.Image = Global.TELRIRIA.My.Resources.Resources.TELRIRIA_TRAINING___LOGO_GIF_blanc1
        Me.PictureBox1.Location = New System.Drawing.Point(0, 357)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(163, 84)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 4
        Me.PictureBox1.TabStop = False
        '
        'CmbBx_AddStdnt
        '
        Me.CmbBx_AddStdnt.Dock = System.Windows.Forms.DockStyle.Top
        Me.CmbBx_AddStdnt.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbBx_AddStdnt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmbBx_AddStdnt.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.CmbBx_AddStdnt.FormattingEnabled = True
        Me.CmbBx_AddStdnt.Location = New System.Drawing.Point(0, 86)
        Me.CmbBx_AddStdnt.Name = "CmbBx_AddStdnt"
        Me.CmbBx_AddStdnt.Size = New System.Drawing.Size(163, 33)
        Me.CmbBx_AddStdnt.TabIndex = 2
        '
        'Lbl_Number
        '
        Me.Lbl_Number.AutoSize = True
        Me.Lbl_Number.Dock = System.Windows.Forms.DockStyle.Top
        Me.Lbl_Number.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Lbl_Number.ForeColor = System.Drawing.SystemColors.ControlLight
        Me.Lbl_Number.Location = New System.Drawing.Point(0, 46)
        Me.Lbl_Number.Name = "Lbl_Number"
        Me.Lbl_Number.Size = New System.Drawing.Size(175, 40)
        Me.Lbl_Number.TabIndex = 1
        Me.Lbl_Number.Text = "Sélectionnez la quantité" & vbCrLf & vbCrLf
        '
        'Lbl_add
        '
        Me.Lbl_add.AutoSize = True
        Me.Lbl_add.Dock = System.Windows.Forms.DockStyle.Top
        Me.Lbl_add.Font = New System.Drawing.Font("Segoe UI", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Lbl_add.ForeColor = System.Drawing.SystemColors.ControlLight
        Me.Lbl_add.Location = New System.Drawing.Point(0, 0)
        Me.Lbl_add.Name = "Lbl_add"
        Me.Lbl_add.Size = New System.Drawing.Size(182, 46)
        Me.Lbl_add.TabIndex = 0
        Me.Lbl_add.Text = "Utilisation des jetons." & vbCrLf & vbCrLf
        '
        'MySqlConnection1
        '
        Me.MySqlConnection1.ConnectionString = "User Id=student;Password=YOUR_PASSWORD;Host=203.0.113.10;Database=Astre" & _
    "o;Protocol=Http;HTTP Url=http://203.0.113.10/tunnel.php;"
        Me.MySqlConnection1.Name = "MySqlConnection1"
        Me.MySqlConnection1.Protocol = Devart.Data.MySql.MySqlProtocol.Http
        Me.MySqlConnection1.Owner = Me
        '
        'Frm_admin
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(625, 441)
        Me.Controls.Add(Me.SpltCnt_Admin)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Frm_admin"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Espace d'administration"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.SpltCnt_Admin.Panel1.ResumeLayout(False)
        Me.SpltCnt_Admin.Panel1.PerformLayout()
        Me.SpltCnt_Admin.Panel2.ResumeLayout(False)
        Me.SpltCnt_Admin.Panel2.PerformLayout()
        CType(Me.SpltCnt_Admin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SpltCnt_Admin.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LstVw_Users As System.Windows.Forms.ListView
    Friend WithEvents ClmnHdr_student_id As System.Windows.Forms.ColumnHeader
    Friend WithEvents ClmnHdr_Login As System.Windows.Forms.ColumnHeader
    Friend WithEvents ClmnHdr_Pass As System.Windows.Forms.ColumnHeader
    Friend WithEvents ClmnHdr_Name As System.Windows.Forms.ColumnHeader
    Friend WithEvents ClmnHdr_LastName As System.Windows.Forms.ColumnHeader
    Friend WithEvents ClmnHdr_BirthDate As System.Windows.Forms.ColumnHeader
    Friend WithEvents SpltCnt_Admin As System.Windows.Forms.SplitContainer
    Friend WithEvents CmbBx_AddStdnt As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl_Number As System.Windows.Forms.Label
    Friend WithEvents Lbl_add As System.Windows.Forms.Label
    Friend WithEvents Bttn_AddStdnt As System.Windows.Forms.Button
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents StagiereToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AttestationDeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AlledorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FacturesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HotLineALLEDORToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SeDeconnecterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RééditionJetonsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EmailToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GestionDeCompteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChangerLeMotDePasseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LesInformationsDeBaseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SauvegarderEnFormatCsvToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClmnHdr_QCM As System.Windows.Forms.ColumnHeader
    Friend WithEvents ClmnHdr_QCM_date As System.Windows.Forms.ColumnHeader
    Friend WithEvents ConfigurationServeurSMTPToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClmnHdr_SentLogin As System.Windows.Forms.ColumnHeader
    Friend WithEvents OutlookToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SMTPPrivéToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AutreToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents MySqlConnection1 As Devart.Data.MySql.MySqlConnection
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
End Class
