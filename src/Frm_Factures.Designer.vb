<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Factures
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Factures))
        Me.LstVw_factures = New System.Windows.Forms.ListView()
        Me.ClmnHdr_IdClient = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ClmnHdr_client = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ClmnHdr_factureID = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ClmnHdr_totalprice = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ClmnHdr_factureDate = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.SauvegarderEnFormatCsvToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GénérerUneFactureToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MySqlConnection1 = New Devart.Data.MySql.MySqlConnection()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'LstVw_factures
        '
        Me.LstVw_factures.CheckBoxes = True
        Me.LstVw_factures.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ClmnHdr_IdClient, Me.ClmnHdr_client, Me.ClmnHdr_factureID, Me.ClmnHdr_totalprice, Me.ClmnHdr_factureDate})
        Me.LstVw_factures.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LstVw_factures.Location = New System.Drawing.Point(0, 24)
        Me.LstVw_factures.Name = "LstVw_factures"
        Me.LstVw_factures.Size = New System.Drawing.Size(624, 417)
        Me.LstVw_factures.TabIndex = 0
        Me.LstVw_factures.UseCompatibleStateImageBehavior = False
        Me.LstVw_factures.View = System.Windows.Forms.View.Details
        '
        'ClmnHdr_IdClient
        '
        Me.ClmnHdr_IdClient.Text = "ID Client"
        '
        'ClmnHdr_client
        '
        Me.ClmnHdr_client.Text = "Société"
        Me.ClmnHdr_client.Width = 207
        '
        'ClmnHdr_factureID
        '
        Me.ClmnHdr_factureID.Text = "Numéro de bon de commande"
        Me.ClmnHdr_factureID.Width = 114
        '
        'ClmnHdr_totalprice
        '
        Me.ClmnHdr_totalprice.Text = "Somme totale"
        Me.ClmnHdr_totalprice.Width = 108
        '
        'ClmnHdr_factureDate
        '
        Me.ClmnHdr_factureDate.Text = "Date"
        Me.ClmnHdr_factureDate.Width = 189
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SauvegarderEnFormatCsvToolStripMenuItem, Me.GénérerUneFactureToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(624, 24)
        Me.MenuStrip1.TabIndex = 1
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'SauvegarderEnFormatCsvToolStripMenuItem
        '
        Me.SauvegarderEnFormatCsvToolStripMenuItem.Name = "SauvegarderEnFormatCsvToolStripMenuItem"
        Me.SauvegarderEnFormatCsvToolStripMenuItem.Size = New System.Drawing.Size(159, 20)
        Me.SauvegarderEnFormatCsvToolStripMenuItem.Text = "Sauvegarder en format csv"
        '
        'GénérerUneFactureToolStripMenuItem
        '
        Me.GénérerUneFactureToolStripMenuItem.Name = "GénérerUneFactureToolStripMenuItem"
        Me.GénérerUneFactureToolStripMenuItem.Size = New System.Drawing.Size(181, 20)
        Me.GénérerUneFactureToolStripMenuItem.Text = "Générer un bon de commande"
        Me.GénérerUneFactureToolStripMenuItem.Visible = False
        '
        'MySqlConnection1
        '
        Me.MySqlConnection1.ConnectionString = "User Id=student;Password=YOUR_PASSWORD;Host=203.0.113.10;Database=Alledor" & _
            ";Protocol=Http;HTTP Url=http://203.0.113.10/tunnel.php;"
        Me.MySqlConnection1.Name = "MySqlConnection1"
        Me.MySqlConnection1.Protocol = Devart.Data.MySql.MySqlProtocol.Http
        Me.MySqlConnection1.Owner = Me
        '
        'Frm_Factures
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(624, 441)
        Me.Controls.Add(Me.LstVw_factures)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Frm_Factures"
        Me.Text = "Mes Bons de Commande"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LstVw_factures As System.Windows.Forms.ListView
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents SauvegarderEnFormatCsvToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClmnHdr_client As System.Windows.Forms.ColumnHeader
    Friend WithEvents ClmnHdr_factureID As System.Windows.Forms.ColumnHeader
    Friend WithEvents ClmnHdr_totalprice As System.Windows.Forms.ColumnHeader
    Friend WithEvents ClmnHdr_factureDate As System.Windows.Forms.ColumnHeader
    Friend WithEvents GénérerUneFactureToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClmnHdr_IdClient As System.Windows.Forms.ColumnHeader
    Friend WithEvents MySqlConnection1 As Devart.Data.MySql.MySqlConnection
End Class
