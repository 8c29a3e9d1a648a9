<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_ChangePass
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_ChangePass))
        Me.lbl_ChngLogin = New System.Windows.Forms.Label()
        Me.lbl_ChngPass = New System.Windows.Forms.Label()
        Me.lbl_ChngNewPass = New System.Windows.Forms.Label()
        Me.txtbx_ChngLogin = New System.Windows.Forms.TextBox()
        Me.txtbx_ChngPass = New System.Windows.Forms.TextBox()
        Me.txtbx_ChngNewPass = New System.Windows.Forms.TextBox()
        Me.Btn_ChngPass = New System.Windows.Forms.Button()
        Me.MySqlConnection1 = New Devart.Data.MySql.MySqlConnection()
        Me.SuspendLayout()
        '
        'lbl_ChngLogin
        '
        Me.lbl_ChngLogin.AutoSize = True
        Me.lbl_ChngLogin.Location = New System.Drawing.Point(12, 15)
        Me.lbl_ChngLogin.Name = "lbl_ChngLogin"
        Me.lbl_ChngLogin.Size = New System.Drawing.Size(33, 13)
        Me.lbl_ChngLogin.TabIndex = 0
        Me.lbl_ChngLogin.Text = "Login"
        '
        'lbl_ChngPass
        '
        Me.lbl_ChngPass.AutoSize = True
        Me.lbl_ChngPass.Location = New System.Drawing.Point(12, 52)
        Me.lbl_ChngPass.Name = "lbl_ChngPass"
        Me.lbl_ChngPass.Size = New System.Drawing.Size(71, 13)
        Me.lbl_ChngPass.TabIndex = 1
        Me.lbl_ChngPass.Text = "Mot de passe"
        '
        'lbl_ChngNewPass
        '
        Me.lbl_ChngNewPass.AutoSize = True
        Me.lbl_ChngNewPass.Location = New System.Drawing.Point(12, 95)
        Me.lbl_ChngNewPass.Name = "lbl_ChngNewPass"
        Me.lbl_ChngNewPass.Size = New System.Drawing.Size(117, 13)
        Me.lbl_ChngNewPass.TabIndex = 2
        Me.lbl_ChngNewPass.Text = "Nouveau mot de passe"
        '
        'txtbx_ChngLogin
        '
        Me.txtbx_ChngLogin.Location = New System.Drawing.Point(135, 12)
        Me.txtbx_ChngLogin.Name = "txtbx_ChngLogin"
        Me.txtbx_ChngLogin.Size = New System.Drawing.Size(169, 20)
        Me.txtbx_ChngLogin.TabIndex = 4
        '
        'txtbx_ChngPass
        '
        Me.txtbx_ChngPass.Location = New System.Drawing.Point(135, 49)
        Me.txtbx_ChngPass.Name = "txtbx_ChngPass"
        Me.txtbx_ChngPass.Size = New System.Drawing.Size(169, 20)
        Me.txtbx_ChngPass.TabIndex = 5
        '
        'txtbx_ChngNewPass
        '
        Me.txtbx_ChngNewPass.Location = New System.Drawing.Point(135, 95)
        Me.txtbx_ChngNewPass.Name = "txtbx_ChngNewPass"
        Me.txtbx_ChngNewPass.Size = New System.Drawing.Size(169, 20)
        Me.txtbx_ChngNewPass.TabIndex = 6
        '
        'Btn_ChngPass
        '
        Me.Btn_ChngPass.Location = New System.Drawing.Point(231, 133)
        Me.Btn_ChngPass.Name = "Btn_ChngPass"
        Me.Btn_ChngPass.Size = New System.Drawing.Size(75, 23)
        Me.Btn_ChngPass.TabIndex = 7
        Me.Btn_ChngPass.Text = "Valider"
        Me.Btn_ChngPass.UseVisualStyleBackColor = True
        '
        'MySqlConnection1
        '
        Me.MySqlConnection1.ConnectionString = "User Id=app_user;Password=CHANGE_ME;Host=203.0.113.10;Database=appdb;" & _
    "Protocol=Http;HTTP Url=http://203.0.113.10/tunnel.php;"
        Me.MySqlConnection1.Name = "MySqlConnection1"
        Me.MySqlConnection1.Protocol = Devart.Data.MySql.MySqlProtocol.Http
        Me.MySqlConnection1.Owner = Me
        '
        'Frm_ChangePass
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(318, 167)
        Me.Controls.Add(Me.Btn_ChngPass)
        Me.Controls.Add(Me.txtbx_ChngNewPass)
        Me.Controls.Add(Me.txtbx_ChngPass)
        Me.Controls.Add(Me.txtbx_ChngLogin)
        Me.Controls.Add(Me.lbl_ChngNewPass)
        Me.Controls.Add(Me.lbl_ChngPass)
        Me.Controls.Add(Me.lbl_ChngLogin)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_ChangePass"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Modification de mot de passe"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbl_ChngLogin As System.Windows.Forms.Label
    Friend WithEvents lbl_ChngPass As System.Windows.Forms.Label
    Friend WithEvents lbl_ChngNewPass As System.Windows.Forms.Label
    Friend WithEvents txtbx_ChngLogin As System.Windows.Forms.TextBox
    Friend WithEvents txtbx_ChngPass As System.Windows.Forms.TextBox
    Friend WithEvents txtbx_ChngNewPass As System.Windows.Forms.TextBox
    Friend WithEvents Btn_ChngPass As System.Windows.Forms.Button
    Friend WithEvents MySqlConnection1 As Devart.Data.MySql.MySqlConnection
End Class
