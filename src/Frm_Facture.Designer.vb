<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Facture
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Facture))
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lbl_Nfacture = New System.Windows.Forms.Label()
        Me.Lbl_datefact = New System.Windows.Forms.Label()
        Me.lbl_idclient = New System.Windows.Forms.Label()
        Me.lbl_compagny = New System.Windows.Forms.Label()
        Me.lbl_adresse = New System.Windows.Forms.Label()
        Me.lbl_zip = New System.Windows.Forms.Label()
        Me.lbl_ville = New System.Windows.Forms.Label()
        Me.lbl_jetnumb = New System.Windows.Forms.Label()
        Me.lbl_jetprix = New System.Windows.Forms.Label()
        Me.lbl_total = New System.Windows.Forms.Label()
        Me.lbl_tvatotal = New System.Windows.Forms.Label()
        Me.lbl_total2 = New System.Windows.Forms.Label()
        Me.lbl_TotalDeTVA = New System.Windows.Forms.Label()
        Me.lbl_TotalAll = New System.Windows.Forms.Label()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.SauvegarderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImprimerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.lbl_NFactureTxt = New System.Windows.Forms.Label()
        Me.Lbl_datefactTxt = New System.Windows.Forms.Label()
        Me.lbl_idclientTxt = New System.Windows.Forms.Label()
        Me.lbl_compagnyTxt = New System.Windows.Forms.Label()
        Me.lbl_adresseTxt = New System.Windows.Forms.Label()
        Me.lbl_zipTxt = New System.Windows.Forms.Label()
        Me.lbl_villeTxt = New System.Windows.Forms.Label()
        Me.lbl_BC = New System.Windows.Forms.Label()
        Me.Lbl_descr = New System.Windows.Forms.Label()
        Me.lbl_PUtxt = New System.Windows.Forms.Label()
        Me.lbl_QuantiteTxt = New System.Windows.Forms.Label()
        Me.lbl_TotalHTtxt = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.MySqlConnection1 = New Devart.Data.MySql.MySqlConnection()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(5, 42)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(290, 109)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'lbl_Nfacture
        '
        Me.lbl_Nfacture.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Nfacture.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Nfacture.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbl_Nfacture.Location = New System.Drawing.Point(526, 42)
        Me.lbl_Nfacture.Name = "lbl_Nfacture"
        Me.lbl_Nfacture.Size = New System.Drawing.Size(130, 18)
        Me.lbl_Nfacture.TabIndex = 1
        Me.lbl_Nfacture.Text = " "
        '
        'Lbl_datefact
        '
        Me.Lbl_datefact.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl_datefact.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lbl_datefact.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Lbl_datefact.Location = New System.Drawing.Point(526, 73)
        Me.Lbl_datefact.Name = "Lbl_datefact"
        Me.Lbl_datefact.Size = New System.Drawing.Size(131, 18)
        Me.Lbl_datefact.TabIndex = 2
        Me.Lbl_datefact.Text = " "
        '
        'lbl_idclient
        '
        Me.lbl_idclient.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_idclient.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_idclient.Location = New System.Drawing.Point(526, 103)
        Me.lbl_idclient.Name = "lbl_idclient"
        Me.lbl_idclient.Size = New System.Drawing.Size(130, 18)
        Me.lbl_idclient.TabIndex = 3
        Me.lbl_idclient.Text = " "
        '
        'lbl_compagny
        '
        Me.lbl_compagny.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_compagny.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_compagny.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbl_compagny.Location = New System.Drawing.Point(526, 133)
        Me.lbl_compagny.Name = "lbl_compagny"
        Me.lbl_compagny.Size = New System.Drawing.Size(130, 18)
        Me.lbl_compagny.TabIndex = 4
        Me.lbl_compagny.Text = " "
        '
        'lbl_adresse
        '
        Me.lbl_adresse.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_adresse.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_adresse.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbl_adresse.Location = New System.Drawing.Point(526, 163)
        Me.lbl_adresse.Name = "lbl_adresse"
        Me.lbl_adresse.Size = New System.Drawing.Size(130, 76)
        Me.lbl_adresse.TabIndex = 5
        Me.lbl_adresse.Text = " "
        '
        'lbl_zip
        '
        Me.lbl_zip.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_zip.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_zip.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbl_zip.Location = New System.Drawing.Point(524, 258)
        Me.lbl_zip.Name = "lbl_zip"
        Me.lbl_zip.Size = New System.Drawing.Size(133, 18)
        Me.lbl_zip.TabIndex = 6
        Me.lbl_zip.Text = " "
        '
        'lbl_ville
        '
        Me.lbl_ville.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_ville.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ville.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbl_ville.Location = New System.Drawing.Point(497, 289)
        Me.lbl_ville.Name = "lbl_ville"
        Me.lbl_ville.Size = New System.Drawing.Size(159, 18)
        Me.lbl_ville.TabIndex = 7
        Me.lbl_ville.Text = " "
        '
        'lbl_jetnumb
        '
        Me.lbl_jetnumb.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_jetnumb.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_jetnumb.Location = New System.Drawing.Point(471, 361)
        Me.lbl_jetnumb.Name = "lbl_jetnumb"
        Me.lbl_jetnumb.Size = New System.Drawing.Size(55, 18)
        Me.lbl_jetnumb.TabIndex = 8
        Me.lbl_jetnumb.Text = " "
        '
        'lbl_jetprix
        '
        Me.lbl_jetprix.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_jetprix.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_jetprix.Location = New System.Drawing.Point(532, 361)
        Me.lbl_jetprix.Name = "lbl_jetprix"
        Me.lbl_jetprix.Size = New System.Drawing.Size(55, 18)
        Me.lbl_jetprix.TabIndex = 9
        Me.lbl_jetprix.Text = " "
        '
        'lbl_total
        '
        Me.lbl_total.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_total.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_total.Location = New System.Drawing.Point(600, 361)
        Me.lbl_total.Name = "lbl_total"
        Me.lbl_total.Size = New System.Drawing.Size(55, 18)
        Me.lbl_total.TabIndex = 10
        Me.lbl_total.Text = " "
        '
        'lbl_tvatotal
        '
        Me.lbl_tvatotal.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_tvatotal.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_tvatotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbl_tvatotal.Location = New System.Drawing.Point(248, 450)
        Me.lbl_tvatotal.Name = "lbl_tvatotal"
        Me.lbl_tvatotal.Size = New System.Drawing.Size(83, 23)
        Me.lbl_tvatotal.TabIndex = 11
        Me.lbl_tvatotal.Text = " "
        '
        'lbl_total2
        '
        Me.lbl_total2.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_total2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_total2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbl_total2.Location = New System.Drawing.Point(337, 450)
        Me.lbl_total2.Name = "lbl_total2"
        Me.lbl_total2.Size = New System.Drawing.Size(92, 23)
        Me.lbl_total2.TabIndex = 12
        Me.lbl_total2.Text = " "
        '
        'lbl_TotalDeTVA
        '
        Me.lbl_TotalDeTVA.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_TotalDeTVA.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_TotalDeTVA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbl_TotalDeTVA.Location = New System.Drawing.Point(434, 450)
        Me.lbl_TotalDeTVA.Name = "lbl_TotalDeTVA"
        Me.lbl_TotalDeTVA.Size = New System.Drawing.Size(95, 23)
        Me.lbl_TotalDeTVA.TabIndex = 13
        Me.lbl_TotalDeTVA.Text = " "
        '
        'lbl_TotalAll
        '
        Me.lbl_TotalAll.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_TotalAll.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_TotalAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbl_TotalAll.Location = New System.Drawing.Point(535, 450)
        Me.lbl_TotalAll.Name = "lbl_TotalAll"
        Me.lbl_TotalAll.Size = New System.Drawing.Size(122, 23)
        Me.lbl_TotalAll.TabIndex = 14
        Me.lbl_TotalAll.Text = " "
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SauvegarderToolStripMenuItem, Me.ImprimerToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(663, 24)
        Me.MenuStrip1.TabIndex = 17
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'SauvegarderToolStripMenuItem
        '
        Me.SauvegarderToolStripMenuItem.Name = "SauvegarderToolStripMenuItem"
        Me.SauvegarderToolStripMenuItem.Size = New System.Drawing.Size(84, 20)
        Me.SauvegarderToolStripMenuItem.Text = "Sauvegarder"
        '
        'ImprimerToolStripMenuItem
        '
        Me.ImprimerToolStripMenuItem.Name = "ImprimerToolStripMenuItem"
        Me.ImprimerToolStripMenuItem.Size = New System.Drawing.Size(68, 20)
        Me.ImprimerToolStripMenuItem.Text = "Imprimer"
        '
        'lbl_NFactureTxt
        '
        Me.lbl_NFactureTxt.AutoSize = True
        Me.lbl_NFactureTxt.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_NFactureTxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbl_NFactureTxt.Location = New System.Drawing.Point(315, 43)
        Me.lbl_NFactureTxt.Name = "lbl_NFactureTxt"
        Me.lbl_NFactureTxt.Size = New System.Drawing.Size(199, 18)
        Me.lbl_NFactureTxt.TabIndex = 18
        Me.lbl_NFactureTxt.Text = "Numéro de bon de commande :"
        '
        'Lbl_datefactTxt
        '
        Me.Lbl_datefactTxt.AutoSize = True
        Me.Lbl_datefactTxt.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lbl_datefactTxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Lbl_datefactTxt.Location = New System.Drawing.Point(315, 73)
        Me.Lbl_datefactTxt.Name = "Lbl_datefactTxt"
        Me.Lbl_datefactTxt.Size = New System.Drawing.Size(128, 18)
        Me.Lbl_datefactTxt.TabIndex = 19
        Me.Lbl_datefactTxt.Text = "Date de facturation :"
        '
        'lbl_idclientTxt
        '
        Me.lbl_idclientTxt.AutoSize = True
        Me.lbl_idclientTxt.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_idclientTxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbl_idclientTxt.Location = New System.Drawing.Point(315, 103)
        Me.lbl_idclientTxt.Name = "lbl_idclientTxt"
        Me.lbl_idclientTxt.Size = New System.Drawing.Size(117, 18)
        Me.lbl_idclientTxt.TabIndex = 20
        Me.lbl_idclientTxt.Text = "Numéro de client :"
        '
        'lbl_compagnyTxt
        '
        Me.lbl_compagnyTxt.AutoSize = True
        Me.lbl_compagnyTxt.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_compagnyTxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbl_compagnyTxt.Location = New System.Drawing.Point(315, 133)
        Me.lbl_compagnyTxt.Name = "lbl_compagnyTxt"
        Me.lbl_compagnyTxt.Size = New System.Drawing.Size(111, 18)
        Me.lbl_compagnyTxt.TabIndex = 21
        Me.lbl_compagnyTxt.Text = "Nom de société :"
        '
        'lbl_adresseTxt
        '
        Me.lbl_adresseTxt.AutoSize = True
        Me.lbl_adresseTxt.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_adresseTxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbl_adresseTxt.Location = New System.Drawing.Point(315, 163)
        Me.lbl_adresseTxt.Name = "lbl_adresseTxt"
        Me.lbl_adresseTxt.Size = New System.Drawing.Size(67, 18)
        Me.lbl_adresseTxt.TabIndex = 22
        Me.lbl_adresseTxt.Text = "Adresse :"
        '
        'lbl_zipTxt
        '
        Me.lbl_zipTxt.AutoSize = True
        Me.lbl_zipTxt.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_zipTxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbl_zipTxt.Location = New System.Drawing.Point(315, 259)
        Me.lbl_zipTxt.Name = "lbl_zipTxt"
        Me.lbl_zipTxt.Size = New System.Drawing.Size(89, 18)
        Me.lbl_zipTxt.TabIndex = 23
        Me.lbl_zipTxt.Text = "Code postal :"
        '
        'lbl_villeTxt
        '
        Me.lbl_villeTxt.AutoSize = True
        Me.lbl_villeTxt.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_villeTxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbl_villeTxt.Location = New System.Drawing.Point(315, 289)
        Me.lbl_villeTxt.Name = "lbl_villeTxt"
        Me.lbl_villeTxt.Size = New System.Drawing.Size(42, 18)
        Me.lbl_villeTxt.TabIndex = 24
        Me.lbl_villeTxt.Text = "Ville :"
        '
        'lbl_BC
        '
        Me.lbl_BC.AutoSize = True
        Me.lbl_BC.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbl_BC.Location = New System.Drawing.Point(190, 4)
        Me.lbl_BC.Name = "lbl_BC"
        Me.lbl_BC.Size = New System.Drawing.Size(313, 25)
        Me.lbl_BC.TabIndex = 25
        Me.lbl_BC.Text = "B O N    D E   C O M M A N D E"
        '
        'Lbl_descr
        '
        Me.Lbl_descr.AutoSize = True
        Me.Lbl_descr.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lbl_descr.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Lbl_descr.Location = New System.Drawing.Point(23, 340)
        Me.Lbl_descr.Name = "Lbl_descr"
        Me.Lbl_descr.Size = New System.Drawing.Size(393, 50)
        Me.Lbl_descr.TabIndex = 26
        Me.Lbl_descr.Text = "Formation des personnes autres que les passagers qui doivent " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "bénéficier d’un accès sans escorte aux z" & _
    "ones de sûreté à accès " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "réglementé "
        '
        'lbl_PUtxt
        '
        Me.lbl_PUtxt.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_PUtxt.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_PUtxt.Location = New System.Drawing.Point(532, 340)
        Me.lbl_PUtxt.Name = "lbl_PUtxt"
        Me.lbl_PUtxt.Size = New System.Drawing.Size(55, 18)
        Me.lbl_PUtxt.TabIndex = 30
        Me.lbl_PUtxt.Text = "PU HT"
        '
        'lbl_QuantiteTxt
        '
        Me.lbl_QuantiteTxt.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_QuantiteTxt.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_QuantiteTxt.Location = New System.Drawing.Point(471, 340)
        Me.lbl_QuantiteTxt.Name = "lbl_QuantiteTxt"
        Me.lbl_QuantiteTxt.Size = New System.Drawing.Size(55, 18)
        Me.lbl_QuantiteTxt.TabIndex = 31
        Me.lbl_QuantiteTxt.Text = "Quantité"
        '
        'lbl_TotalHTtxt
        '
        Me.lbl_TotalHTtxt.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_TotalHTtxt.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_TotalHTtxt.Location = New System.Drawing.Point(600, 340)
        Me.lbl_TotalHTtxt.Name = "lbl_TotalHTtxt"
        Me.lbl_TotalHTtxt.Size = New System.Drawing.Size(55, 18)
        Me.lbl_TotalHTtxt.TabIndex = 32
        Me.lbl_TotalHTtxt.Text = " Total HT"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label1.Location = New System.Drawing.Point(248, 412)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(83, 23)
        Me.Label1.TabIndex = 33
        Me.Label1.Text = " %TVA "
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label2.Location = New System.Drawing.Point(337, 412)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(92, 23)
        Me.Label2.TabIndex = 34
        Me.Label2.Text = "Total HT €"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label3.Location = New System.Drawing.Point(434, 412)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(95, 23)
        Me.Label3.TabIndex = 35
        Me.Label3.Text = "Total TVA €"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label4.Location = New System.Drawing.Point(535, 412)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(122, 23)
        Me.Label4.TabIndex = 36
        Me.Label4.Text = "Total TTC à payer"
        '
        'MySqlConnection1
        '
        Me.MySqlConnection1.ConnectionString = "User Id=<DB_USER>;Password=<DB_PASSWORD>;Host=203.0.113.10;Database=AppDb;P" & _
    "rotocol=Http;HTTP Url=http://203.0.113.10/tunnel.php;"
        Me.MySqlConnection1.Name = "MySqlConnection1"
        Me.MySqlConnection1.Protocol = Devart.Data.MySql.MySqlProtocol.Http
        Me.MySqlConnection1.Owner = Me
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label5.Location = New System.Drawing.Point(8, 491)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(538, 20)
        Me.Label5.TabIndex = 38
        Me.Label5.Text = "- Bon de commande à imprimer et retourner avec votre règlement à ORGANISME EXEMPLE" & _
    "."
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.ShowIcon = False
        Me.PrintPreviewDialog1.Visible = False
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.Label6.Location = New System.Drawing.Point(14, 157)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(281, 150)
        Me.Label6.TabIndex = 39
        Me.Label6.Text = "ORGANISME EXEMPLE" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Parc Exemple" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "12 rue Exemple" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Bâtiment A" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "00000 Villexe" & _
    "mple" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Numéro de TVA: FR00000000000" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "SIRET : 00000000000000" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "R.C.S. Villexemple B 000 000" & _
    " 000-"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lbl_jetprix)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.lbl_Nfacture)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Lbl_datefact)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.lbl_idclient)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.lbl_compagny)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.lbl_adresse)
        Me.Panel1.Controls.Add(Me.lbl_TotalHTtxt)
        Me.Panel1.Controls.Add(Me.lbl_zip)
        Me.Panel1.Controls.Add(Me.lbl_QuantiteTxt)
        Me.Panel1.Controls.Add(Me.lbl_ville)
        Me.Panel1.Controls.Add(Me.lbl_PUtxt)
        Me.Panel1.Controls.Add(Me.lbl_jetnumb)
        Me.Panel1.Controls.Add(Me.Lbl_descr)
        Me.Panel1.Controls.Add(Me.lbl_total)
        Me.Panel1.Controls.Add(Me.lbl_BC)
        Me.Panel1.Controls.Add(Me.lbl_tvatotal)
        Me.Panel1.Controls.Add(Me.lbl_villeTxt)
        Me.Panel1.Controls.Add(Me.lbl_total2)
        Me.Panel1.Controls.Add(Me.lbl_zipTxt)
        Me.Panel1.Controls.Add(Me.lbl_TotalDeTVA)
        Me.Panel1.Controls.Add(Me.lbl_adresseTxt)
        Me.Panel1.Controls.Add(Me.lbl_TotalAll)
        Me.Panel1.Controls.Add(Me.lbl_compagnyTxt)
        Me.Panel1.Controls.Add(Me.lbl_NFactureTxt)
        Me.Panel1.Controls.Add(Me.lbl_idclientTxt)
        Me.Panel1.Controls.Add(Me.Lbl_datefactTxt)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 24)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(663, 514)
        Me.Panel1.TabIndex = 40
        '
        'Frm_Facture
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(663, 538)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_Facture"
        Me.Text = "Bon de commande"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lbl_Nfacture As System.Windows.Forms.Label
    Friend WithEvents Lbl_datefact As System.Windows.Forms.Label
    Friend WithEvents lbl_idclient As System.Windows.Forms.Label
    Friend WithEvents lbl_compagny As System.Windows.Forms.Label
    Friend WithEvents lbl_adresse As System.Windows.Forms.Label
    Friend WithEvents lbl_zip As System.Windows.Forms.Label
    Friend WithEvents lbl_ville As System.Windows.Forms.Label
    Friend WithEvents lbl_jetnumb As System.Windows.Forms.Label
    Friend WithEvents lbl_jetprix As System.Windows.Forms.Label
    Friend WithEvents lbl_total As System.Windows.Forms.Label
    Friend WithEvents lbl_tvatotal As System.Windows.Forms.Label
    Friend WithEvents lbl_total2 As System.Windows.Forms.Label
    Friend WithEvents lbl_TotalDeTVA As System.Windows.Forms.Label
    Friend WithEvents lbl_TotalAll As System.Windows.Forms.Label
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents SauvegarderToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lbl_NFactureTxt As System.Windows.Forms.Label
    Friend WithEvents Lbl_datefactTxt As System.Windows.Forms.Label
    Friend WithEvents lbl_idclientTxt As System.Windows.Forms.Label
    Friend WithEvents lbl_compagnyTxt As System.Windows.Forms.Label
    Friend WithEvents lbl_adresseTxt As System.Windows.Forms.Label
    Friend WithEvents lbl_zipTxt As System.Windows.Forms.Label
    Friend WithEvents lbl_villeTxt As System.Windows.Forms.Label
    Friend WithEvents lbl_BC As System.Windows.Forms.Label
    Friend WithEvents Lbl_descr As System.Windows.Forms.Label
    Friend WithEvents lbl_PUtxt As System.Windows.Forms.Label
    Friend WithEvents lbl_QuantiteTxt As System.Windows.Forms.Label
    Friend WithEvents lbl_TotalHTtxt As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents MySqlConnection1 As Devart.Data.MySql.MySqlConnection
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ImprimerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
End Class
