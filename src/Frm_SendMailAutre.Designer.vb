<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_SendMailAutre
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
        Me.Lbl_Sent = New System.Windows.Forms.Label()
        Me.Btn_Ok = New System.Windows.Forms.Button()
        Me.MySqlConnection1 = New Devart.Data.MySql.MySqlConnection()
        Me.SuspendLayout()
        '
        'Lbl_Sent
        '
        Me.Lbl_Sent.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Lbl_Sent.Location = New System.Drawing.Point(12, 9)
        Me.Lbl_Sent.Name = "Lbl_Sent"
        Me.Lbl_Sent.Size = New System.Drawing.Size(341, 64)
        Me.Lbl_Sent.TabIndex = 0
        '
        'Btn_Ok
        '
        Me.Btn_Ok.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Btn_Ok.Location = New System.Drawing.Point(273, 85)
        Me.Btn_Ok.Name = "Btn_Ok"
        Me.Btn_Ok.Size = New System.Drawing.Size(80, 32)
        Me.Btn_Ok.TabIndex = 1
        Me.Btn_Ok.Text = "OK"
        Me.Btn_Ok.UseVisualStyleBackColor = True
        '
        'MySqlConnection1
        '
        Me.MySqlConnection1.Name = "MySqlConnection1"
        Me.MySqlConnection1.Owner = Me
        '
        'Frm_SendMailAutre
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(365, 130)
        Me.Controls.Add(Me.Lbl_Sent)
        Me.Controls.Add(Me.Btn_Ok)
        Me.Name = "Frm_SendMailAutre"
        Me.Text = "Envoyer un e-mail"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Lbl_Sent As System.Windows.Forms.Label
    Friend WithEvents Btn_Ok As System.Windows.Forms.Button
    Friend WithEvents MySqlConnection1 As Devart.Data.MySql.MySqlConnection
End Class
