<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_InvoiceDayChange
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_InvoiceDayChange))
        Me.CmbBx_InvoiceDay = New System.Windows.Forms.ComboBox()
        Me.Btn_InvoiceDayOk = New System.Windows.Forms.Button()
        Me.Btn_InvoiceDayCancel = New System.Windows.Forms.Button()
        Me.Lbl_InvoiceDay = New System.Windows.Forms.Label()
        Me.MySqlConnection1 = New Devart.Data.MySql.MySqlConnection()
        Me.SuspendLayout()
        '
        'CmbBx_InvoiceDay
        '
        Me.CmbBx_InvoiceDay.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbBx_InvoiceDay.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.CmbBx_InvoiceDay.FormattingEnabled = True
        Me.CmbBx_InvoiceDay.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31"})
        Me.CmbBx_InvoiceDay.Location = New System.Drawing.Point(46, 49)
        Me.CmbBx_InvoiceDay.Name = "CmbBx_InvoiceDay"
        Me.CmbBx_InvoiceDay.Size = New System.Drawing.Size(221, 26)
        Me.CmbBx_InvoiceDay.TabIndex = 0
        '
        'Btn_InvoiceDayOk
        '
        Me.Btn_InvoiceDayOk.Location = New System.Drawing.Point(167, 89)
        Me.Btn_InvoiceDayOk.Name = "Btn_InvoiceDayOk"
        Me.Btn_InvoiceDayOk.Size = New System.Drawing.Size(100, 37)
        Me.Btn_InvoiceDayOk.TabIndex = 1
        Me.Btn_InvoiceDayOk.Text = "Valider"
        Me.Btn_InvoiceDayOk.UseVisualStyleBackColor = True
        '
        'Btn_InvoiceDayCancel
        '
        Me.Btn_InvoiceDayCancel.Location = New System.Drawing.Point(46, 89)
        Me.Btn_InvoiceDayCancel.Name = "Btn_InvoiceDayCancel"
        Me.Btn_InvoiceDayCancel.Size = New System.Drawing.Size(100, 37)
        Me.Btn_InvoiceDayCancel.TabIndex = 2
        Me.Btn_InvoiceDayCancel.Text = "Annuler"
        Me.Btn_InvoiceDayCancel.UseVisualStyleBackColor = True
        '
        'Lbl_InvoiceDay
        '
        Me.Lbl_InvoiceDay.AutoSize = True
        Me.Lbl_InvoiceDay.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Lbl_InvoiceDay.Location = New System.Drawing.Point(43, 3)
        Me.Lbl_InvoiceDay.Name = "Lbl_InvoiceDay"
        Me.Lbl_InvoiceDay.Size = New System.Drawing.Size(224, 36)
        Me.Lbl_InvoiceDay.TabIndex = 3
        Me.Lbl_InvoiceDay.Text = "Veuillez sélectionner le jour pour " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "le rappel mensuelle"
        Me.Lbl_InvoiceDay.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'MySqlConnection1
        '
        Me.MySqlConnection1.ConnectionString = "User Id=<db_user>;Password=<db_password>;Host=203.0.113.10;Database=Alledor;" & _
    "Protocol=Http;HTTP Url=http://203.0.113.10/tunnel.php;"
        Me.MySqlConnection1.Name = "MySqlConnection1"
        Me.MySqlConnection1.Protocol = Devart.Data.MySql.MySqlProtocol.Http
        Me.MySqlConnection1.Owner = Me
        '
        'Frm_InvoiceDayChange
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(324, 134)
        Me.ControlBox = False
        Me.Controls.Add(Me.Lbl_InvoiceDay)
        Me.Controls.Add(Me.Btn_InvoiceDayCancel)
        Me.Controls.Add(Me.Btn_InvoiceDayOk)
        Me.Controls.Add(Me.CmbBx_InvoiceDay)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_InvoiceDayChange"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Changer le jour de rappel"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CmbBx_InvoiceDay As System.Windows.Forms.ComboBox
    Friend WithEvents Btn_InvoiceDayOk As System.Windows.Forms.Button
    Friend WithEvents Btn_InvoiceDayCancel As System.Windows.Forms.Button
    Friend WithEvents Lbl_InvoiceDay As System.Windows.Forms.Label
    Friend WithEvents MySqlConnection1 As Devart.Data.MySql.MySqlConnection
End Class
