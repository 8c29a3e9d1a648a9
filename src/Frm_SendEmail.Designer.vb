Imports Devart.Data.MySql

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_SendEmail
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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_SendEmail))
    Me.Btn_send = New System.Windows.Forms.Button()
    Me.Lbl_sTo = New System.Windows.Forms.Label()
    Me.TxtBx_sTo = New System.Windows.Forms.TextBox()
    Me.Lbl_Subject = New System.Windows.Forms.Label()
    Me.TxtBx_Object = New System.Windows.Forms.TextBox()
    Me.RTxtBx_Modif = New System.Windows.Forms.RichTextBox()
    Me.RTxtBx_HotLine = New System.Windows.Forms.RichTextBox()
    Me.RTxtBx_PassCoursur = New System.Windows.Forms.RichTextBox()
    Me.MySqlConnection1 = New Devart.Data.MySql.MySqlConnection()
    Me.SuspendLayout()
    '
    'Btn_send
    '
    Me.Btn_send.Location = New System.Drawing.Point(524, 404)
    Me.Btn_send.Name = "Btn_send"
    Me.Btn_send.Size = New System.Drawing.Size(88, 28)
    Me.Btn_send.TabIndex = 0
    Me.Btn_send.Text = "Envoyer"
    Me.Btn_send.UseVisualStyleBackColor = True
    '
    'Lbl_sTo
    '
    Me.Lbl_sTo.AutoSize = True
    Me.Lbl_sTo.Location = New System.Drawing.Point(1, 20)
    Me.Lbl_sTo.Name = "Lbl_sTo"
    Me.Lbl_sTo.Size = New System.Drawing.Size(64, 13)
    Me.Lbl_sTo.TabIndex = 1
    Me.Lbl_sTo.Text = "Envoyer à : "
    '
    'TxtBx_sTo
    '
    Me.TxtBx_sTo.Location = New System.Drawing.Point(71, 13)
    Me.TxtBx_sTo.Name = "TxtBx_sTo"
    Me.TxtBx_sTo.Size = New System.Drawing.Size(541, 20)
    Me.TxtBx_sTo.TabIndex = 2
    '
    'Lbl_Subject
    '
    Me.Lbl_Subject.AutoSize = True
    Me.Lbl_Subject.Location = New System.Drawing.Point(1, 56)
    Me.Lbl_Subject.Name = "Lbl_Subject"
    Me.Lbl_Subject.Size = New System.Drawing.Size(41, 13)
    Me.Lbl_Subject.TabIndex = 5
    Me.Lbl_Subject.Text = "Objet : "
    '
    'TxtBx_Object
    '
    Me.TxtBx_Object.Location = New System.Drawing.Point(71, 49)
    Me.TxtBx_Object.Name = "TxtBx_Object"
    Me.TxtBx_Object.Size = New System.Drawing.Size(541, 20)
    Me.TxtBx_Object.TabIndex = 6
    '
    'RTxtBx_Modif
    '
    Me.RTxtBx_Modif.Location = New System.Drawing.Point(12, 103)
    Me.RTxtBx_Modif.Name = "RTxtBx_Modif"
    Me.RTxtBx_Modif.Size = New System.Drawing.Size(600, 295)
    Me.RTxtBx_Modif.TabIndex = 8
    Me.RTxtBx_Modif.Text = resources.GetString("RTxtBx_Modif.Text")
    '
    'RTxtBx_HotLine
    '
    Me.RTxtBx_HotLine.Location = New System.Drawing.Point(12, 103)
    Me.RTxtBx_HotLine.Name = "RTxtBx_HotLine"
    Me.RTxtBx_HotLine.Size = New System.Drawing.Size(600, 295)
    Me.RTxtBx_HotLine.TabIndex = 9
    Me.RTxtBx_HotLine.Text = ""
    '
    'RTxtBx_PassCoursur
    '
    Me.RTxtBx_PassCoursur.Location = New System.Drawing.Point(12, 103)
    Me.RTxtBx_PassCoursur.Name = "RTxtBx_PassCoursur"
    Me.RTxtBx_PassCoursur.Size = New System.Drawing.Size(600, 295)
    Me.RTxtBx_PassCoursur.TabIndex = 10
    Me.RTxtBx_PassCoursur.Text = resources.GetString("RTxtBx_PassCoursur.Text")
    '
    'MySqlConnection1
    '
    Me.MySqlConnection1.ConnectionString = "User Id=student;Password=<DB_PASSWORD>;Host=203.0.113.10;Database=Alledor;" & _
    "Protocol=Http;HTTP Url=http://203.0.113.10/tunnel.php;"
    Me.MySqlConnection1.Name = "MySqlConnection1"
    Me.MySqlConnection1.Protocol = Devart.Data.MySql.MySqlProtocol.Http
    Me.MySqlConnection1.Owner = Me
    '
    'Frm_SendEmail
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.BackColor = System.Drawing.SystemColors.Window
    Me.ClientSize = New System.Drawing.Size(624, 441)
    Me.Controls.Add(Me.RTxtBx_PassCoursur)
    Me.Controls.Add(Me.RTxtBx_HotLine)
    Me.Controls.Add(Me.RTxtBx_Modif)
    Me.Controls.Add(Me.TxtBx_Object)
    Me.Controls.Add(Me.Lbl_Subject)
    Me.Controls.Add(Me.TxtBx_sTo)
    Me.Controls.Add(Me.Lbl_sTo)
    Me.Controls.Add(Me.Btn_send)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.Name = "Frm_SendEmail"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "Envoyer le mot de passe"
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents Btn_send As System.Windows.Forms.Button
  Friend WithEvents Lbl_sTo As System.Windows.Forms.Label
  Friend WithEvents TxtBx_sTo As System.Windows.Forms.TextBox
  Friend WithEvents Lbl_Subject As System.Windows.Forms.Label
  Friend WithEvents TxtBx_Object As System.Windows.Forms.TextBox
  Friend WithEvents RTxtBx_Modif As System.Windows.Forms.RichTextBox
  Friend WithEvents RTxtBx_HotLine As System.Windows.Forms.RichTextBox
  Friend WithEvents RTxtBx_PassCoursur As System.Windows.Forms.RichTextBox
  Friend WithEvents MySqlConnection1 As Devart.Data.MySql.MySqlConnection
End Class
