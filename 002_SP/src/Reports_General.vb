' Shows a Crystal report in a viewer that fills the form, with Layout and Print buttons above it
' and a close button bound to Esc. GET_PARAMETER works on the shared cryRpt report and the shared
' parameter variables. It calls GET_System, fills the Dalsatro, Alamat and Telpon header
' parameters, and adds UserID and UserName for the Bag. Tabungan user level. It then sets further
' parameters chosen by ReportType, taking their values from shared fields or from controls on
' other forms. cryRpt must already hold a report that defines every parameter name used on the
' chosen path before GET_PARAMETER runs.
Imports CrystalDecisions.Shared

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Reports_General
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent creates and places every control, so code that touches CR or the buttons
    ''' has to run after this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' InitializeComponent never assigns components, so it stays Nothing and only the base
            ' Dispose in the Finally does any work.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sitting in Finally, the base form is disposed even if disposing the container
            ' throws.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Reports_General))
        Me.CR = New CrystalDecisions.Windows.Forms.CrystalReportViewer()
        Me.btnTutup = New System.Windows.Forms.Button()
        Me.btnLayout = New System.Windows.Forms.Button()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'CR
        '
        Me.CR.ActiveViewIndex = -1
        Me.CR.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CR.DisplayGroupTree = False
        Me.CR.Location = New System.Drawing.Point(0, 31)
        Me.CR.Name = "CR"
        Me.CR.SelectionFormula = ""
        Me.CR.ShowRefreshButton = False
        Me.CR.Size = New System.Drawing.Size(934, 490)
        Me.CR.TabIndex = 0
        Me.CR.ViewTimeSelectionFormula = ""
        '
        'btnTutup
        '
        Me.btnTutup.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnTutup.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnTutup.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnTutup.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnTutup.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTutup.ForeColor = System.Drawing.Color.Black
        Me.btnTutup.Image = CType(resources.GetObject("btnTutup.Image"), System.Drawing.Image)
        Me.btnTutup.Location = New System.Drawing.Point(433, 241)
        Me.btnTutup.Name = "btnTutup"
        Me.btnTutup.Size = New System.Drawing.Size(69, 39)
        Me.btnTutup.TabIndex = 236
        Me.btnTutup.Text = "&Tutup"
        Me.btnTutup.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnTutup.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnTutup.UseVisualStyleBackColor = True
        '
        'btnLayout
        '
        Me.btnLayout.Location = New System.Drawing.Point(0, 2)
        Me.btnLayout.Name = "btnLayout"
        Me.btnLayout.Size = New System.Drawing.Size(75, 23)
        Me.btnLayout.TabIndex = 237
        Me.btnLayout.Text = "Layout"
        Me.btnLayout.UseVisualStyleBackColor = True
        '
        'btnPrint
        '
        Me.btnPrint.Location = New System.Drawing.Point(81, 2)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(112, 23)
        Me.btnPrint.TabIndex = 238
        Me.btnPrint.Text = "Print"
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'Reports_General
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnTutup
        Me.ClientSize = New System.Drawing.Size(934, 521)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.btnLayout)
        Me.Controls.Add(Me.CR)
        Me.Controls.Add(Me.btnTutup)
        Me.Name = "Reports_General"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Report"
        Me.ResumeLayout(False)

    End Sub
    ''' <summary>
    ''' CR starts at y 31, below the button row (y 2, height 23), and is anchored on all four sides,
    ''' so it resizes with the 934 by 521 client area. The group tree and refresh button are hidden,
    ''' and ActiveViewIndex -1 leaves no view selected until a report is assigned.
    ''' </summary>
    Friend WithEvents CR As CrystalDecisions.Windows.Forms.CrystalReportViewer
    ''' <summary>
    ''' btnTutup is the form's CancelButton and carries DialogResult Cancel, so Esc or a click
    ''' closes the form with Cancel when it is shown through ShowDialog. It sits at (433, 241)
    ''' inside the viewer's area and was added to Controls after CR, so it lies beneath the viewer
    ''' in z-order.
    ''' </summary>
    Friend WithEvents btnTutup As System.Windows.Forms.Button
    ''' <summary>
    ''' Layout and Print sit side by side at the top-left, at x 0 and x 81; StartPosition is Manual,
    ''' so the caller decides where the form opens.
    ''' </summary>
    Friend WithEvents btnLayout As System.Windows.Forms.Button
    Friend WithEvents btnPrint As System.Windows.Forms.Button

    ''' <summary>
    ''' Fills the report's parameters in a fixed order: header values first, then the user
    ''' parameters for the Bag. Tabungan level, then those for the current ReportType. Calling it
    ''' again on the same report appends to each field's current values instead of replacing them.
    ''' </summary>
    Public Sub GET_PARAMETER()
        'Parameter Field Definition Object
        crParameterFieldDefinitions = cryRpt.DataDefinition.ParameterFields
        ' GET_System runs before Dalsatro, Alamat and Telpon are read, so whatever it assigns is
        ' in place for the header parameters.
        GET_System()

        'Membuat Header & Alamat

        crParameterFieldLocation = crParameterFieldDefinitions("Dalsatro")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = Dalsatro
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Alamat")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = Alamat
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Telpon")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = Telpon
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        'Parameter User
        If UserLevel = "Bag. Tabungan" Then
            ' Only the Bag. Tabungan level gets the logged-in User_ID and Username. For that
            ' level, the per-user cases below then append a second value to these same two
            ' parameters.
            crParameterFieldLocation = crParameterFieldDefinitions("UserID")
            crParameterValues = crParameterFieldLocation.CurrentValues
            crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
            crParameterDiscreteValue.Value = User_ID
            crParameterValues.Add(crParameterDiscreteValue)
            crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

            crParameterFieldLocation = crParameterFieldDefinitions("UserName")
            crParameterValues = crParameterFieldLocation.CurrentValues
            crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
            crParameterDiscreteValue.Value = Username
            crParameterValues.Add(crParameterDiscreteValue)
            crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
        End If

        ' The match is on the exact ReportType text. A value that matches no case leaves only the
        ' header and user-level parameters set.
        Select Case ReportType
            Case "PB Sektor Kredit"
                crParameterFieldLocation = crParameterFieldDefinitions("Rupiah")
                crParameterValues = crParameterFieldLocation.CurrentValues
                crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
                ' Rupiah is whatever text the Report_Accounting combo box currently shows, not a
                ' numeric value.
                crParameterDiscreteValue.Value = Report_Accounting.cboRupiah.Text
                crParameterValues.Add(crParameterDiscreteValue)
                crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

            ' UserName is taken from the user typed on PB_Angsuran_Per_User, not from the
            ' logged-in Username.
            Case "PB Angsuran Per User"
                crParameterFieldLocation = crParameterFieldDefinitions("UserName")
                crParameterValues = crParameterFieldLocation.CurrentValues
                crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
                crParameterDiscreteValue.Value = PB_Angsuran_Per_User.txtUsername.Text
                crParameterValues.Add(crParameterDiscreteValue)
                crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

            ' Both UserID and UserName come from the TBS_Transaksi_Per_User text boxes as
            ' currently typed. The CALDATRO and KRK per-user cases below follow the same pattern,
            ' each using its own form.
            Case "TBS Transaksi Per User"
                crParameterFieldLocation = crParameterFieldDefinitions("UserID")
                crParameterValues = crParameterFieldLocation.CurrentValues
                crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
                crParameterDiscreteValue.Value = TBS_Transaksi_Per_User.txtUserID.Text
                crParameterValues.Add(crParameterDiscreteValue)
                crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

                crParameterFieldLocation = crParameterFieldDefinitions("UserName")
                crParameterValues = crParameterFieldLocation.CurrentValues
                crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
                crParameterDiscreteValue.Value = TBS_Transaksi_Per_User.txtUsername.Text
                crParameterValues.Add(crParameterDiscreteValue)
                crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

            Case "CALDATRO Transaksi Per User"
                crParameterFieldLocation = crParameterFieldDefinitions("UserID")
                crParameterValues = crParameterFieldLocation.CurrentValues
                crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
                crParameterDiscreteValue.Value = CALDATRO_Transaksi_Per_User.txtUserID.Text
                crParameterValues.Add(crParameterDiscreteValue)
                crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

                crParameterFieldLocation = crParameterFieldDefinitions("UserName")
                crParameterValues = crParameterFieldLocation.CurrentValues
                crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
                crParameterDiscreteValue.Value = CALDATRO_Transaksi_Per_User.txtUsername.Text
                crParameterValues.Add(crParameterDiscreteValue)
                crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

            Case "KRK Transaksi Per User"
                crParameterFieldLocation = crParameterFieldDefinitions("UserID")
                crParameterValues = crParameterFieldLocation.CurrentValues
                crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
                crParameterDiscreteValue.Value = KRK_Transaksi_Per_User.txtUserID.Text
                crParameterValues.Add(crParameterDiscreteValue)
                crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

                crParameterFieldLocation = crParameterFieldDefinitions("UserName")
                crParameterValues = crParameterFieldLocation.CurrentValues
                crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
                crParameterDiscreteValue.Value = KRK_Transaksi_Per_User.txtUsername.Text
                crParameterValues.Add(crParameterDiscreteValue)
                crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

            ' The signer name comes from the shared Kabag_Kredit value. Saldo comes from
            ' Last_Saldo on KRK_Transaksi_Per_Nasabah, so that form must have set it before the
            ' report is built.
            Case "KRK Transaksi Per Nasabah"
                crParameterFieldLocation = crParameterFieldDefinitions("Kabag_Kredit")
                crParameterValues = crParameterFieldLocation.CurrentValues
                crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
                crParameterDiscreteValue.Value = Kabag_Kredit
                crParameterValues.Add(crParameterDiscreteValue)
                crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

                crParameterFieldLocation = crParameterFieldDefinitions("Saldo")
                crParameterValues = crParameterFieldLocation.CurrentValues
                crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
                crParameterDiscreteValue.Value = KRK_Transaksi_Per_Nasabah.Last_Saldo
                crParameterValues.Add(crParameterDiscreteValue)
                crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

            ' Same two parameters as the per-nasabah case, but the balance is read from
            ' KRK_Rekening_Koran.Last_Saldo.
            Case "KRK Rekening Koran"
                crParameterFieldLocation = crParameterFieldDefinitions("Kabag_Kredit")
                crParameterValues = crParameterFieldLocation.CurrentValues
                crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
                crParameterDiscreteValue.Value = Kabag_Kredit
                crParameterValues.Add(crParameterDiscreteValue)
                crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

                crParameterFieldLocation = crParameterFieldDefinitions("Saldo")
                crParameterValues = crParameterFieldLocation.CurrentValues
                crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
                crParameterDiscreteValue.Value = KRK_Rekening_Koran.Last_Saldo
                crParameterValues.Add(crParameterDiscreteValue)
                crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

            ' Only the Diterima parameter is set here; the header parameters filled above still
            ' apply.
            Case "CALDATRO Sertifikat"
                crParameterFieldLocation = crParameterFieldDefinitions("Diterima")
                crParameterValues = crParameterFieldLocation.CurrentValues
                crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
                ' The recipient name comes from the CALDATRO_Nasabah text box as currently typed. An
                ' empty box prints an empty recipient.
                crParameterDiscreteValue.Value = CALDATRO_Nasabah.txtDiterima.Text
                crParameterValues.Add(crParameterDiscreteValue)
                crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        End Select
    End Sub
End Class
