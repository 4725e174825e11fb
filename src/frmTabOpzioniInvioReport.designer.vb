<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTabOpzioniInvioReport
    Inherits DevExpress.XtraEditors.XtraForm

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTabOpzioniInvioReport))
        Me.barForm = New DevExpress.XtraBars.Bar()
        Me.btnSalva = New DevExpress.XtraBars.BarButtonItem()
        Me.btnAutorizzazioni = New DevExpress.XtraBars.BarButtonItem()
        Me.bmToolbar = New DevExpress.XtraBars.BarManager(Me.components)
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.lblTitle = New DevExpress.XtraEditors.LabelControl()
        Me.lblInvio = New DevExpress.XtraEditors.LabelControl()
        Me.cmbInvio = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.lblEmailInvio = New DevExpress.XtraEditors.LabelControl()
        Me.txtEmail = New DevExpress.XtraEditors.MemoEdit()
        Me.lblSMTPserver = New DevExpress.XtraEditors.LabelControl()
        Me.txtServerSmtp = New DevExpress.XtraEditors.TextEdit()
        Me.txtPortSmtp = New DevExpress.XtraEditors.TextEdit()
        Me.lblPortaSmtp = New DevExpress.XtraEditors.LabelControl()
        Me.txtSmtpUserName = New DevExpress.XtraEditors.TextEdit()
        Me.lblSmtpUserName = New DevExpress.XtraEditors.LabelControl()
        Me.lblSmtpPassword = New DevExpress.XtraEditors.LabelControl()
        Me.txtSmtpPassword = New DevExpress.XtraEditors.TextEdit()
        CType(Me.bmToolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbInvio.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmail.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtServerSmtp.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPortSmtp.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSmtpUserName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSmtpPassword.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'barForm
        '
        Me.barForm.BarName = "Tools"
        Me.barForm.DockCol = 0
        Me.barForm.DockRow = 0
        Me.barForm.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.barForm.FloatLocation = New System.Drawing.Point(311, 143)
        Me.barForm.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnSalva)})
        Me.barForm.Text = "Tools"
        '
        'btnSalva
        '
        Me.btnSalva.Caption = "&Salva"
        Me.btnSalva.Glyph = CType(resources.GetObject("btnSalva.Glyph"), System.Drawing.Image)
        Me.btnSalva.Id = 1
        Me.btnSalva.LargeGlyph = CType(resources.GetObject("btnSalva.LargeGlyph"), System.Drawing.Image)
        Me.btnSalva.Name = "btnSalva"
        Me.btnSalva.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'btnAutorizzazioni
        '
        Me.btnAutorizzazioni.Caption = "&Autorizzazioni"
        Me.btnAutorizzazioni.Glyph = CType(resources.GetObject("btnAutorizzazioni.Glyph"), System.Drawing.Image)
        Me.btnAutorizzazioni.Id = 5
        Me.btnAutorizzazioni.LargeGlyph = CType(resources.GetObject("btnAutorizzazioni.LargeGlyph"), System.Drawing.Image)
        Me.btnAutorizzazioni.Name = "btnAutorizzazioni"
        '
        'bmToolbar
        '
        Me.bmToolbar.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.barForm})
        Me.bmToolbar.DockControls.Add(Me.barDockControlTop)
        Me.bmToolbar.DockControls.Add(Me.barDockControlBottom)
        Me.bmToolbar.DockControls.Add(Me.barDockControlLeft)
        Me.bmToolbar.DockControls.Add(Me.barDockControlRight)
        Me.bmToolbar.Form = Me
        Me.bmToolbar.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.btnSalva, Me.btnAutorizzazioni})
        Me.bmToolbar.MaxItemId = 6
        '
        'barDockControlTop
        '
        Me.barDockControlTop.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.barDockControlTop.Appearance.Options.UseBackColor = True
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.barDockControlTop.Size = New System.Drawing.Size(584, 31)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 307)
        Me.barDockControlBottom.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.barDockControlBottom.Size = New System.Drawing.Size(584, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 31)
        Me.barDockControlLeft.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 276)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(584, 31)
        Me.barDockControlRight.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 276)
        '
        'lblTitle
        '
        Me.lblTitle.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTitle.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.lblTitle.Appearance.Font = New System.Drawing.Font("Tahoma", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblTitle.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.lblTitle.Location = New System.Drawing.Point(386, 3)
        Me.lblTitle.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(194, 23)
        Me.lblTitle.TabIndex = 11
        Me.lblTitle.Text = "Opzioni Invio Report"
        '
        'lblInvio
        '
        Me.lblInvio.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInvio.Location = New System.Drawing.Point(13, 43)
        Me.lblInvio.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblInvio.Name = "lblInvio"
        Me.lblInvio.Size = New System.Drawing.Size(30, 14)
        Me.lblInvio.TabIndex = 6
        Me.lblInvio.Text = "Invio:"
        '
        'cmbInvio
        '
        Me.cmbInvio.Location = New System.Drawing.Point(13, 60)
        Me.cmbInvio.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cmbInvio.Name = "cmbInvio"
        Me.cmbInvio.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbInvio.Properties.Appearance.Options.UseFont = True
        Me.cmbInvio.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbInvio.Properties.Items.AddRange(New Object() {"Giornaliero", "Settimanale"})
        Me.cmbInvio.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cmbInvio.Size = New System.Drawing.Size(158, 22)
        Me.cmbInvio.TabIndex = 7
        '
        'lblEmailInvio
        '
        Me.lblEmailInvio.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmailInvio.Location = New System.Drawing.Point(13, 90)
        Me.lblEmailInvio.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblEmailInvio.Name = "lblEmailInvio"
        Me.lblEmailInvio.Size = New System.Drawing.Size(149, 14)
        Me.lblEmailInvio.TabIndex = 0
        Me.lblEmailInvio.Text = "Email Invio (Separate da ; )"
        '
        'txtEmail
        '
        Me.txtEmail.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtEmail.Location = New System.Drawing.Point(13, 107)
        Me.txtEmail.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmail.Properties.Appearance.Options.UseFont = True
        Me.txtEmail.Properties.Appearance.Options.UseTextOptions = True
        Me.txtEmail.Properties.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        Me.txtEmail.Properties.MaxLength = 255
        Me.txtEmail.Size = New System.Drawing.Size(559, 74)
        Me.txtEmail.TabIndex = 1
        Me.txtEmail.UseOptimizedRendering = True
        '
        'lblSMTPserver
        '
        Me.lblSMTPserver.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSMTPserver.Location = New System.Drawing.Point(13, 194)
        Me.lblSMTPserver.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblSMTPserver.Name = "lblSMTPserver"
        Me.lblSMTPserver.Size = New System.Drawing.Size(70, 14)
        Me.lblSMTPserver.TabIndex = 16
        Me.lblSMTPserver.Text = "SMTP Server"
        '
        'txtServerSmtp
        '
        Me.txtServerSmtp.Location = New System.Drawing.Point(13, 216)
        Me.txtServerSmtp.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtServerSmtp.Name = "txtServerSmtp"
        Me.txtServerSmtp.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.txtServerSmtp.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtServerSmtp.Properties.Appearance.Options.UseBackColor = True
        Me.txtServerSmtp.Properties.Appearance.Options.UseFont = True
        Me.txtServerSmtp.Size = New System.Drawing.Size(413, 22)
        Me.txtServerSmtp.TabIndex = 17
        Me.txtServerSmtp.TabStop = False
        '
        'txtPortSmtp
        '
        Me.txtPortSmtp.Location = New System.Drawing.Point(432, 216)
        Me.txtPortSmtp.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtPortSmtp.Name = "txtPortSmtp"
        Me.txtPortSmtp.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.txtPortSmtp.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPortSmtp.Properties.Appearance.Options.UseBackColor = True
        Me.txtPortSmtp.Properties.Appearance.Options.UseFont = True
        Me.txtPortSmtp.Size = New System.Drawing.Size(140, 22)
        Me.txtPortSmtp.TabIndex = 18
        Me.txtPortSmtp.TabStop = False
        '
        'lblPortaSmtp
        '
        Me.lblPortaSmtp.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPortaSmtp.Location = New System.Drawing.Point(432, 194)
        Me.lblPortaSmtp.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblPortaSmtp.Name = "lblPortaSmtp"
        Me.lblPortaSmtp.Size = New System.Drawing.Size(58, 14)
        Me.lblPortaSmtp.TabIndex = 19
        Me.lblPortaSmtp.Text = "SMTP Port"
        '
        'txtSmtpUserName
        '
        Me.txtSmtpUserName.Location = New System.Drawing.Point(13, 272)
        Me.txtSmtpUserName.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtSmtpUserName.Name = "txtSmtpUserName"
        Me.txtSmtpUserName.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.txtSmtpUserName.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSmtpUserName.Properties.Appearance.Options.UseBackColor = True
        Me.txtSmtpUserName.Properties.Appearance.Options.UseFont = True
        Me.txtSmtpUserName.Size = New System.Drawing.Size(271, 22)
        Me.txtSmtpUserName.TabIndex = 20
        Me.txtSmtpUserName.TabStop = False
        '
        'lblSmtpUserName
        '
        Me.lblSmtpUserName.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSmtpUserName.Location = New System.Drawing.Point(13, 250)
        Me.lblSmtpUserName.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblSmtpUserName.Name = "lblSmtpUserName"
        Me.lblSmtpUserName.Size = New System.Drawing.Size(94, 14)
        Me.lblSmtpUserName.TabIndex = 21
        Me.lblSmtpUserName.Text = "SMTP User Name"
        '
        'lblSmtpPassword
        '
        Me.lblSmtpPassword.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSmtpPassword.Location = New System.Drawing.Point(290, 250)
        Me.lblSmtpPassword.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblSmtpPassword.Name = "lblSmtpPassword"
        Me.lblSmtpPassword.Size = New System.Drawing.Size(86, 14)
        Me.lblSmtpPassword.TabIndex = 23
        Me.lblSmtpPassword.Text = "SMTP Password"
        '
        'txtSmtpPassword
        '
        Me.txtSmtpPassword.Location = New System.Drawing.Point(290, 272)
        Me.txtSmtpPassword.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtSmtpPassword.Name = "txtSmtpPassword"
        Me.txtSmtpPassword.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.txtSmtpPassword.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSmtpPassword.Properties.Appearance.Options.UseBackColor = True
        Me.txtSmtpPassword.Properties.Appearance.Options.UseFont = True
        Me.txtSmtpPassword.Properties.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtSmtpPassword.Size = New System.Drawing.Size(282, 22)
        Me.txtSmtpPassword.TabIndex = 22
        Me.txtSmtpPassword.TabStop = False
        '
        'frmTabOpzioniInvioReport
        '
        Me.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Appearance.Options.UseBackColor = True
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(584, 307)
        Me.Controls.Add(Me.lblSmtpPassword)
        Me.Controls.Add(Me.txtSmtpPassword)
        Me.Controls.Add(Me.lblSmtpUserName)
        Me.Controls.Add(Me.txtSmtpUserName)
        Me.Controls.Add(Me.lblPortaSmtp)
        Me.Controls.Add(Me.txtPortSmtp)
        Me.Controls.Add(Me.txtServerSmtp)
        Me.Controls.Add(Me.lblSMTPserver)
        Me.Controls.Add(Me.lblEmailInvio)
        Me.Controls.Add(Me.lblInvio)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.cmbInvio)
        Me.Controls.Add(Me.txtEmail)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTabOpzioniInvioReport"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Opzioni Invio Report Vernici"
        CType(Me.bmToolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbInvio.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmail.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtServerSmtp.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPortSmtp.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSmtpUserName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSmtpPassword.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents barForm As DevExpress.XtraBars.Bar
    Friend WithEvents btnSalva As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bmToolbar As DevExpress.XtraBars.BarManager
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents lblTitle As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblInvio As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbInvio As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents lblEmailInvio As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnAutorizzazioni As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents txtEmail As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents lblSMTPserver As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtServerSmtp As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblSmtpPassword As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtSmtpPassword As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblSmtpUserName As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtSmtpUserName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblPortaSmtp As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtPortSmtp As DevExpress.XtraEditors.TextEdit
End Class
