<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_InvoiceDayTable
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_InvoiceDayTable))
        Me.MnStrp_InvoiceDay = New System.Windows.Forms.MenuStrip
        Me.SauvegarderEnFormatCsvToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ChangerLeJourDeRappelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LstVw_InvoiceDay = New System.Windows.Forms.ListView
        Me.ClmnHdr_corsur_id = New System.Windows.Forms.ColumnHeader
        Me.ClmnHdr_compagny = New System.Windows.Forms.ColumnHeader
        Me.ClmnHdr_InvoiceDay = New System.Windows.Forms.ColumnHeader
        Me.MySqlConnection1 = New Devart.Data.MySql.MySqlConnection
        Me.MnStrp_InvoiceDay.SuspendLayout()
        Me.SuspendLayout()
        '
        'MnStrp_InvoiceDay
        '
        Me.MnStrp_InvoiceDay.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SauvegarderEnFormatCsvToolStripMenuItem, Me.ChangerLeJourDeRappelToolStripMenuItem})
        Me.MnStrp_InvoiceDay.Location = New System.Drawing.Point(0, 0)
        Me.MnStrp_InvoiceDay.Name = "MnStrp_InvoiceDay"
        Me.MnStrp_InvoiceDay.Size = New System.Drawing.Size(473, 24)
        Me.MnStrp_InvoiceDay.TabIndex = 0
        Me.MnStrp_InvoiceDay.Text = "MenuStrip1"
        '
        'SauvegarderEnFormatCsvToolStripMenuItem
        '
        Me.SauvegarderEnFormatCsvToolStripMenuItem.Name = "SauvegarderEnFormatCsvToolStripMenuItem"
        Me.SauvegarderEnFormatCsvToolStripMenuItem.Size = New System.Drawing.Size(159, 20)
        Me.SauvegarderEnFormatCsvToolStripMenuItem.Text = "Sauvegarder en format csv"
        '
        'ChangerLeJourDeRappelToolStripMenuItem
        '
        Me.ChangerLeJourDeRappelToolStripMenuItem.Name = "ChangerLeJourDeRappelToolStripMenuItem"
        Me.ChangerLeJourDeRappelToolStripMenuItem.Size = New System.Drawing.Size(152, 20)
        Me.ChangerLeJourDeRappelToolStripMenuItem.Text = "Changer le jour de rappel"
        '
        'LstVw_InvoiceDay
        '
        Me.LstVw_InvoiceDay.CheckBoxes = True
        Me.LstVw_InvoiceDay.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ClmnHdr_corsur_id, Me.ClmnHdr_compagny, Me.ClmnHdr_InvoiceDay})
        Me.LstVw_InvoiceDay.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LstVw_InvoiceDay.Location = New System.Drawing.Point(0, 24)
        Me.LstVw_InvoiceDay.Name = "LstVw_InvoiceDay"
        Me.LstVw_InvoiceDay.Size = New System.Drawing.Size(473, 335)
        Me.LstVw_InvoiceDay.TabIndex = 1
        Me.LstVw_InvoiceDay.UseCompatibleStateImageBehavior = False
        Me.LstVw_InvoiceDay.View = System.Windows.Forms.View.Details
        '
        'ClmnHdr_corsur_id
        '
        Me.ClmnHdr_corsur_id.Text = "Client ID"
        Me.ClmnHdr_corsur_id.Width = 76
        '
        'ClmnHdr_compagny
        '
        Me.ClmnHdr_compagny.Text = "Soci" & Global.Microsoft.VisualBasic.ChrW(233) & "t" & Global.Microsoft.VisualBasic.ChrW(233)
        Me.ClmnHdr_compagny.Width = 293
        '
        'ClmnHdr_InvoiceDay
        '
        Me.ClmnHdr_InvoiceDay.Text = "Jour de rappel"
        Me.ClmnHdr_InvoiceDay.Width = 100
        '
        'MySqlConnection1
        '
        Me.MySqlConnection1.ConnectionString = "User Id=YOUR_USER;Password=YOUR_PASSWORD;Host=203.0.113.10;Database=billing_db;" & _
            "Protocol=Http;HTTP Url=http://203.0.113.10/tunnel.php;"
        Me.MySqlConnection1.Name = "MySqlConnection1"
        Me.MySqlConnection1.Protocol = Devart.Data.MySql.MySqlProtocol.Http
        Me.MySqlConnection1.Owner = Me
        '
        'Frm_InvoiceDayTable
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(473, 359)
        Me.Controls.Add(Me.LstVw_InvoiceDay)
        Me.Controls.Add(Me.MnStrp_InvoiceDay)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MnStrp_InvoiceDay
        Me.Name = "Frm_InvoiceDayTable"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Calendrier des paiements"
        Me.MnStrp_InvoiceDay.ResumeLayout(False)
        Me.MnStrp_InvoiceDay.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MnStrp_InvoiceDay As System.Windows.Forms.MenuStrip
    Friend WithEvents SauvegarderEnFormatCsvToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LstVw_InvoiceDay As System.Windows.Forms.ListView
    Friend WithEvents ClmnHdr_corsur_id As System.Windows.Forms.ColumnHeader
    Friend WithEvents ClmnHdr_compagny As System.Windows.Forms.ColumnHeader
    Friend WithEvents ClmnHdr_InvoiceDay As System.Windows.Forms.ColumnHeader
    Friend WithEvents ChangerLeJourDeRappelToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MySqlConnection1 As Devart.Data.MySql.MySqlConnection
End Class
