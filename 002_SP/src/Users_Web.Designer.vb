<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Users_Web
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtUserID = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtUsername = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtKas_ID = New System.Windows.Forms.TextBox()
        Me.btnCari = New System.Windows.Forms.Button()
        Me.btnKas = New System.Windows.Forms.Button()
        Me.chkTBS_Register = New System.Windows.Forms.CheckBox()
        Me.chkTBS_Transaksi = New System.Windows.Forms.CheckBox()
        Me.chkPB_Register = New System.Windows.Forms.CheckBox()
        Me.chkPB_Transaksi = New System.Windows.Forms.CheckBox()
        Me.chkCALDATRO_Register = New System.Windows.Forms.CheckBox()
        Me.chkCALDATRO_Transaksi = New System.Windows.Forms.CheckBox()
        Me.chkKRK_Transaksi = New System.Windows.Forms.CheckBox()
        Me.chkJurnal_Trx = New System.Windows.Forms.CheckBox()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnBatal = New System.Windows.Forms.Button()
        Me.btnTutup = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label1.Location = New System.Drawing.Point(10, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "User ID"
        '
        'txtUserID
        '
        Me.txtUserID.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtUserID.Location = New System.Drawing.Point(130, 12)
        Me.txtUserID.Name = "txtUserID"
        Me.txtUserID.Size = New System.Drawing.Size(220, 25)
        Me.txtUserID.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label2.Location = New System.Drawing.Point(10, 46)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "User Name"
        '
        'txtUsername
        '
        Me.txtUsername.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtUsername.Location = New System.Drawing.Point(130, 43)
        Me.txtUsername.Name = "txtUsername"
        Me.txtUsername.Size = New System.Drawing.Size(220, 25)
        Me.txtUsername.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label3.Location = New System.Drawing.Point(10, 77)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Password"
        '
        'txtPassword
        '
        Me.txtPassword.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtPassword.Location = New System.Drawing.Point(130, 74)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.Size = New System.Drawing.Size(220, 25)
        Me.txtPassword.TabIndex = 5
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label4.Location = New System.Drawing.Point(10, 108)
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Akun Kas"
        '
        'txtKas_ID
        '
        Me.txtKas_ID.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtKas_ID.Location = New System.Drawing.Point(130, 105)
        Me.txtKas_ID.Name = "txtKas_ID"
        Me.txtKas_ID.Size = New System.Drawing.Size(220, 25)
        Me.txtKas_ID.TabIndex = 7
        '
        'btnCari
        '
        Me.btnCari.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.btnCari.Location = New System.Drawing.Point(355, 10)
        Me.btnCari.Name = "btnCari"
        Me.btnCari.Size = New System.Drawing.Size(35, 30)
        Me.btnCari.TabIndex = 8
        Me.btnCari.Text = "..."
        Me.btnCari.UseVisualStyleBackColor = True
        '
        'btnKas
        '
        Me.btnKas.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.btnKas.Location = New System.Drawing.Point(355, 103)
        Me.btnKas.Name = "btnKas"
        Me.btnKas.Size = New System.Drawing.Size(35, 30)
        Me.btnKas.TabIndex = 9
        Me.btnKas.Text = "..."
        Me.btnKas.UseVisualStyleBackColor = True
        '
        'chkTBS_Register
        '
        Me.chkTBS_Register.AutoSize = True
        Me.chkTBS_Register.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.chkTBS_Register.Location = New System.Drawing.Point(10, 140)
        Me.chkTBS_Register.Name = "chkTBS_Register"
        Me.chkTBS_Register.TabIndex = 10
        Me.chkTBS_Register.Text = "Register Tabungan"
        Me.chkTBS_Register.UseVisualStyleBackColor = True
        '
        'chkTBS_Transaksi
        '
        Me.chkTBS_Transaksi.AutoSize = True
        Me.chkTBS_Transaksi.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.chkTBS_Transaksi.Location = New System.Drawing.Point(220, 140)
        Me.chkTBS_Transaksi.Name = "chkTBS_Transaksi"
        Me.chkTBS_Transaksi.TabIndex = 11
        Me.chkTBS_Transaksi.Text = "Transaksi Tabungan"
        Me.chkTBS_Transaksi.UseVisualStyleBackColor = True
        '
        'chkPB_Register
        '
        Me.chkPB_Register.AutoSize = True
        Me.chkPB_Register.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.chkPB_Register.Location = New System.Drawing.Point(10, 168)
        Me.chkPB_Register.Name = "chkPB_Register"
        Me.chkPB_Register.TabIndex = 12
        Me.chkPB_Register.Text = "Register Kredit"
        Me.chkPB_Register.UseVisualStyleBackColor = True
        '
        'chkPB_Transaksi
        '
        Me.chkPB_Transaksi.AutoSize = True
        Me.chkPB_Transaksi.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.chkPB_Transaksi.Location = New System.Drawing.Point(220, 168)
        Me.chkPB_Transaksi.Name = "chkPB_Transaksi"
        Me.chkPB_Transaksi.TabIndex = 13
        Me.chkPB_Transaksi.Text = "Transaksi Kredit"
        Me.chkPB_Transaksi.UseVisualStyleBackColor = True
        '
        'chkCALDATRO_Register
        '
        Me.chkCALDATRO_Register.AutoSize = True
        Me.chkCALDATRO_Register.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.chkCALDATRO_Register.Location = New System.Drawing.Point(10, 196)
        Me.chkCALDATRO_Register.Name = "chkCALDATRO_Register"
        Me.chkCALDATRO_Register.TabIndex = 14
        Me.chkCALDATRO_Register.Text = "Register Tab. Berjangka"
        Me.chkCALDATRO_Register.UseVisualStyleBackColor = True
        '
        'chkCALDATRO_Transaksi
        '
        Me.chkCALDATRO_Transaksi.AutoSize = True
        Me.chkCALDATRO_Transaksi.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.chkCALDATRO_Transaksi.Location = New System.Drawing.Point(220, 196)
        Me.chkCALDATRO_Transaksi.Name = "chkCALDATRO_Transaksi"
        Me.chkCALDATRO_Transaksi.TabIndex = 15
        Me.chkCALDATRO_Transaksi.Text = "Transaksi Tab. Berjangka"
        Me.chkCALDATRO_Transaksi.UseVisualStyleBackColor = True
        '
        'chkKRK_Transaksi
        '
        Me.chkKRK_Transaksi.AutoSize = True
        Me.chkKRK_Transaksi.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.chkKRK_Transaksi.Location = New System.Drawing.Point(10, 224)
        Me.chkKRK_Transaksi.Name = "chkKRK_Transaksi"
        Me.chkKRK_Transaksi.TabIndex = 16
        Me.chkKRK_Transaksi.Text = "Transaksi Rekening Koran"
        Me.chkKRK_Transaksi.UseVisualStyleBackColor = True
        '
        'chkJurnal_Trx
        '
        Me.chkJurnal_Trx.AutoSize = True
        Me.chkJurnal_Trx.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.chkJurnal_Trx.Location = New System.Drawing.Point(220, 224)
        Me.chkJurnal_Trx.Name = "chkJurnal_Trx"
        Me.chkJurnal_Trx.TabIndex = 17
        Me.chkJurnal_Trx.Text = "Transaksi Jurnal"
        Me.chkJurnal_Trx.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.btnSave.Location = New System.Drawing.Point(192, 285)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 30)
        Me.btnSave.TabIndex = 18
        Me.btnSave.Text = "Simpan"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnBatal
        '
        Me.btnBatal.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.btnBatal.Location = New System.Drawing.Point(273, 285)
        Me.btnBatal.Name = "btnBatal"
        Me.btnBatal.Size = New System.Drawing.Size(75, 30)
        Me.btnBatal.TabIndex = 19
        Me.btnBatal.Text = "Batal"
        Me.btnBatal.UseVisualStyleBackColor = True
        '
        'btnTutup
        '
        Me.btnTutup.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.btnTutup.Location = New System.Drawing.Point(354, 285)
        Me.btnTutup.Name = "btnTutup"
        Me.btnTutup.Size = New System.Drawing.Size(75, 30)
        Me.btnTutup.TabIndex = 20
        Me.btnTutup.Text = "Tutup"
        Me.btnTutup.UseVisualStyleBackColor = True
        '
        'Users_Web
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnTutup
        Me.ClientSize = New System.Drawing.Size(440, 330)
        Me.Controls.Add(Me.btnTutup)
        Me.Controls.Add(Me.btnBatal)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.chkJurnal_Trx)
        Me.Controls.Add(Me.chkKRK_Transaksi)
        Me.Controls.Add(Me.chkCALDATRO_Transaksi)
        Me.Controls.Add(Me.chkCALDATRO_Register)
        Me.Controls.Add(Me.chkPB_Transaksi)
        Me.Controls.Add(Me.chkPB_Register)
        Me.Controls.Add(Me.chkTBS_Transaksi)
        Me.Controls.Add(Me.chkTBS_Register)
        Me.Controls.Add(Me.btnKas)
        Me.Controls.Add(Me.btnCari)
        Me.Controls.Add(Me.txtKas_ID)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtPassword)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtUsername)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtUserID)
        Me.Controls.Add(Me.Label1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "Users_Web"
        Me.Text = "Web Users"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtUserID As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtUsername As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtKas_ID As System.Windows.Forms.TextBox
    Friend WithEvents btnCari As System.Windows.Forms.Button
    Friend WithEvents btnKas As System.Windows.Forms.Button
    Friend WithEvents chkTBS_Register As System.Windows.Forms.CheckBox
    Friend WithEvents chkTBS_Transaksi As System.Windows.Forms.CheckBox
    Friend WithEvents chkPB_Register As System.Windows.Forms.CheckBox
    Friend WithEvents chkPB_Transaksi As System.Windows.Forms.CheckBox
    Friend WithEvents chkCALDATRO_Register As System.Windows.Forms.CheckBox
    Friend WithEvents chkCALDATRO_Transaksi As System.Windows.Forms.CheckBox
    Friend WithEvents chkKRK_Transaksi As System.Windows.Forms.CheckBox
    Friend WithEvents chkJurnal_Trx As System.Windows.Forms.CheckBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnBatal As System.Windows.Forms.Button
    Friend WithEvents btnTutup As System.Windows.Forms.Button
End Class
