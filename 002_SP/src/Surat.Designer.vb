<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Surat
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Surat))
        Me.txtNoSurat = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtKabupaten = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtKota = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtTempat_Tanggal = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtKetua = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'txtNoSurat
        '
        Me.txtNoSurat.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtNoSurat.Location = New System.Drawing.Point(118, 12)
        Me.txtNoSurat.Name = "txtNoSurat"
        Me.txtNoSurat.Size = New System.Drawing.Size(271, 25)
        Me.txtNoSurat.TabIndex = 170
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label10.Location = New System.Drawing.Point(9, 15)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(60, 17)
        Me.Label10.TabIndex = 171
        Me.Label10.Text = "No Surat"
        '
        'txtKabupaten
        '
        Me.txtKabupaten.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtKabupaten.Location = New System.Drawing.Point(118, 43)
        Me.txtKabupaten.Name = "txtKabupaten"
        Me.txtKabupaten.Size = New System.Drawing.Size(271, 25)
        Me.txtKabupaten.TabIndex = 172
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label1.Location = New System.Drawing.Point(9, 46)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(71, 17)
        Me.Label1.TabIndex = 173
        Me.Label1.Text = "Kabupaten"
        '
        'txtKota
        '
        Me.txtKota.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtKota.Location = New System.Drawing.Point(118, 74)
        Me.txtKota.Name = "txtKota"
        Me.txtKota.Size = New System.Drawing.Size(271, 25)
        Me.txtKota.TabIndex = 174
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label2.Location = New System.Drawing.Point(9, 77)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(35, 17)
        Me.Label2.TabIndex = 175
        Me.Label2.Text = "Kota"
        '
        'txtTempat_Tanggal
        '
        Me.txtTempat_Tanggal.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtTempat_Tanggal.Location = New System.Drawing.Point(118, 105)
        Me.txtTempat_Tanggal.Name = "txtTempat_Tanggal"
        Me.txtTempat_Tanggal.Size = New System.Drawing.Size(271, 25)
        Me.txtTempat_Tanggal.TabIndex = 176
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label3.Location = New System.Drawing.Point(9, 108)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(102, 17)
        Me.Label3.TabIndex = 177
        Me.Label3.Text = "Tempat,Tanggal"
        '
        'txtKetua
        '
        Me.txtKetua.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtKetua.Location = New System.Drawing.Point(118, 136)
        Me.txtKetua.Name = "txtKetua"
        Me.txtKetua.Size = New System.Drawing.Size(271, 25)
        Me.txtKetua.TabIndex = 178
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label4.Location = New System.Drawing.Point(9, 139)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(41, 17)
        Me.Label4.TabIndex = 179
        Me.Label4.Text = "Ketua"
        '
        'btnOK
        '
        Me.btnOK.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnOK.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnOK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnOK.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.ForeColor = System.Drawing.Color.Black
        Me.btnOK.Image = CType(resources.GetObject("btnOK.Image"), System.Drawing.Image)
        Me.btnOK.Location = New System.Drawing.Point(329, 167)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(60, 39)
        Me.btnOK.TabIndex = 205
        Me.btnOK.Text = "OK"
        Me.btnOK.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnOK.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'Surat
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(401, 222)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.txtKetua)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtTempat_Tanggal)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtKota)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtKabupaten)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtNoSurat)
        Me.Controls.Add(Me.Label10)
        Me.Name = "Surat"
        Me.Text = "Surat"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtNoSurat As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtKabupaten As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtKota As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtTempat_Tanggal As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtKetua As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
End Class
