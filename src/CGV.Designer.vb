<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CGV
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CGV))
        Me.btn_cgv_accept = New System.Windows.Forms.Button()
        Me.btn_cgv_decline = New System.Windows.Forms.Button()
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.SuspendLayout()
        '
        'btn_cgv_accept
        '
        Me.btn_cgv_accept.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_cgv_accept.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_cgv_accept.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btn_cgv_accept.ForeColor = System.Drawing.SystemColors.ControlLight
        Me.btn_cgv_accept.Image = Global.TELRIRIA.My.Resources.Resources.Enter_acc
        Me.btn_cgv_accept.Location = New System.Drawing.Point(479, 465)
        Me.btn_cgv_accept.Name = "btn_cgv_accept"
        Me.btn_cgv_accept.Size = New System.Drawing.Size(124, 124)
        Me.btn_cgv_accept.TabIndex = 1
        Me.btn_cgv_accept.Text = "Accepter"
        Me.btn_cgv_accept.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn_cgv_accept.UseVisualStyleBackColor = True
        '
        'btn_cgv_decline
        '
        Me.btn_cgv_decline.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btn_cgv_decline.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_cgv_decline.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btn_cgv_decline.ForeColor = System.Drawing.Color.White
        Me.btn_cgv_decline.Image = Global.TELRIRIA.My.Resources.Resources.Cancel
        Me.btn_cgv_decline.Location = New System.Drawing.Point(12, 465)
        Me.btn_cgv_decline.Name = "btn_cgv_decline"
        Me.btn_cgv_decline.Size = New System.Drawing.Size(124, 124)
        Me.btn_cgv_decline.TabIndex = 2
        Me.btn_cgv_decline.Text = "Refuser"
        Me.btn_cgv_decline.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn_cgv_decline.UseVisualStyleBackColor = True
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.WebBrowser1.Location = New System.Drawing.Point(-29, 1)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.Size = New System.Drawing.Size(653, 459)
        Me.WebBrowser1.TabIndex = 3
        '
        'CGV
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(624, 601)
        Me.Controls.Add(Me.WebBrowser1)
        Me.Controls.Add(Me.btn_cgv_decline)
        Me.Controls.Add(Me.btn_cgv_accept)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "CGV"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Bienvenue"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btn_cgv_accept As System.Windows.Forms.Button
    Friend WithEvents btn_cgv_decline As System.Windows.Forms.Button
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
End Class
