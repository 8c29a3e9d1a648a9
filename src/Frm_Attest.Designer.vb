<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Attest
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Attest))
        Me.Lbl_Nom = New System.Windows.Forms.Label()
        Me.Lbl_prenom = New System.Windows.Forms.Label()
        Me.Lbl_birthdate = New System.Windows.Forms.Label()
        Me.Lbl_fait = New System.Windows.Forms.Label()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.SaveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImprimerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.lbl_date = New System.Windows.Forms.Label()
        Me.MySqlConnection1 = New Devart.Data.MySql.MySqlConnection()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lbl_UE = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lbl_note = New System.Windows.Forms.Label()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.MenuStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Lbl_Nom
        '
        Me.Lbl_Nom.BackColor = System.Drawing.Color.White
        Me.Lbl_Nom.Font = New System.Drawing.Font("Segoe UI", 21.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Lbl_Nom.Location = New System.Drawing.Point(195, 411)
        Me.Lbl_Nom.Name = "Lbl_Nom"
        Me.Lbl_Nom.Size = New System.Drawing.Size(524, 45)
        Me.Lbl_Nom.TabIndex = 1
        Me.Lbl_Nom.Text = "Nom"
        '
        'Lbl_prenom
        '
        Me.Lbl_prenom.BackColor = System.Drawing.Color.White
        Me.Lbl_prenom.Font = New System.Drawing.Font("Segoe UI", 21.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Lbl_prenom.Location = New System.Drawing.Point(232, 447)
        Me.Lbl_prenom.Name = "Lbl_prenom"
        Me.Lbl_prenom.Size = New System.Drawing.Size(625, 45)
        Me.Lbl_prenom.TabIndex = 2
        Me.Lbl_prenom.Text = "Prenom"
        '
        'Lbl_birthdate
        '
        Me.Lbl_birthdate.BackColor = System.Drawing.Color.White
        Me.Lbl_birthdate.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Lbl_birthdate.Location = New System.Drawing.Point(246, 486)
        Me.Lbl_birthdate.Name = "Lbl_birthdate"
        Me.Lbl_birthdate.Size = New System.Drawing.Size(292, 31)
        Me.Lbl_birthdate.TabIndex = 3
        Me.Lbl_birthdate.Text = "Ne le"
        '
        'Lbl_fait
        '
        Me.Lbl_fait.BackColor = System.Drawing.Color.White
        Me.Lbl_fait.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Lbl_fait.Location = New System.Drawing.Point(153, 1996)
        Me.Lbl_fait.Name = "Lbl_fait"
        Me.Lbl_fait.Size = New System.Drawing.Size(166, 36)
        Me.Lbl_fait.TabIndex = 4
        Me.Lbl_fait.Text = "Le"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SaveToolStripMenuItem, Me.ImprimerToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(948, 24)
        Me.MenuStrip1.TabIndex = 5
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'SaveToolStripMenuItem
        '
        Me.SaveToolStripMenuItem.Name = "SaveToolStripMenuItem"
        Me.SaveToolStripMenuItem.Size = New System.Drawing.Size(84, 20)
        Me.SaveToolStripMenuItem.Text = "Sauvegarder"
        '
        'ImprimerToolStripMenuItem
        '
        Me.ImprimerToolStripMenuItem.Name = "ImprimerToolStripMenuItem"
        Me.ImprimerToolStripMenuItem.Size = New System.Drawing.Size(68, 20)
        Me.ImprimerToolStripMenuItem.Text = "Imprimer"
        '
        'lbl_date
        '
        Me.lbl_date.BackColor = System.Drawing.Color.White
        Me.lbl_date.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbl_date.Location = New System.Drawing.Point(497, 1251)
        Me.lbl_date.Name = "lbl_date"
        Me.lbl_date.Size = New System.Drawing.Size(1034, 44)
        Me.lbl_date.TabIndex = 6
        Me.lbl_date.Text = "Du 24/12/15 au 27/12/15 en E-LEARNING A DISTANCE"
        '
        'MySqlConnection1
        '
        Me.MySqlConnection1.ConnectionString = "User Id=<user>;Password=<password>;Host=203.0.113.10;Database=TrainingDb;P" &
    "rotocol=Http;HTTP Url=http://203.0.113.10/tunnel.php;"
        Me.MySqlConnection1.Name = "MySqlConnection1"
        Me.MySqlConnection1.Protocol = Devart.Data.MySql.MySqlProtocol.Http
        Me.MySqlConnection1.Owner = Me
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 24)
        Me.Panel1.MaximumSize = New System.Drawing.Size(1654, 2339)
        Me.Panel1.MinimumSize = New System.Drawing.Size(948, 621)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(948, 621)
        Me.Panel1.TabIndex = 7
        '
        'Panel2
        '
        Me.Panel2.BackgroundImage = Global.TELRIRIA.My.Resources.Resources.Attestation_TELRIRIA_new
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.lbl_UE)
        Me.Panel2.Controls.Add(Me.PictureBox1)
        Me.Panel2.Controls.Add(Me.lbl_note)
        Me.Panel2.Controls.Add(Me.Lbl_Nom)
        Me.Panel2.Controls.Add(Me.Lbl_fait)
        Me.Panel2.Controls.Add(Me.Lbl_birthdate)
        Me.Panel2.Controls.Add(Me.lbl_date)
        Me.Panel2.Controls.Add(Me.Lbl_prenom)
        Me.Panel2.Location = New System.Drawing.Point(3, 3)
        Me.Panel2.MaximumSize = New System.Drawing.Size(1654, 2339)
        Me.Panel2.MinimumSize = New System.Drawing.Size(1654, 2339)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1654, 2339)
        Me.Panel2.TabIndex = 7
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label2.Location = New System.Drawing.Point(498, 847)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(50, 30)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "V3"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(643, 1343)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(307, 59)
        Me.Label1.TabIndex = 10
        '
        'lbl_UE
        '
        Me.lbl_UE.BackColor = System.Drawing.Color.Gainsboro
        Me.lbl_UE.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbl_UE.Location = New System.Drawing.Point(145, 1082)
        Me.lbl_UE.Name = "lbl_UE"
        Me.lbl_UE.Size = New System.Drawing.Size(163, 31)
        Me.lbl_UE.TabIndex = 9
        Me.lbl_UE.Text = "2015/1998"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = Global.TELRIRIA.My.Resources.Resources.Tampon_TELRIRIA_TRAINING
        Me.PictureBox1.Location = New System.Drawing.Point(506, 1771)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(361, 199)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 8
        Me.PictureBox1.TabStop = False
        '
        'lbl_note
        '
        Me.lbl_note.BackColor = System.Drawing.Color.White
        Me.lbl_note.Font = New System.Drawing.Font("Segoe UI", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbl_note.Location = New System.Drawing.Point(905, 556)
        Me.lbl_note.Name = "lbl_note"
        Me.lbl_note.Size = New System.Drawing.Size(292, 38)
        Me.lbl_note.TabIndex = 7
        Me.lbl_note.Text = "20"
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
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
        'Frm_Attest
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(948, 645)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximumSize = New System.Drawing.Size(1654, 2339)
        Me.Name = "Frm_Attest"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Attestation"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Lbl_Nom As System.Windows.Forms.Label
    Friend WithEvents Lbl_prenom As System.Windows.Forms.Label
    Friend WithEvents Lbl_birthdate As System.Windows.Forms.Label
    Friend WithEvents Lbl_fait As System.Windows.Forms.Label
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents SaveToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lbl_date As System.Windows.Forms.Label
    Friend WithEvents MySqlConnection1 As Devart.Data.MySql.MySqlConnection
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ImprimerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lbl_note As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lbl_UE As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
