<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_AddPrice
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_AddPrice))
        Me.TxtBx_AddPrice = New System.Windows.Forms.TextBox()
        Me.Lbl_Price = New System.Windows.Forms.Label()
        Me.Bttn_Valider = New System.Windows.Forms.Button()
        Me.Bttn_Cancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'TxtBx_AddPrice
        '
        Me.TxtBx_AddPrice.Location = New System.Drawing.Point(48, 44)
        Me.TxtBx_AddPrice.Name = "TxtBx_AddPrice"
        Me.TxtBx_AddPrice.Size = New System.Drawing.Size(157, 20)
        Me.TxtBx_AddPrice.TabIndex = 0
        '
        'Lbl_Price
        '
        Me.Lbl_Price.AutoSize = True
        Me.Lbl_Price.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Lbl_Price.Location = New System.Drawing.Point(45, 9)
        Me.Lbl_Price.Name = "Lbl_Price"
        Me.Lbl_Price.Size = New System.Drawing.Size(160, 18)
        Me.Lbl_Price.TabIndex = 1
        Me.Lbl_Price.Text = "Insérez le prix en euros"
        '
        'Bttn_Valider
        '
        Me.Bttn_Valider.Location = New System.Drawing.Point(158, 85)
        Me.Bttn_Valider.Name = "Bttn_Valider"
        Me.Bttn_Valider.Size = New System.Drawing.Size(75, 23)
        Me.Bttn_Valider.TabIndex = 2
        Me.Bttn_Valider.Text = "Valider"
        Me.Bttn_Valider.UseVisualStyleBackColor = True
        '
        'Bttn_Cancel
        '
        Me.Bttn_Cancel.Location = New System.Drawing.Point(12, 85)
        Me.Bttn_Cancel.Name = "Bttn_Cancel"
        Me.Bttn_Cancel.Size = New System.Drawing.Size(75, 23)
        Me.Bttn_Cancel.TabIndex = 3
        Me.Bttn_Cancel.Text = "Annuler"
        Me.Bttn_Cancel.UseVisualStyleBackColor = True
        '
        'Frm_AddPrice
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(256, 120)
        Me.ControlBox = False
        Me.Controls.Add(Me.Bttn_Cancel)
        Me.Controls.Add(Me.Bttn_Valider)
        Me.Controls.Add(Me.Lbl_Price)
        Me.Controls.Add(Me.TxtBx_AddPrice)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_AddPrice"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Changer le prix"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TxtBx_AddPrice As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_Price As System.Windows.Forms.Label
    Friend WithEvents Bttn_Valider As System.Windows.Forms.Button
    Friend WithEvents Bttn_Cancel As System.Windows.Forms.Button
End Class
