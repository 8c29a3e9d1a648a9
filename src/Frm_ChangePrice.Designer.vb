<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_ChangePrice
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_ChangePrice))
        Me.LstVw_Price = New System.Windows.Forms.ListView()
        Me.ID = New System.Windows.Forms.ColumnHeader()
        Me.Corsur = New System.Windows.Forms.ColumnHeader()
        Me.Price = New System.Windows.Forms.ColumnHeader()
        Me.DateModif = New System.Windows.Forms.ColumnHeader()
        Me.MnStrp_ChangePrice = New System.Windows.Forms.MenuStrip()
        Me.ChangerLePrixToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HistoriqueDePrixToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrixParClientToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SauvegarderEnFormatCsvToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MySqlConnection1 = New Devart.Data.MySql.MySqlConnection()
        Me.MnStrp_ChangePrice.SuspendLayout()
        Me.SuspendLayout()
        '
        'LstVw_Price
        '
        Me.LstVw_Price.CheckBoxes = True
        Me.LstVw_Price.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ID, Me.Corsur, Me.Price, Me.DateModif})
        Me.LstVw_Price.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LstVw_Price.Location = New System.Drawing.Point(0, 24)
        Me.LstVw_Price.Name = "LstVw_Price"
        Me.LstVw_Price.Size = New System.Drawing.Size(624, 417)
        Me.LstVw_Price.TabIndex = 0
        Me.LstVw_Price.UseCompatibleStateImageBehavior = False
        Me.LstVw_Price.View = System.Windows.Forms.View.Details
        '
        'ID
        '
        Me.ID.Text = "ID"
        Me.ID.Width = 72
        '
        'Corsur
        '
        Me.Corsur.Text = "Client"
        Me.Corsur.Width = 191
        '
        'Price
        '
        Me.Price.Text = "Prix"
        Me.Price.Width = 108
        '
        'DateModif
        '
        Me.DateModif.Text = "Date"
        Me.DateModif.Width = 81
        '
        'MnStrp_ChangePrice
        '
        Me.MnStrp_ChangePrice.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ChangerLePrixToolStripMenuItem, Me.HistoriqueDePrixToolStripMenuItem, Me.PrixParClientToolStripMenuItem, Me.SauvegarderEnFormatCsvToolStripMenuItem})
        Me.MnStrp_ChangePrice.Location = New System.Drawing.Point(0, 0)
        Me.MnStrp_ChangePrice.Name = "MnStrp_ChangePrice"
        Me.MnStrp_ChangePrice.Size = New System.Drawing.Size(624, 24)
        Me.MnStrp_ChangePrice.TabIndex = 1
        Me.MnStrp_ChangePrice.Text = "MenuStrip1"
        '
        'ChangerLePrixToolStripMenuItem
        '
        Me.ChangerLePrixToolStripMenuItem.Name = "ChangerLePrixToolStripMenuItem"
        Me.ChangerLePrixToolStripMenuItem.Size = New System.Drawing.Size(98, 20)
        Me.ChangerLePrixToolStripMenuItem.Text = "Changer le prix"
        '
        'HistoriqueDePrixToolStripMenuItem
        '
        Me.HistoriqueDePrixToolStripMenuItem.Name = "HistoriqueDePrixToolStripMenuItem"
        Me.HistoriqueDePrixToolStripMenuItem.Size = New System.Drawing.Size(112, 20)
        Me.HistoriqueDePrixToolStripMenuItem.Text = "Historique de prix"
        '
        'PrixParClientToolStripMenuItem
        '
        Me.PrixParClientToolStripMenuItem.Name = "PrixParClientToolStripMenuItem"
        Me.PrixParClientToolStripMenuItem.Size = New System.Drawing.Size(90, 20)
        Me.PrixParClientToolStripMenuItem.Text = "Prix par client"
        '
        'SauvegarderEnFormatCsvToolStripMenuItem
        '
        Me.SauvegarderEnFormatCsvToolStripMenuItem.Name = "SauvegarderEnFormatCsvToolStripMenuItem"
        Me.SauvegarderEnFormatCsvToolStripMenuItem.Size = New System.Drawing.Size(159, 20)
        Me.SauvegarderEnFormatCsvToolStripMenuItem.Text = "Sauvegarder en format csv"
        '
        'MySqlConnection1
        '
        Me.MySqlConnection1.ConnectionString = "User Id=<db_user>;Password=<db_password>;Host=203.0.113.10;Database=Alledor;Protocol=Http;HTTP Url=http://203.0.113.10/tunnel.php;"
        Me.MySqlConnection1.Name = "MySqlConnection1"
        Me.MySqlConnection1.Protocol = Devart.Data.MySql.MySqlProtocol.Http
        Me.MySqlConnection1.Owner = Me
        '
        'Frm_ChangePrice
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(624, 441)
        Me.Controls.Add(Me.LstVw_Price)
        Me.Controls.Add(Me.MnStrp_ChangePrice)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MnStrp_ChangePrice
        Me.Name = "Frm_ChangePrice"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Changer le prix"
        Me.MnStrp_ChangePrice.ResumeLayout(False)
        Me.MnStrp_ChangePrice.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LstVw_Price As System.Windows.Forms.ListView
    Friend WithEvents ID As System.Windows.Forms.ColumnHeader
    Friend WithEvents Corsur As System.Windows.Forms.ColumnHeader
    Friend WithEvents Price As System.Windows.Forms.ColumnHeader
    Friend WithEvents DateModif As System.Windows.Forms.ColumnHeader
    Friend WithEvents MnStrp_ChangePrice As System.Windows.Forms.MenuStrip
    Friend WithEvents ChangerLePrixToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HistoriqueDePrixToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrixParClientToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SauvegarderEnFormatCsvToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MySqlConnection1 As Devart.Data.MySql.MySqlConnection
End Class
