<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTabTipoPagamento
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTabTipoPagamento))
        Me.lblSpeseIncasso = New DevExpress.XtraEditors.LabelControl()
        Me.barForm = New DevExpress.XtraBars.Bar()
        Me.btnNuovo = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSalva = New DevExpress.XtraBars.BarButtonItem()
        Me.btnElimina = New DevExpress.XtraBars.BarButtonItem()
        Me.btnStampa = New DevExpress.XtraBars.BarButtonItem()
        Me.bmToolbar = New DevExpress.XtraBars.BarManager(Me.components)
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.lblTitle = New DevExpress.XtraEditors.LabelControl()
        Me.lblNumeroRate = New DevExpress.XtraEditors.LabelControl()
        Me.lblCodice = New DevExpress.XtraEditors.LabelControl()
        Me.txtDescrizione = New DevExpress.XtraEditors.TextEdit()
        Me.lblDescrizione = New DevExpress.XtraEditors.LabelControl()
        Me.txtId_sys = New DevExpress.XtraEditors.TextEdit()
        Me.lblSpeseTrasporto = New DevExpress.XtraEditors.LabelControl()
        Me.rbnDataFattura = New System.Windows.Forms.RadioButton()
        Me.rbnFineMese = New System.Windows.Forms.RadioButton()
        Me.lblScadenze = New DevExpress.XtraEditors.LabelControl()
        Me.txtCodice = New DevExpress.XtraEditors.TextEdit()
        Me.txtSpeseIncasso = New DevExpress.XtraEditors.TextEdit()
        Me.txtSpeseTrasporto = New DevExpress.XtraEditors.TextEdit()
        Me.txtNumeroRate = New DevExpress.XtraEditors.TextEdit()
        CType(Me.bmToolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDescrizione.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtId_sys.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCodice.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSpeseIncasso.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSpeseTrasporto.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNumeroRate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblSpeseIncasso
        '
        Me.lblSpeseIncasso.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSpeseIncasso.Location = New System.Drawing.Point(316, 92)
        Me.lblSpeseIncasso.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblSpeseIncasso.Name = "lblSpeseIncasso"
        Me.lblSpeseIncasso.Size = New System.Drawing.Size(81, 14)
        Me.lblSpeseIncasso.TabIndex = 9
        Me.lblSpeseIncasso.Text = "Spese Incasso:"
        '
        'barForm
        '
        Me.barForm.BarName = "Tools"
        Me.barForm.DockCol = 0
        Me.barForm.DockRow = 0
        Me.barForm.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.barForm.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnNuovo), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSalva), New DevExpress.XtraBars.LinkPersistInfo(Me.btnElimina), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnStampa, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Me.barForm.Text = "Tools"
        '
        'btnNuovo
        '
        Me.btnNuovo.Caption = "&Nuovo"
        Me.btnNuovo.Glyph = CType(resources.GetObject("btnNuovo.Glyph"), System.Drawing.Image)
        Me.btnNuovo.Id = 0
        Me.btnNuovo.LargeGlyph = CType(resources.GetObject("btnNuovo.LargeGlyph"), System.Drawing.Image)
        Me.btnNuovo.Name = "btnNuovo"
        Me.btnNuovo.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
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
        'btnElimina
        '
        Me.btnElimina.Caption = "&Elimina"
        Me.btnElimina.Glyph = CType(resources.GetObject("btnElimina.Glyph"), System.Drawing.Image)
        Me.btnElimina.Id = 2
        Me.btnElimina.LargeGlyph = CType(resources.GetObject("btnElimina.LargeGlyph"), System.Drawing.Image)
        Me.btnElimina.Name = "btnElimina"
        Me.btnElimina.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'btnStampa
        '
        Me.btnStampa.Caption = "S&tampa"
        Me.btnStampa.Glyph = CType(resources.GetObject("btnStampa.Glyph"), System.Drawing.Image)
        Me.btnStampa.Id = 4
        Me.btnStampa.LargeGlyph = CType(resources.GetObject("btnStampa.LargeGlyph"), System.Drawing.Image)
        Me.btnStampa.Name = "btnStampa"
        '
        'bmToolbar
        '
        Me.bmToolbar.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.barForm})
        Me.bmToolbar.DockControls.Add(Me.barDockControlTop)
        Me.bmToolbar.DockControls.Add(Me.barDockControlBottom)
        Me.bmToolbar.DockControls.Add(Me.barDockControlLeft)
        Me.bmToolbar.DockControls.Add(Me.barDockControlRight)
        Me.bmToolbar.Form = Me
        Me.bmToolbar.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.btnNuovo, Me.btnSalva, Me.btnElimina, Me.btnStampa})
        Me.bmToolbar.MaxItemId = 5
        '
        'barDockControlTop
        '
        Me.barDockControlTop.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.barDockControlTop.Appearance.Options.UseBackColor = True
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.barDockControlTop.Size = New System.Drawing.Size(534, 31)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 148)
        Me.barDockControlBottom.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.barDockControlBottom.Size = New System.Drawing.Size(534, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 31)
        Me.barDockControlLeft.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 117)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(534, 31)
        Me.barDockControlRight.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 117)
        '
        'lblTitle
        '
        Me.lblTitle.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTitle.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.lblTitle.Appearance.Font = New System.Drawing.Font("Tahoma", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblTitle.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.lblTitle.Location = New System.Drawing.Point(378, 4)
        Me.lblTitle.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(144, 23)
        Me.lblTitle.TabIndex = 14
        Me.lblTitle.Text = "Tipo Pagamento"
        '
        'lblNumeroRate
        '
        Me.lblNumeroRate.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNumeroRate.Location = New System.Drawing.Point(13, 92)
        Me.lblNumeroRate.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblNumeroRate.Name = "lblNumeroRate"
        Me.lblNumeroRate.Size = New System.Drawing.Size(76, 14)
        Me.lblNumeroRate.TabIndex = 4
        Me.lblNumeroRate.Text = "Numero Rate:"
        '
        'lblCodice
        '
        Me.lblCodice.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodice.Location = New System.Drawing.Point(13, 45)
        Me.lblCodice.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblCodice.Name = "lblCodice"
        Me.lblCodice.Size = New System.Drawing.Size(16, 14)
        Me.lblCodice.TabIndex = 0
        Me.lblCodice.Text = "ID:"
        '
        'txtDescrizione
        '
        Me.txtDescrizione.Location = New System.Drawing.Point(119, 62)
        Me.txtDescrizione.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtDescrizione.Name = "txtDescrizione"
        Me.txtDescrizione.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescrizione.Properties.Appearance.Options.UseFont = True
        Me.txtDescrizione.Properties.MaxLength = 45
        Me.txtDescrizione.Size = New System.Drawing.Size(403, 22)
        Me.txtDescrizione.TabIndex = 3
        '
        'lblDescrizione
        '
        Me.lblDescrizione.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDescrizione.Location = New System.Drawing.Point(119, 45)
        Me.lblDescrizione.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblDescrizione.Name = "lblDescrizione"
        Me.lblDescrizione.Size = New System.Drawing.Size(64, 14)
        Me.lblDescrizione.TabIndex = 2
        Me.lblDescrizione.Text = "Descrizione:"
        '
        'txtId_sys
        '
        Me.txtId_sys.Location = New System.Drawing.Point(405, 35)
        Me.txtId_sys.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtId_sys.Name = "txtId_sys"
        Me.txtId_sys.Properties.Appearance.BackColor = System.Drawing.Color.Silver
        Me.txtId_sys.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtId_sys.Properties.Appearance.Options.UseBackColor = True
        Me.txtId_sys.Properties.Appearance.Options.UseFont = True
        Me.txtId_sys.Properties.ReadOnly = True
        Me.txtId_sys.Size = New System.Drawing.Size(117, 22)
        Me.txtId_sys.TabIndex = 13
        Me.txtId_sys.Visible = False
        '
        'lblSpeseTrasporto
        '
        Me.lblSpeseTrasporto.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSpeseTrasporto.Location = New System.Drawing.Point(422, 92)
        Me.lblSpeseTrasporto.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblSpeseTrasporto.Name = "lblSpeseTrasporto"
        Me.lblSpeseTrasporto.Size = New System.Drawing.Size(94, 14)
        Me.lblSpeseTrasporto.TabIndex = 11
        Me.lblSpeseTrasporto.Text = "Spese Trasporto:"
        '
        'rbnDataFattura
        '
        Me.rbnDataFattura.AutoSize = True
        Me.rbnDataFattura.Location = New System.Drawing.Point(119, 110)
        Me.rbnDataFattura.Name = "rbnDataFattura"
        Me.rbnDataFattura.Size = New System.Drawing.Size(97, 20)
        Me.rbnDataFattura.TabIndex = 7
        Me.rbnDataFattura.Text = "Data Fattura"
        Me.rbnDataFattura.UseVisualStyleBackColor = True
        '
        'rbnFineMese
        '
        Me.rbnFineMese.AutoSize = True
        Me.rbnFineMese.Location = New System.Drawing.Point(227, 110)
        Me.rbnFineMese.Name = "rbnFineMese"
        Me.rbnFineMese.Size = New System.Drawing.Size(84, 20)
        Me.rbnFineMese.TabIndex = 8
        Me.rbnFineMese.Text = "Fine Mese"
        Me.rbnFineMese.UseVisualStyleBackColor = True
        '
        'lblScadenze
        '
        Me.lblScadenze.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblScadenze.Location = New System.Drawing.Point(119, 92)
        Me.lblScadenze.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblScadenze.Name = "lblScadenze"
        Me.lblScadenze.Size = New System.Drawing.Size(56, 14)
        Me.lblScadenze.TabIndex = 6
        Me.lblScadenze.Text = "Scadenze:"
        '
        'txtCodice
        '
        Me.txtCodice.Location = New System.Drawing.Point(13, 62)
        Me.txtCodice.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtCodice.Name = "txtCodice"
        Me.txtCodice.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.txtCodice.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodice.Properties.Appearance.Options.UseBackColor = True
        Me.txtCodice.Properties.Appearance.Options.UseFont = True
        Me.txtCodice.Properties.ReadOnly = True
        Me.txtCodice.Size = New System.Drawing.Size(100, 22)
        Me.txtCodice.TabIndex = 1
        Me.txtCodice.TabStop = False
        '
        'txtSpeseIncasso
        '
        Me.txtSpeseIncasso.EditValue = ""
        Me.txtSpeseIncasso.Location = New System.Drawing.Point(316, 109)
        Me.txtSpeseIncasso.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtSpeseIncasso.Name = "txtSpeseIncasso"
        Me.txtSpeseIncasso.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSpeseIncasso.Properties.Appearance.Options.UseFont = True
        Me.txtSpeseIncasso.Properties.Appearance.Options.UseTextOptions = True
        Me.txtSpeseIncasso.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtSpeseIncasso.Properties.Mask.EditMask = "n2"
        Me.txtSpeseIncasso.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtSpeseIncasso.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtSpeseIncasso.Properties.MaxLength = 10
        Me.txtSpeseIncasso.Size = New System.Drawing.Size(100, 22)
        Me.txtSpeseIncasso.TabIndex = 10
        '
        'txtSpeseTrasporto
        '
        Me.txtSpeseTrasporto.EditValue = ""
        Me.txtSpeseTrasporto.Location = New System.Drawing.Point(422, 109)
        Me.txtSpeseTrasporto.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtSpeseTrasporto.Name = "txtSpeseTrasporto"
        Me.txtSpeseTrasporto.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSpeseTrasporto.Properties.Appearance.Options.UseFont = True
        Me.txtSpeseTrasporto.Properties.Appearance.Options.UseTextOptions = True
        Me.txtSpeseTrasporto.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtSpeseTrasporto.Properties.Mask.EditMask = "n2"
        Me.txtSpeseTrasporto.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtSpeseTrasporto.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtSpeseTrasporto.Properties.MaxLength = 10
        Me.txtSpeseTrasporto.Size = New System.Drawing.Size(100, 22)
        Me.txtSpeseTrasporto.TabIndex = 12
        '
        'txtNumeroRate
        '
        Me.txtNumeroRate.Location = New System.Drawing.Point(13, 109)
        Me.txtNumeroRate.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtNumeroRate.Name = "txtNumeroRate"
        Me.txtNumeroRate.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumeroRate.Properties.Appearance.Options.UseFont = True
        Me.txtNumeroRate.Properties.Appearance.Options.UseTextOptions = True
        Me.txtNumeroRate.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtNumeroRate.Properties.Mask.EditMask = "n0"
        Me.txtNumeroRate.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtNumeroRate.Properties.MaxLength = 2
        Me.txtNumeroRate.Size = New System.Drawing.Size(100, 22)
        Me.txtNumeroRate.TabIndex = 5
        '
        'frmTabTipoPagamento
        '
        Me.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Appearance.Options.UseBackColor = True
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(534, 148)
        Me.Controls.Add(Me.txtNumeroRate)
        Me.Controls.Add(Me.txtSpeseTrasporto)
        Me.Controls.Add(Me.txtSpeseIncasso)
        Me.Controls.Add(Me.txtCodice)
        Me.Controls.Add(Me.lblScadenze)
        Me.Controls.Add(Me.rbnFineMese)
        Me.Controls.Add(Me.rbnDataFattura)
        Me.Controls.Add(Me.lblSpeseTrasporto)
        Me.Controls.Add(Me.txtDescrizione)
        Me.Controls.Add(Me.lblDescrizione)
        Me.Controls.Add(Me.lblCodice)
        Me.Controls.Add(Me.lblNumeroRate)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.lblSpeseIncasso)
        Me.Controls.Add(Me.txtId_sys)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTabTipoPagamento"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Tabella Tipo Pagamento"
        CType(Me.bmToolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescrizione.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtId_sys.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCodice.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSpeseIncasso.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSpeseTrasporto.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNumeroRate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblSpeseIncasso As DevExpress.XtraEditors.LabelControl
    Friend WithEvents barForm As DevExpress.XtraBars.Bar
    Friend WithEvents btnNuovo As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnSalva As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnElimina As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnStampa As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bmToolbar As DevExpress.XtraBars.BarManager
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents lblTitle As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtDescrizione As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblDescrizione As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblCodice As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblNumeroRate As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtId_sys As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblSpeseTrasporto As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblScadenze As DevExpress.XtraEditors.LabelControl
    Friend WithEvents rbnFineMese As System.Windows.Forms.RadioButton
    Friend WithEvents rbnDataFattura As System.Windows.Forms.RadioButton
    Friend WithEvents txtCodice As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtSpeseTrasporto As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtSpeseIncasso As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtNumeroRate As DevExpress.XtraEditors.TextEdit
End Class
