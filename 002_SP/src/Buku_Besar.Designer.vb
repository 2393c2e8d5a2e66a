<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Buku_Besar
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Buku_Besar))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.GroupBox = New System.Windows.Forms.GroupBox
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnRefresh = New System.Windows.Forms.Button
        Me.dtSampai = New System.Windows.Forms.DateTimePicker
        Me.dtDari = New System.Windows.Forms.DateTimePicker
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.DGJurnal = New System.Windows.Forms.DataGridView
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtSumKredit = New System.Windows.Forms.TextBox
        Me.txtSumDebet = New System.Windows.Forms.TextBox
        Me.grpSub = New System.Windows.Forms.GroupBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtAwal = New System.Windows.Forms.TextBox
        Me.txtSaldo = New System.Windows.Forms.TextBox
        Me.grpSearch = New System.Windows.Forms.GroupBox
        Me.txtNakun = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtNokun = New System.Windows.Forms.TextBox
        Me.Progress = New System.Windows.Forms.ProgressBar
        Me.btnPrint = New System.Windows.Forms.Button
        Me.btnRekap = New System.Windows.Forms.Button
        Me.btnPrint2 = New System.Windows.Forms.Button
        Me.GroupBox.SuspendLayout()
        CType(Me.DGJurnal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpSub.SuspendLayout()
        Me.grpSearch.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox
        '
        Me.GroupBox.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox.Controls.Add(Me.btnClose)
        Me.GroupBox.Controls.Add(Me.btnRefresh)
        Me.GroupBox.Controls.Add(Me.dtSampai)
        Me.GroupBox.Controls.Add(Me.dtDari)
        Me.GroupBox.Controls.Add(Me.Label1)
        Me.GroupBox.Controls.Add(Me.Label5)
        Me.GroupBox.Location = New System.Drawing.Point(4, 6)
        Me.GroupBox.Name = "GroupBox"
        Me.GroupBox.Size = New System.Drawing.Size(391, 56)
        Me.GroupBox.TabIndex = 147
        Me.GroupBox.TabStop = False
        Me.GroupBox.Text = "Periode"
        '
        'btnClose
        '
        Me.btnClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Image = CType(resources.GetObject("btnClose.Image"), System.Drawing.Image)
        Me.btnClose.Location = New System.Drawing.Point(341, 19)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(33, 25)
        Me.btnClose.TabIndex = 154
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnRefresh
        '
        Me.btnRefresh.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRefresh.Image = CType(resources.GetObject("btnRefresh.Image"), System.Drawing.Image)
        Me.btnRefresh.Location = New System.Drawing.Point(302, 19)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(33, 25)
        Me.btnRefresh.TabIndex = 152
        Me.btnRefresh.UseVisualStyleBackColor = True
        '
        'dtSampai
        '
        Me.dtSampai.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtSampai.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtSampai.Location = New System.Drawing.Point(183, 19)
        Me.dtSampai.Name = "dtSampai"
        Me.dtSampai.Size = New System.Drawing.Size(113, 25)
        Me.dtSampai.TabIndex = 151
        '
        'dtDari
        '
        Me.dtDari.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtDari.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtDari.Location = New System.Drawing.Point(45, 19)
        Me.dtDari.Name = "dtDari"
        Me.dtDari.Size = New System.Drawing.Size(103, 25)
        Me.dtDari.TabIndex = 150
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(154, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(22, 17)
        Me.Label1.TabIndex = 147
        Me.Label1.Text = "To"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(4, 22)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(38, 17)
        Me.Label5.TabIndex = 144
        Me.Label5.Text = "From"
        '
        'DGJurnal
        '
        Me.DGJurnal.AllowUserToAddRows = False
        Me.DGJurnal.AllowUserToOrderColumns = True
        Me.DGJurnal.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGJurnal.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGJurnal.BackgroundColor = System.Drawing.Color.White
        Me.DGJurnal.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGJurnal.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.NullValue = "0"
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGJurnal.DefaultCellStyle = DataGridViewCellStyle1
        Me.DGJurnal.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DGJurnal.Location = New System.Drawing.Point(4, 68)
        Me.DGJurnal.Name = "DGJurnal"
        Me.DGJurnal.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.Color.White
        Me.DGJurnal.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DGJurnal.Size = New System.Drawing.Size(898, 256)
        Me.DGJurnal.TabIndex = 148
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(8, 78)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(38, 15)
        Me.Label8.TabIndex = 152
        Me.Label8.Text = "Kredit"
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(8, 47)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(38, 15)
        Me.Label7.TabIndex = 151
        Me.Label7.Text = "Debet"
        '
        'txtSumKredit
        '
        Me.txtSumKredit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtSumKredit.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSumKredit.Location = New System.Drawing.Point(100, 75)
        Me.txtSumKredit.Name = "txtSumKredit"
        Me.txtSumKredit.Size = New System.Drawing.Size(145, 23)
        Me.txtSumKredit.TabIndex = 150
        Me.txtSumKredit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSumDebet
        '
        Me.txtSumDebet.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtSumDebet.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSumDebet.Location = New System.Drawing.Point(100, 44)
        Me.txtSumDebet.Name = "txtSumDebet"
        Me.txtSumDebet.Size = New System.Drawing.Size(145, 23)
        Me.txtSumDebet.TabIndex = 149
        Me.txtSumDebet.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'grpSub
        '
        Me.grpSub.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grpSub.BackColor = System.Drawing.Color.Transparent
        Me.grpSub.Controls.Add(Me.Label3)
        Me.grpSub.Controls.Add(Me.Label4)
        Me.grpSub.Controls.Add(Me.txtAwal)
        Me.grpSub.Controls.Add(Me.Label8)
        Me.grpSub.Controls.Add(Me.txtSaldo)
        Me.grpSub.Controls.Add(Me.Label7)
        Me.grpSub.Controls.Add(Me.txtSumKredit)
        Me.grpSub.Controls.Add(Me.txtSumDebet)
        Me.grpSub.Location = New System.Drawing.Point(4, 330)
        Me.grpSub.Name = "grpSub"
        Me.grpSub.Size = New System.Drawing.Size(258, 134)
        Me.grpSub.TabIndex = 153
        Me.grpSub.TabStop = False
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(8, 107)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(36, 15)
        Me.Label3.TabIndex = 156
        Me.Label3.Text = "Saldo"
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(8, 18)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(65, 15)
        Me.Label4.TabIndex = 155
        Me.Label4.Text = "Saldo Awal"
        '
        'txtAwal
        '
        Me.txtAwal.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtAwal.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAwal.Location = New System.Drawing.Point(100, 15)
        Me.txtAwal.Name = "txtAwal"
        Me.txtAwal.Size = New System.Drawing.Size(145, 23)
        Me.txtAwal.TabIndex = 153
        Me.txtAwal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSaldo
        '
        Me.txtSaldo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtSaldo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSaldo.Location = New System.Drawing.Point(100, 104)
        Me.txtSaldo.Name = "txtSaldo"
        Me.txtSaldo.Size = New System.Drawing.Size(145, 23)
        Me.txtSaldo.TabIndex = 154
        Me.txtSaldo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'grpSearch
        '
        Me.grpSearch.BackColor = System.Drawing.Color.Transparent
        Me.grpSearch.Controls.Add(Me.txtNakun)
        Me.grpSearch.Controls.Add(Me.Label2)
        Me.grpSearch.Controls.Add(Me.txtNokun)
        Me.grpSearch.Location = New System.Drawing.Point(401, 6)
        Me.grpSearch.Name = "grpSearch"
        Me.grpSearch.Size = New System.Drawing.Size(501, 56)
        Me.grpSearch.TabIndex = 154
        Me.grpSearch.TabStop = False
        Me.grpSearch.Text = "Akun"
        '
        'txtNakun
        '
        Me.txtNakun.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtNakun.Enabled = False
        Me.txtNakun.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNakun.Location = New System.Drawing.Point(169, 19)
        Me.txtNakun.MaxLength = 10
        Me.txtNakun.Name = "txtNakun"
        Me.txtNakun.Size = New System.Drawing.Size(326, 25)
        Me.txtNakun.TabIndex = 154
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(6, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(71, 17)
        Me.Label2.TabIndex = 153
        Me.Label2.Text = "Kode Akun"
        '
        'txtNokun
        '
        Me.txtNokun.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtNokun.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNokun.Location = New System.Drawing.Point(83, 19)
        Me.txtNokun.MaxLength = 10
        Me.txtNokun.Name = "txtNokun"
        Me.txtNokun.Size = New System.Drawing.Size(80, 25)
        Me.txtNokun.TabIndex = 152
        '
        'Progress
        '
        Me.Progress.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Progress.Location = New System.Drawing.Point(268, 441)
        Me.Progress.Name = "Progress"
        Me.Progress.Size = New System.Drawing.Size(445, 23)
        Me.Progress.TabIndex = 155
        '
        'btnPrint
        '
        Me.btnPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPrint.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPrint.Enabled = False
        Me.btnPrint.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrint.Image = CType(resources.GetObject("btnPrint.Image"), System.Drawing.Image)
        Me.btnPrint.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnPrint.Location = New System.Drawing.Point(788, 416)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(54, 48)
        Me.btnPrint.TabIndex = 156
        Me.btnPrint.Text = "Print"
        Me.btnPrint.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnPrint.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'btnRekap
        '
        Me.btnRekap.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRekap.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRekap.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRekap.Image = CType(resources.GetObject("btnRekap.Image"), System.Drawing.Image)
        Me.btnRekap.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnRekap.Location = New System.Drawing.Point(719, 416)
        Me.btnRekap.Name = "btnRekap"
        Me.btnRekap.Size = New System.Drawing.Size(63, 48)
        Me.btnRekap.TabIndex = 157
        Me.btnRekap.Text = "Rekap"
        Me.btnRekap.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnRekap.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnRekap.UseVisualStyleBackColor = True
        '
        'btnPrint2
        '
        Me.btnPrint2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPrint2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPrint2.Enabled = False
        Me.btnPrint2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrint2.Image = CType(resources.GetObject("btnPrint2.Image"), System.Drawing.Image)
        Me.btnPrint2.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnPrint2.Location = New System.Drawing.Point(848, 416)
        Me.btnPrint2.Name = "btnPrint2"
        Me.btnPrint2.Size = New System.Drawing.Size(54, 48)
        Me.btnPrint2.TabIndex = 158
        Me.btnPrint2.Text = "Print"
        Me.btnPrint2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnPrint2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnPrint2.UseVisualStyleBackColor = True
        '
        'Buku_Besar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(915, 477)
        Me.Controls.Add(Me.btnPrint2)
        Me.Controls.Add(Me.btnRekap)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.Progress)
        Me.Controls.Add(Me.grpSearch)
        Me.Controls.Add(Me.grpSub)
        Me.Controls.Add(Me.DGJurnal)
        Me.Controls.Add(Me.GroupBox)
        Me.Name = "Buku_Besar"
        Me.Padding = New System.Windows.Forms.Padding(10, 60, 10, 10)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Buku Besar"
        Me.GroupBox.ResumeLayout(False)
        Me.GroupBox.PerformLayout()
        CType(Me.DGJurnal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpSub.ResumeLayout(False)
        Me.grpSub.PerformLayout()
        Me.grpSearch.ResumeLayout(False)
        Me.grpSearch.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents dtSampai As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtDari As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents DGJurnal As System.Windows.Forms.DataGridView
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtSumKredit As System.Windows.Forms.TextBox
    Friend WithEvents txtSumDebet As System.Windows.Forms.TextBox
    Friend WithEvents grpSub As System.Windows.Forms.GroupBox
    Friend WithEvents grpSearch As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtNokun As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtAwal As System.Windows.Forms.TextBox
    Friend WithEvents txtSaldo As System.Windows.Forms.TextBox
    Friend WithEvents txtNakun As System.Windows.Forms.TextBox
    Friend WithEvents Progress As System.Windows.Forms.ProgressBar
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnRekap As System.Windows.Forms.Button
    Friend WithEvents btnPrint2 As System.Windows.Forms.Button
End Class
