<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_AddJet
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_AddJet))
        Me.Lbl_AddJet = New System.Windows.Forms.Label()
        Me.TxtBx_AddJet = New System.Windows.Forms.TextBox()
        Me.Bttn_AddJet = New System.Windows.Forms.Button()
        Me.MySqlConnection1 = New Devart.Data.MySql.MySqlConnection()
        Me.Btn_Annuler = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Lbl_AddJet
        '
        Me.Lbl_AddJet.AutoSize = True
        Me.Lbl_AddJet.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Lbl_AddJet.Location = New System.Drawing.Point(12, 25)
        Me.Lbl_AddJet.Name = "Lbl_AddJet"
        Me.Lbl_AddJet.Size = New System.Drawing.Size(261, 36)
        Me.Lbl_AddJet.TabIndex = 0
        Me.Lbl_AddJet.Text = "Combien de jeton voulez-vous ajouter " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "pour l’entr" & _
    "eprise ?"
        Me.Lbl_AddJet.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TxtBx_AddJet
        '
        Me.TxtBx_AddJet.Location = New System.Drawing.Point(82, 82)
        Me.TxtBx_AddJet.Name = "TxtBx_AddJet"
        Me.TxtBx_AddJet.Size = New System.Drawing.Size(115, 20)
        Me.TxtBx_AddJet.TabIndex = 1
        '
        'Bttn_AddJet
        '
        Me.Bttn_AddJet.Location = New System.Drawing.Point(172, 131)
        Me.Bttn_AddJet.Name = "Bttn_AddJet"
        Me.Bttn_AddJet.Size = New System.Drawing.Size(75, 23)
        Me.Bttn_AddJet.TabIndex = 2
        Me.Bttn_AddJet.Text = "Valider"
        Me.Bttn_AddJet.UseVisualStyleBackColor = True
        '
        'MySqlConnection1
        '
        Me.MySqlConnection1.ConnectionString = "User Id=student;Password=<password>;Host=203.0.113.10;Database=AppDb;" & _
    "Protocol=Http;HTTP Url=http://203.0.113.10/tunnel.php;"
        Me.MySqlConnection1.Name = "MySqlConnection1"
        Me.MySqlConnection1.Protocol = Devart.Data.MySql.MySqlProtocol.Http
        Me.MySqlConnection1.Owner = Me
        '
        'Btn_Annuler
        '
        Me.Btn_Annuler.Location = New System.Drawing.Point(26, 131)
        Me.Btn_Annuler.Name = "Btn_Annuler"
        Me.Btn_Annuler.Size = New System.Drawing.Size(75, 23)
        Me.Btn_Annuler.TabIndex = 3
        Me.Btn_Annuler.Text = "Annuler"
        Me.Btn_Annuler.UseVisualStyleBackColor = True
        '
        'Frm_AddJet
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(279, 171)
        Me.ControlBox = False
        Me.Controls.Add(Me.Btn_Annuler)
        Me.Controls.Add(Me.Bttn_AddJet)
        Me.Controls.Add(Me.TxtBx_AddJet)
        Me.Controls.Add(Me.Lbl_AddJet)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Frm_AddJet"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Réédition Jetons"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Lbl_AddJet As System.Windows.Forms.Label
    Friend WithEvents TxtBx_AddJet As System.Windows.Forms.TextBox
    Friend WithEvents Bttn_AddJet As System.Windows.Forms.Button
    Friend WithEvents MySqlConnection1 As Devart.Data.MySql.MySqlConnection
    Friend WithEvents Btn_Annuler As System.Windows.Forms.Button
End Class
