<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Login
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Login))
        Me.TxtBx_Login = New System.Windows.Forms.TextBox()
        Me.TxtBx_Pass = New System.Windows.Forms.TextBox()
        Me.Lbl_Login = New System.Windows.Forms.Label()
        Me.Lbl_Pass = New System.Windows.Forms.Label()
        Me.Lbl_Group = New System.Windows.Forms.Label()
        Me.CmbBx_Group = New System.Windows.Forms.ComboBox()
        Me.TbCntrl_Login = New System.Windows.Forms.TabControl()
        Me.TbPg_Login = New System.Windows.Forms.TabPage()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Lbl_version = New System.Windows.Forms.Label()
        Me.Btn_NewClient = New System.Windows.Forms.Button()
        Me.Btn_Login = New System.Windows.Forms.Button()
        Me.MySqlConnection1 = New Devart.Data.MySql.MySqlConnection()
        Me.Pnl_login = New System.Windows.Forms.Panel()
        Me.TbCntrl_Login.SuspendLayout()
        Me.TbPg_Login.SuspendLayout()
        Me.SuspendLayout()
        '
        'TxtBx_Login
        '
        Me.TxtBx_Login.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.TxtBx_Login.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.TxtBx_Login.Location = New System.Drawing.Point(225, 146)
        Me.TxtBx_Login.Name = "TxtBx_Login"
        Me.TxtBx_Login.Size = New System.Drawing.Size(221, 29)
        Me.TxtBx_Login.TabIndex = 0
        '
        'TxtBx_Pass
        '
        Me.TxtBx_Pass.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.TxtBx_Pass.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.TxtBx_Pass.Location = New System.Drawing.Point(225, 219)
        Me.TxtBx_Pass.Name = "TxtBx_Pass"
        Me.TxtBx_Pass.Size = New System.Drawing.Size(221, 29)
        Me.TxtBx_Pass.TabIndex = 1
        '
        'Lbl_Login
        '
        Me.Lbl_Login.AutoSize = True
        Me.Lbl_Login.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Lbl_Login.ForeColor = System.Drawing.SystemColors.ControlLight
        Me.Lbl_Login.Location = New System.Drawing.Point(26, 145)
        Me.Lbl_Login.Name = "Lbl_Login"
        Me.Lbl_Login.Size = New System.Drawing.Size(168, 25)
        Me.Lbl_Login.TabIndex = 3
        Me.Lbl_Login.Text = "Nom d'utilisateur"
        '
        'Lbl_Pass
        '
        Me.Lbl_Pass.AutoSize = True
        Me.Lbl_Pass.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Lbl_Pass.ForeColor = System.Drawing.SystemColors.ControlLight
        Me.Lbl_Pass.Location = New System.Drawing.Point(26, 218)
        Me.Lbl_Pass.Name = "Lbl_Pass"
        Me.Lbl_Pass.Size = New System.Drawing.Size(129, 25)
        Me.Lbl_Pass.TabIndex = 4
        Me.Lbl_Pass.Text = "Mot de passe"
        '
        'Lbl_Group
        '
        Me.Lbl_Group.AutoSize = True
        Me.Lbl_Group.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Lbl_Group.ForeColor = System.Drawing.SystemColors.ControlLight
        Me.Lbl_Group.Location = New System.Drawing.Point(26, 73)
        Me.Lbl_Group.Name = "Lbl_Group"
        Me.Lbl_Group.Size = New System.Drawing.Size(80, 25)
        Me.Lbl_Group.TabIndex = 6
        Me.Lbl_Group.Text = "Groupe"
        '
        'CmbBx_Group
        '
        Me.CmbBx_Group.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.CmbBx_Group.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbBx_Group.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmbBx_Group.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.CmbBx_Group.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmbBx_Group.FormattingEnabled = True
        Me.CmbBx_Group.Items.AddRange(New Object() {"ACCES CORSUR", "ADMINISTRATEUR"})
        Me.CmbBx_Group.Location = New System.Drawing.Point(225, 74)
        Me.CmbBx_Group.Name = "CmbBx_Group"
        Me.CmbBx_Group.Size = New System.Drawing.Size(221, 28)
        Me.CmbBx_Group.TabIndex = 7
        '
        'TbCntrl_Login
        '
        Me.TbCntrl_Login.Controls.Add(Me.TbPg_Login)
        Me.TbCntrl_Login.Location = New System.Drawing.Point(-4, 69)
        Me.TbCntrl_Login.Name = "TbCntrl_Login"
        Me.TbCntrl_Login.SelectedIndex = 0
        Me.TbCntrl_Login.Size = New System.Drawing.Size(467, 462)
        Me.TbCntrl_Login.TabIndex = 8
        '
        'TbPg_Login
        '
        Me.TbPg_Login.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.TbPg_Login.Controls.Add(Me.Label1)
        Me.TbPg_Login.Controls.Add(Me.Lbl_version)
        Me.TbPg_Login.Controls.Add(Me.Btn_NewClient)
        Me.TbPg_Login.Controls.Add(Me.Lbl_Pass)
        Me.TbPg_Login.Controls.Add(Me.CmbBx_Group)
        Me.TbPg_Login.Controls.Add(Me.TxtBx_Login)
        Me.TbPg_Login.Controls.Add(Me.Lbl_Group)
        Me.TbPg_Login.Controls.Add(Me.TxtBx_Pass)
        Me.TbPg_Login.Controls.Add(Me.Btn_Login)
        Me.TbPg_Login.Controls.Add(Me.Lbl_Login)
        Me.TbPg_Login.Location = New System.Drawing.Point(4, 22)
        Me.TbPg_Login.Name = "TbPg_Login"
        Me.TbPg_Login.Padding = New System.Windows.Forms.Padding(3)
        Me.TbPg_Login.Size = New System.Drawing.Size(459, 436)
        Me.TbPg_Login.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Gray
        Me.Label1.Location = New System.Drawing.Point(3, 411)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(270, 22)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "N° approbation du cours de formation utilisé et n° de version: " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "V1 E-LEARNING Approuvé sous le numéro FR/TR/2015/03-035"
        '
        'Lbl_version
        '
        Me.Lbl_version.AutoSize = True
        Me.Lbl_version.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Lbl_version.ForeColor = System.Drawing.Color.Gray
        Me.Lbl_version.Location = New System.Drawing.Point(344, 29)
        Me.Lbl_version.Name = "Lbl_version"
        Me.Lbl_version.Size = New System.Drawing.Size(0, 11)
        Me.Lbl_version.TabIndex = 10
        '
        'Btn_NewClient
        '
        Me.Btn_NewClient.BackColor = System.Drawing.Color.RoyalBlue
        Me.Btn_NewClient.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn_NewClient.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Btn_NewClient.ForeColor = System.Drawing.Color.White
        Me.Btn_NewClient.Image = CType(resources.GetObject("Btn_NewClient.Image"), System.Drawing.Image)
        Me.Btn_NewClient.Location = New System.Drawing.Point(31, 281)
        Me.Btn_NewClient.Name = "Btn_NewClient"
        Me.Btn_NewClient.Size = New System.Drawing.Size(124, 124)
        Me.Btn_NewClient.TabIndex = 8
        Me.Btn_NewClient.Text = "Nouveau client"
        Me.Btn_NewClient.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Btn_NewClient.UseVisualStyleBackColor = False
        '
        'Btn_Login
        '
        Me.Btn_Login.BackColor = System.Drawing.Color.Green
        Me.Btn_Login.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn_Login.Font = New System.Drawing.Font("Segoe UI", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Btn_Login.ForeColor = System.Drawing.Color.White
        Me.Btn_Login.Image = CType(resources.GetObject("Btn_Login.Image"), System.Drawing.Image)
        Me.Btn_Login.Location = New System.Drawing.Point(322, 281)
        Me.Btn_Login.Name = "Btn_Login"
        Me.Btn_Login.Size = New System.Drawing.Size(124, 124)
        Me.Btn_Login.TabIndex = 2
        Me.Btn_Login.Text = "Accéder à mon compte"
        Me.Btn_Login.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Btn_Login.UseVisualStyleBackColor = False
        '
        'MySqlConnection1
        '
        Me.MySqlConnection1.ConnectionString = "User Id=student;Password=<password>;Host=203.0.113.10;Database=Alledor;" & _
            "Protocol=Http;HTTP Url=http://203.0.113.10/tunnel.php;"
        Me.MySqlConnection1.Name = "MySqlConnection1"
        Me.MySqlConnection1.Protocol = Devart.Data.MySql.MySqlProtocol.Http
        Me.MySqlConnection1.Owner = Me
        '
        'Pnl_login
        '
        Me.Pnl_login.BackgroundImage = My.Resources.Resources.TELRIRIA_TRAINING___LOGO_GIF_blanc
        Me.Pnl_login.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Pnl_login.Location = New System.Drawing.Point(-2, -5)
        Me.Pnl_login.Name = "Pnl_login"
        Me.Pnl_login.Size = New System.Drawing.Size(461, 108)
        Me.Pnl_login.TabIndex = 5
        '
        'Frm_Login
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(458, 527)
        Me.Controls.Add(Me.Pnl_login)
        Me.Controls.Add(Me.TbCntrl_Login)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_Login"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FOAD TELRIRIA"
        Me.TbCntrl_Login.ResumeLayout(False)
        Me.TbPg_Login.ResumeLayout(False)
        Me.TbPg_Login.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TxtBx_Login As System.Windows.Forms.TextBox
    Friend WithEvents TxtBx_Pass As System.Windows.Forms.TextBox
    Friend WithEvents Btn_Login As System.Windows.Forms.Button
    Friend WithEvents Lbl_Login As System.Windows.Forms.Label
    Friend WithEvents Lbl_Pass As System.Windows.Forms.Label
    Friend WithEvents Pnl_login As System.Windows.Forms.Panel
    Friend WithEvents Lbl_Group As System.Windows.Forms.Label
    Friend WithEvents CmbBx_Group As System.Windows.Forms.ComboBox
    Friend WithEvents TbCntrl_Login As System.Windows.Forms.TabControl
    Friend WithEvents TbPg_Login As System.Windows.Forms.TabPage
    Friend WithEvents Btn_NewClient As System.Windows.Forms.Button
    Friend WithEvents Lbl_version As System.Windows.Forms.Label
    Friend WithEvents MySqlConnection1 As Devart.Data.MySql.MySqlConnection
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
