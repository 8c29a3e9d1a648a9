<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_GlobalAdmin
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
        Dim ListViewItem1 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("")
        Dim ListViewItem2 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("")
        Dim ListViewItem3 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("")
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_GlobalAdmin))
        Me.LstVw_Coursurs = New System.Windows.Forms.ListView()
        Me.edit = New System.Windows.Forms.ColumnHeader()
        Me.compagny = New System.Windows.Forms.ColumnHeader()
        Me.ville = New System.Windows.Forms.ColumnHeader()
        Me.zip = New System.Windows.Forms.ColumnHeader()
        Me.adress = New System.Windows.Forms.ColumnHeader()
        Me.contact = New System.Windows.Forms.ColumnHeader()
        Me.tel = New System.Windows.Forms.ColumnHeader()
        Me.email = New System.Windows.Forms.ColumnHeader()
        Me.max = New System.Windows.Forms.ColumnHeader()
        Me.rest = New System.Windows.Forms.ColumnHeader()
        Me.Login = New System.Windows.Forms.ColumnHeader()
        Me.passeword = New System.Windows.Forms.ColumnHeader()
        Me.one_shot = New System.Windows.Forms.ColumnHeader()
        Me.validation = New System.Windows.Forms.ColumnHeader()
        Me.modif_request = New System.Windows.Forms.ColumnHeader()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.MenuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeDeconnecterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SauvegarderEnFormatCsvToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConfigurationServeurSMTPToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GestionDesClientsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ValidationDuStatutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AjouterUnClientToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SupprimerUnClientToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GénérerMotDePasseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ValidationDeContratPrépayéToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EnvoyerUnEmailToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViaOutlookToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViaSMTPPrivéToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AutreToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FacturesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FacturesClientCBToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChangerLePrixToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CalendrierDesPaiementsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CréerUnBonDeCommandeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GestionDeCompteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChangerLeMotDePasseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrixDeBaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MySqlConnection1 = New Devart.Data.MySql.MySqlConnection()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'LstVw_Coursurs
        '
        Me.LstVw_Coursurs.BackColor = System.Drawing.SystemColors.ControlLight
        Me.LstVw_Coursurs.CheckBoxes = True
        Me.LstVw_Coursurs.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.edit, Me.compagny, Me.ville, Me.zip, Me.adress, Me.contact, Me.tel, Me.email, Me.max, Me.rest, Me.Login, Me.passeword, Me.one_shot, Me.validation, Me.modif_request})
        Me.LstVw_Coursurs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LstVw_Coursurs.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LstVw_Coursurs.FullRowSelect = True
        Me.LstVw_Coursurs.GridLines = True
        ListViewItem1.StateImageIndex = 0
        ListViewItem2.StateImageIndex = 0
        ListViewItem3.StateImageIndex = 0
        Me.LstVw_Coursurs.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem1, ListViewItem2, ListViewItem3})
        Me.LstVw_Coursurs.Location = New System.Drawing.Point(0, 24)
        Me.LstVw_Coursurs.Name = "LstVw_Coursurs"
        Me.LstVw_Coursurs.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LstVw_Coursurs.Size = New System.Drawing.Size(624, 417)
        Me.LstVw_Coursurs.TabIndex = 0
        Me.LstVw_Coursurs.UseCompatibleStateImageBehavior = False
        Me.LstVw_Coursurs.View = System.Windows.Forms.View.Details
        '
        'edit
        '
        Me.edit.Text = "Numéro de client "
        Me.edit.Width = 97
        '
        'compagny
        '
        Me.compagny.Text = "Entreprise"
        Me.compagny.Width = 135
        '
        'ville
        '
        Me.ville.Text = "Ville"
        Me.ville.Width = 134
        '
        'zip
        '
        Me.zip.Text = "Code postale"
        Me.zip.Width = 83
        '
        'adress
        '
        Me.adress.Text = "Adresse"
        Me.adress.Width = 282
        '
        'contact
        '
        Me.contact.Text = "Contact"
        Me.contact.Width = 180
        '
        'tel
        '
        Me.tel.Text = "Téléphone"
        Me.tel.Width = 109
        '
        'email
        '
        Me.email.Text = "E-mail"
        Me.email.Width = 112
        '
        'max
        '
        Me.max.Text = "Nbre de jetons max"
        Me.max.Width = 108
        '
        'rest
        '
        Me.rest.Text = "Nbre de jetons utilisés"
        Me.rest.Width = 120
        '
        'Login
        '
        Me.Login.Text = "Identifiant"
        Me.Login.Width = 112
        '
        'passeword
        '
        Me.passeword.Text = "Mot de passe"
        Me.passeword.Width = 107
        '
        'one_shot
        '
        Me.one_shot.Text = "Contrat Prépayé"
        Me.one_shot.Width = 91
        '
        'validation
        '
        Me.validation.Text = "Validation"
        Me.validation.Width = 61
        '
        'modif_request
        '
        Me.modif_request.Text = "Demande de modification"
        Me.modif_request.Width = 135
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuToolStripMenuItem, Me.GestionDesClientsToolStripMenuItem, Me.FacturesToolStripMenuItem, Me.GestionDeCompteToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(624, 24)
        Me.MenuStrip1.TabIndex = 5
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
        'GestionDesClientsToolStripMenuItem
        '
        Me.GestionDesClientsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ValidationDuStatutToolStripMenuItem, Me.AjouterUnClientToolStripMenuItem, Me.SupprimerUnClientToolStripMenuItem, Me.GénérerMotDePasseToolStripMenuItem, Me.ValidationDeContratPrépayéToolStripMenuItem, Me.EnvoyerUnEmailToolStripMenuItem})
        Me.GestionDesClientsToolStripMenuItem.Name = "GestionDesClientsToolStripMenuItem"
        Me.GestionDesClientsToolStripMenuItem.Size = New System.Drawing.Size(117, 20)
        Me.GestionDesClientsToolStripMenuItem.Text = "Gestion des clients"
        '
        'ValidationDuStatutToolStripMenuItem
        '
        Me.ValidationDuStatutToolStripMenuItem.Name = "ValidationDuStatutToolStripMenuItem"
        Me.ValidationDuStatutToolStripMenuItem.Size = New System.Drawing.Size(228, 22)
        Me.ValidationDuStatutToolStripMenuItem.Text = "Valider un client"
        '
        'AjouterUnClientToolStripMenuItem
        '
        Me.AjouterUnClientToolStripMenuItem.Name = "AjouterUnClientToolStripMenuItem"
        Me.AjouterUnClientToolStripMenuItem.Size = New System.Drawing.Size(228, 22)
        Me.AjouterUnClientToolStripMenuItem.Text = "Ajouter un client"
        '
        'SupprimerUnClientToolStripMenuItem
        '
        Me.SupprimerUnClientToolStripMenuItem.Name = "SupprimerUnClientToolStripMenuItem"
        Me.SupprimerUnClientToolStripMenuItem.Size = New System.Drawing.Size(228, 22)
        Me.SupprimerUnClientToolStripMenuItem.Text = "Supprimer un client"
        '
        'GénérerMotDePasseToolStripMenuItem
        '
        Me.GénérerMotDePasseToolStripMenuItem.Name = "GénérerMotDePasseToolStripMenuItem"
        Me.GénérerMotDePasseToolStripMenuItem.Size = New System.Drawing.Size(228, 22)
        Me.GénérerMotDePasseToolStripMenuItem.Text = "Générer mot de passe"
        '
        'ValidationDeContratPrépayéToolStripMenuItem
        '
        Me.ValidationDeContratPrépayéToolStripMenuItem.Name = "ValidationDeContratPrépayéToolStripMenuItem"
        Me.ValidationDeContratPrépayéToolStripMenuItem.Size = New System.Drawing.Size(228, 22)
        Me.ValidationDeContratPrépayéToolStripMenuItem.Text = "Validation de contrat prépayé"
        '
        'EnvoyerUnEmailToolStripMenuItem
        '
        Me.EnvoyerUnEmailToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ViaOutlookToolStripMenuItem, Me.ViaSMTPPrivéToolStripMenuItem, Me.AutreToolStripMenuItem})
        Me.EnvoyerUnEmailToolStripMenuItem.Name = "EnvoyerUnEmailToolStripMenuItem"
        Me.EnvoyerUnEmailToolStripMenuItem.Size = New System.Drawing.Size(228, 22)
        Me.EnvoyerUnEmailToolStripMenuItem.Text = "Contacter corsur"
        '
        'ViaOutlookToolStripMenuItem
        '
        Me.ViaOutlookToolStripMenuItem.Name = "ViaOutlookToolStripMenuItem"
        Me.ViaOutlookToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.ViaOutlookToolStripMenuItem.Text = "Envoyer un e-mail"
        '
        'ViaSMTPPrivéToolStripMenuItem
        '
        Me.ViaSMTPPrivéToolStripMenuItem.Name = "ViaSMTPPrivéToolStripMenuItem"
        Me.ViaSMTPPrivéToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.ViaSMTPPrivéToolStripMenuItem.Text = "SMTP privé"
        '
        'AutreToolStripMenuItem
        '
        Me.AutreToolStripMenuItem.Name = "AutreToolStripMenuItem"
        Me.AutreToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.AutreToolStripMenuItem.Text = "Envoyer un e-mail"
        '
        'FacturesToolStripMenuItem
        '
        Me.FacturesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FacturesClientCBToolStripMenuItem, Me.ChangerLePrixToolStripMenuItem, Me.CalendrierDesPaiementsToolStripMenuItem, Me.CréerUnBonDeCommandeToolStripMenuItem})
        Me.FacturesToolStripMenuItem.Name = "FacturesToolStripMenuItem"
        Me.FacturesToolStripMenuItem.Size = New System.Drawing.Size(110, 20)
        Me.FacturesToolStripMenuItem.Text = "Mes commandes"
        '
        'FacturesClientCBToolStripMenuItem
        '
        Me.FacturesClientCBToolStripMenuItem.Name = "FacturesClientCBToolStripMenuItem"
        Me.FacturesClientCBToolStripMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.FacturesClientCBToolStripMenuItem.Text = "Mes bons de commande"
        '
        'ChangerLePrixToolStripMenuItem
        '
        Me.ChangerLePrixToolStripMenuItem.Name = "ChangerLePrixToolStripMenuItem"
        Me.ChangerLePrixToolStripMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.ChangerLePrixToolStripMenuItem.Text = "Changer le prix"
        '
        'CalendrierDesPaiementsToolStripMenuItem
        '
        Me.CalendrierDesPaiementsToolStripMenuItem.Name = "CalendrierDesPaiementsToolStripMenuItem"
        Me.CalendrierDesPaiementsToolStripMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.CalendrierDesPaiementsToolStripMenuItem.Text = "Calendrier des paiements"
        '
        'CréerUnBonDeCommandeToolStripMenuItem
        '
        Me.CréerUnBonDeCommandeToolStripMenuItem.Name = "CréerUnBonDeCommandeToolStripMenuItem"
        Me.CréerUnBonDeCommandeToolStripMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.CréerUnBonDeCommandeToolStripMenuItem.Text = "Créer un bon de commande"
        '
        'GestionDeCompteToolStripMenuItem
        '
        Me.GestionDeCompteToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ChangerLeMotDePasseToolStripMenuItem, Me.PrixDeBaseToolStripMenuItem})
        Me.GestionDeCompteToolStripMenuItem.Name = "GestionDeCompteToolStripMenuItem"
        Me.GestionDeCompteToolStripMenuItem.Size = New System.Drawing.Size(119, 20)
        Me.GestionDeCompteToolStripMenuItem.Text = "Gestion de compte"
        '
        'ChangerLeMotDePasseToolStripMenuItem
        '
        Me.ChangerLeMotDePasseToolStripMenuItem.Name = "ChangerLeMotDePasseToolStripMenuItem"
        Me.ChangerLeMotDePasseToolStripMenuItem.Size = New System.Drawing.Size(204, 22)
        Me.ChangerLeMotDePasseToolStripMenuItem.Text = "Changer le mot de passe"
        '
        'PrixDeBaseToolStripMenuItem
        '
        Me.PrixDeBaseToolStripMenuItem.Name = "PrixDeBaseToolStripMenuItem"
        Me.PrixDeBaseToolStripMenuItem.Size = New System.Drawing.Size(204, 22)
        Me.PrixDeBaseToolStripMenuItem.Text = "Prix de base"
        '
        'MySqlConnection1
        '
        Me.MySqlConnection1.ConnectionString = "User Id=<db_user>;Password=<db_password>;Host=203.0.113.10;Database=Alledor;" & _
            "Protocol=Http;HTTP Url=http://203.0.113.10/tunnel.php;"
        Me.MySqlConnection1.Name = "MySqlConnection1"
        Me.MySqlConnection1.Protocol = Devart.Data.MySql.MySqlProtocol.Http
        Me.MySqlConnection1.Owner = Me
        '
        'Frm_GlobalAdmin
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.ClientSize = New System.Drawing.Size(624, 441)
        Me.Controls.Add(Me.LstVw_Coursurs)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Frm_GlobalAdmin"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Administrateur"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LstVw_Coursurs As System.Windows.Forms.ListView
    Friend WithEvents compagny As System.Windows.Forms.ColumnHeader
    Friend WithEvents ville As System.Windows.Forms.ColumnHeader
    Friend WithEvents zip As System.Windows.Forms.ColumnHeader
    Friend WithEvents adress As System.Windows.Forms.ColumnHeader
    Friend WithEvents contact As System.Windows.Forms.ColumnHeader
    Friend WithEvents tel As System.Windows.Forms.ColumnHeader
    Friend WithEvents max As System.Windows.Forms.ColumnHeader
    Friend WithEvents rest As System.Windows.Forms.ColumnHeader
    Friend WithEvents edit As System.Windows.Forms.ColumnHeader
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FacturesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FacturesClientCBToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GestionDesClientsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ValidationDuStatutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AjouterUnClientToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SupprimerUnClientToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Login As System.Windows.Forms.ColumnHeader
    Friend WithEvents passeword As System.Windows.Forms.ColumnHeader
    Friend WithEvents validation As System.Windows.Forms.ColumnHeader
    Friend WithEvents MenuToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SeDeconnecterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GestionDeCompteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChangerLeMotDePasseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents email As System.Windows.Forms.ColumnHeader
    Friend WithEvents modif_request As System.Windows.Forms.ColumnHeader
    Friend WithEvents GénérerMotDePasseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChangerLePrixToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SauvegarderEnFormatCsvToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents one_shot As System.Windows.Forms.ColumnHeader
    Friend WithEvents ValidationDeContratPrépayéToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrixDeBaseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConfigurationServeurSMTPToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EnvoyerUnEmailToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViaOutlookToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViaSMTPPrivéToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AutreToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CalendrierDesPaiementsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CréerUnBonDeCommandeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MySqlConnection1 As Devart.Data.MySql.MySqlConnection
End Class
