<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_DestEmail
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_DestEmail))
        Me.TxtBx_DestEmail = New System.Windows.Forms.TextBox()
        Me.Btn_Ok = New System.Windows.Forms.Button()
        Me.Btn_Cancel = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.MySqlConnection1 = New Devart.Data.MySql.MySqlConnection()
        Me.SuspendLayout()
        '
        'TxtBx_DestEmail
        '
        Me.TxtBx_DestEmail.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.TxtBx_DestEmail.Location = New System.Drawing.Point(12, 37)
        Me.TxtBx_DestEmail.Name = "TxtBx_DestEmail"
        Me.TxtBx_DestEmail.Size = New System.Drawing.Size(341, 29)
        Me.TxtBx_DestEmail.TabIndex = 0
        '
        'Btn_Ok
        '
        Me.Btn_Ok.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Btn_Ok.Location = New System.Drawing.Point(273, 85)
        Me.Btn_Ok.Name = "Btn_Ok"
        Me.Btn_Ok.Size = New System.Drawing.Size(80, 32)
        Me.Btn_Ok.TabIndex = 1
        Me.Btn_Ok.Text = "Valider"
        Me.Btn_Ok.UseVisualStyleBackColor = True
        '
        'Btn_Cancel
        '
        Me.Btn_Cancel.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Btn_Cancel.Location = New System.Drawing.Point(12, 85)
        Me.Btn_Cancel.Name = "Btn_Cancel"
        Me.Btn_Cancel.Size = New System.Drawing.Size(80, 32)
        Me.Btn_Cancel.TabIndex = 2
        Me.Btn_Cancel.Text = "Annuler"
        Me.Btn_Cancel.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(352, 21)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Veuillez entrer une adresse E-mail du déstinataire"
        '
        'MySqlConnection1
        '
        Me.MySqlConnection1.ConnectionString = "User Id=student;Password=<password>;Host=203.0.113.10;Database=training_db;" &
    "Protocol=Http;HTTP Url=http://203.0.113.10/tunnel.php;"
        Me.MySqlConnection1.Name = "MySqlConnection1"
        Me.MySqlConnection1.Protocol = Devart.Data.MySql.MySqlProtocol.Http
        Me.MySqlConnection1.Owner = Me
        '
        'Frm_DestEmail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(365, 130)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Btn_Cancel)
        Me.Controls.Add(Me.Btn_Ok)
        Me.Controls.Add(Me.TxtBx_DestEmail)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Frm_DestEmail"
        Me.Text = "Déstinataire"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TxtBx_DestEmail As System.Windows.Forms.TextBox
    Friend WithEvents Btn_Ok As System.Windows.Forms.Button
    Friend WithEvents Btn_Cancel As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents MySqlConnection1 As Devart.Data.MySql.MySqlConnection
End Class
