<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTabControlliNormative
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
	'E' possibile modificarla in Progettazione Windows Form.
	'Non modificarla nell'editor del codice.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTabControlliNormative))
		Me.barForm = New DevExpress.XtraBars.Bar
		Me.btnSalva = New DevExpress.XtraBars.BarButtonItem
		Me.btnElimina = New DevExpress.XtraBars.BarButtonItem
		Me.bmToolbar = New DevExpress.XtraBars.BarManager(Me.components)
		Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl
		Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl
		Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl
		Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl
		Me.lblTitle = New DevExpress.XtraEditors.LabelControl
		Me.lblRevisione = New DevExpress.XtraEditors.LabelControl
		Me.lblCodice = New DevExpress.XtraEditors.LabelControl
		Me.lblDescrizione = New DevExpress.XtraEditors.LabelControl
		Me.txtId_sys = New DevExpress.XtraEditors.TextEdit
		Me.txtCodice = New DevExpress.XtraEditors.TextEdit
		Me.txtRevisione = New DevExpress.XtraEditors.TextEdit
		Me.lblTipoControllo = New DevExpress.XtraEditors.LabelControl
		Me.cmbTipoControllo = New DevExpress.XtraEditors.ComboBoxEdit
		Me.lblDefinizioneTipo = New DevExpress.XtraEditors.LabelControl
		Me.cmbDefTipo4 = New DevExpress.XtraEditors.ComboBoxEdit
		Me.cmbDefTipo3 = New DevExpress.XtraEditors.ComboBoxEdit
		Me.cmbDefTipo2 = New DevExpress.XtraEditors.ComboBoxEdit
		Me.txtRangeA1 = New DevExpress.XtraEditors.TextEdit
		Me.txtRangeB1 = New DevExpress.XtraEditors.TextEdit
		Me.txtDefautlVal1 = New DevExpress.XtraEditors.TextEdit
		Me.txtDefautlVal2 = New DevExpress.XtraEditors.TextEdit
		Me.txtRangeB2 = New DevExpress.XtraEditors.TextEdit
		Me.txtRangeA2 = New DevExpress.XtraEditors.TextEdit
		Me.txtDefautlVal3 = New DevExpress.XtraEditors.TextEdit
		Me.txtRangeB3 = New DevExpress.XtraEditors.TextEdit
		Me.txtRangeA3 = New DevExpress.XtraEditors.TextEdit
		Me.txtDefautlVal4 = New DevExpress.XtraEditors.TextEdit
		Me.txtRangeB4 = New DevExpress.XtraEditors.TextEdit
		Me.txtRangeA4 = New DevExpress.XtraEditors.TextEdit
		Me.groupValoriRichiesti = New DevExpress.XtraEditors.GroupControl
		Me.txtDescrizioneVal4 = New DevExpress.XtraEditors.TextEdit
		Me.txtDescrizioneVal3 = New DevExpress.XtraEditors.TextEdit
		Me.txtDescrizioneVal2 = New DevExpress.XtraEditors.TextEdit
		Me.txtDescrizioneVal1 = New DevExpress.XtraEditors.TextEdit
		Me.lblValoreDefault = New DevExpress.XtraEditors.LabelControl
		Me.lblRange2 = New DevExpress.XtraEditors.LabelControl
		Me.lblRange1 = New DevExpress.XtraEditors.LabelControl
		Me.lblNumValRichiesti = New DevExpress.XtraEditors.LabelControl
		Me.cmbNumValRichiesti = New DevExpress.XtraEditors.ComboBoxEdit
		Me.cmbDefTipo1 = New DevExpress.XtraEditors.ComboBoxEdit
		Me.txtNote = New DevExpress.XtraEditors.TextEdit
		Me.lblNote = New DevExpress.XtraEditors.LabelControl
		Me.txtDescrizione = New DevExpress.XtraEditors.MemoEdit
		Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
		Me.cmbStampaCicloRidotto = New DevExpress.XtraEditors.ComboBoxEdit
		CType(Me.bmToolbar, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtId_sys.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtCodice.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtRevisione.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.cmbTipoControllo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.cmbDefTipo4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.cmbDefTipo3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.cmbDefTipo2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtRangeA1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtRangeB1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtDefautlVal1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtDefautlVal2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtRangeB2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtRangeA2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtDefautlVal3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtRangeB3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtRangeA3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtDefautlVal4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtRangeB4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtRangeA4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.groupValoriRichiesti, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.groupValoriRichiesti.SuspendLayout()
		CType(Me.txtDescrizioneVal4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtDescrizioneVal3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtDescrizioneVal2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtDescrizioneVal1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.cmbNumValRichiesti.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.cmbDefTipo1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtNote.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtDescrizione.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.cmbStampaCicloRidotto.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'barForm
		'
		Me.barForm.BarName = "Tools"
		Me.barForm.DockCol = 0
		Me.barForm.DockRow = 0
		Me.barForm.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
		Me.barForm.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnSalva), New DevExpress.XtraBars.LinkPersistInfo(Me.btnElimina)})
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
		'btnElimina
		'
		Me.btnElimina.Caption = "&Elimina"
		Me.btnElimina.Glyph = CType(resources.GetObject("btnElimina.Glyph"), System.Drawing.Image)
		Me.btnElimina.Id = 2
		Me.btnElimina.LargeGlyph = CType(resources.GetObject("btnElimina.LargeGlyph"), System.Drawing.Image)
		Me.btnElimina.Name = "btnElimina"
		Me.btnElimina.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
		'
		'bmToolbar
		'
		Me.bmToolbar.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.barForm})
		Me.bmToolbar.DockControls.Add(Me.barDockControlTop)
		Me.bmToolbar.DockControls.Add(Me.barDockControlBottom)
		Me.bmToolbar.DockControls.Add(Me.barDockControlLeft)
		Me.bmToolbar.DockControls.Add(Me.barDockControlRight)
		Me.bmToolbar.Form = Me
		Me.bmToolbar.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.btnSalva, Me.btnElimina})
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
		Me.barDockControlTop.Size = New System.Drawing.Size(839, 31)
		'
		'barDockControlBottom
		'
		Me.barDockControlBottom.CausesValidation = False
		Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
		Me.barDockControlBottom.Location = New System.Drawing.Point(0, 512)
		Me.barDockControlBottom.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
		Me.barDockControlBottom.Size = New System.Drawing.Size(839, 0)
		'
		'barDockControlLeft
		'
		Me.barDockControlLeft.CausesValidation = False
		Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
		Me.barDockControlLeft.Location = New System.Drawing.Point(0, 31)
		Me.barDockControlLeft.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
		Me.barDockControlLeft.Size = New System.Drawing.Size(0, 481)
		'
		'barDockControlRight
		'
		Me.barDockControlRight.CausesValidation = False
		Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
		Me.barDockControlRight.Location = New System.Drawing.Point(839, 31)
		Me.barDockControlRight.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
		Me.barDockControlRight.Size = New System.Drawing.Size(0, 481)
		'
		'lblTitle
		'
		Me.lblTitle.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.lblTitle.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(235, Byte), Integer))
		Me.lblTitle.Appearance.Font = New System.Drawing.Font("Tahoma", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblTitle.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
		Me.lblTitle.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
		Me.lblTitle.Location = New System.Drawing.Point(211, 4)
		Me.lblTitle.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
		Me.lblTitle.Name = "lblTitle"
		Me.lblTitle.Size = New System.Drawing.Size(616, 23)
		Me.lblTitle.TabIndex = 12
		Me.lblTitle.Text = "Controllo Normative"
		'
		'lblRevisione
		'
		Me.lblRevisione.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblRevisione.Location = New System.Drawing.Point(15, 216)
		Me.lblRevisione.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
		Me.lblRevisione.Name = "lblRevisione"
		Me.lblRevisione.Size = New System.Drawing.Size(54, 14)
		Me.lblRevisione.TabIndex = 4
		Me.lblRevisione.Text = "Revisione:"
		'
		'lblCodice
		'
		Me.lblCodice.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCodice.Location = New System.Drawing.Point(15, 41)
		Me.lblCodice.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
		Me.lblCodice.Name = "lblCodice"
		Me.lblCodice.Size = New System.Drawing.Size(40, 14)
		Me.lblCodice.TabIndex = 0
		Me.lblCodice.Text = "Codice:"
		'
		'lblDescrizione
		'
		Me.lblDescrizione.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblDescrizione.Location = New System.Drawing.Point(15, 88)
		Me.lblDescrizione.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
		Me.lblDescrizione.Name = "lblDescrizione"
		Me.lblDescrizione.Size = New System.Drawing.Size(64, 14)
		Me.lblDescrizione.TabIndex = 2
		Me.lblDescrizione.Text = "Descrizione:"
		'
		'txtId_sys
		'
		Me.txtId_sys.Location = New System.Drawing.Point(705, 38)
		Me.txtId_sys.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
		Me.txtId_sys.Name = "txtId_sys"
		Me.txtId_sys.Properties.Appearance.BackColor = System.Drawing.Color.Silver
		Me.txtId_sys.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtId_sys.Properties.Appearance.Options.UseBackColor = True
		Me.txtId_sys.Properties.Appearance.Options.UseFont = True
		Me.txtId_sys.Properties.ReadOnly = True
		Me.txtId_sys.Size = New System.Drawing.Size(117, 22)
		Me.txtId_sys.TabIndex = 11
		Me.txtId_sys.Visible = False
		'
		'txtCodice
		'
		Me.txtCodice.Location = New System.Drawing.Point(15, 58)
		Me.txtCodice.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
		Me.txtCodice.Name = "txtCodice"
		Me.txtCodice.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer))
		Me.txtCodice.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtCodice.Properties.Appearance.Options.UseBackColor = True
		Me.txtCodice.Properties.Appearance.Options.UseFont = True
		Me.txtCodice.Properties.ReadOnly = True
		Me.txtCodice.Size = New System.Drawing.Size(104, 22)
		Me.txtCodice.TabIndex = 1
		Me.txtCodice.TabStop = False
		'
		'txtRevisione
		'
		Me.txtRevisione.Location = New System.Drawing.Point(15, 233)
		Me.txtRevisione.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
		Me.txtRevisione.Name = "txtRevisione"
		Me.txtRevisione.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtRevisione.Properties.Appearance.Options.UseFont = True
		Me.txtRevisione.Properties.Appearance.Options.UseTextOptions = True
		Me.txtRevisione.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
		Me.txtRevisione.Properties.Mask.EditMask = "n0"
		Me.txtRevisione.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
		Me.txtRevisione.Properties.MaxLength = 2
		Me.txtRevisione.Size = New System.Drawing.Size(104, 22)
		Me.txtRevisione.TabIndex = 5
		'
		'lblTipoControllo
		'
		Me.lblTipoControllo.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblTipoControllo.Location = New System.Drawing.Point(125, 216)
		Me.lblTipoControllo.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
		Me.lblTipoControllo.Name = "lblTipoControllo"
		Me.lblTipoControllo.Size = New System.Drawing.Size(80, 14)
		Me.lblTipoControllo.TabIndex = 6
		Me.lblTipoControllo.Text = "Tipo Controllo:"
		'
		'cmbTipoControllo
		'
		Me.cmbTipoControllo.Location = New System.Drawing.Point(125, 233)
		Me.cmbTipoControllo.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
		Me.cmbTipoControllo.Name = "cmbTipoControllo"
		Me.cmbTipoControllo.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbTipoControllo.Properties.Appearance.Options.UseFont = True
		Me.cmbTipoControllo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
		Me.cmbTipoControllo.Properties.Items.AddRange(New Object() {"Descrizione", "Test"})
		Me.cmbTipoControllo.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
		Me.cmbTipoControllo.Size = New System.Drawing.Size(104, 22)
		Me.cmbTipoControllo.TabIndex = 7
		'
		'lblDefinizioneTipo
		'
		Me.lblDefinizioneTipo.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblDefinizioneTipo.Location = New System.Drawing.Point(434, 37)
		Me.lblDefinizioneTipo.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
		Me.lblDefinizioneTipo.Name = "lblDefinizioneTipo"
		Me.lblDefinizioneTipo.Size = New System.Drawing.Size(86, 14)
		Me.lblDefinizioneTipo.TabIndex = 2
		Me.lblDefinizioneTipo.Text = "Definizione Tipo"
		'
		'cmbDefTipo4
		'
		Me.cmbDefTipo4.Location = New System.Drawing.Point(434, 153)
		Me.cmbDefTipo4.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
		Me.cmbDefTipo4.Name = "cmbDefTipo4"
		Me.cmbDefTipo4.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbDefTipo4.Properties.Appearance.Options.UseFont = True
		Me.cmbDefTipo4.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
		Me.cmbDefTipo4.Properties.Items.AddRange(New Object() {"Testo", "Numero", "Data/Ora", "Si/No", "Barcode"})
		Me.cmbDefTipo4.Size = New System.Drawing.Size(104, 22)
		Me.cmbDefTipo4.TabIndex = 22
		'
		'cmbDefTipo3
		'
		Me.cmbDefTipo3.Location = New System.Drawing.Point(434, 123)
		Me.cmbDefTipo3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
		Me.cmbDefTipo3.Name = "cmbDefTipo3"
		Me.cmbDefTipo3.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbDefTipo3.Properties.Appearance.Options.UseFont = True
		Me.cmbDefTipo3.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
		Me.cmbDefTipo3.Properties.Items.AddRange(New Object() {"Testo", "Numero", "Data/Ora", "Si/No", "Barcode"})
		Me.cmbDefTipo3.Size = New System.Drawing.Size(104, 22)
		Me.cmbDefTipo3.TabIndex = 17
		'
		'cmbDefTipo2
		'
		Me.cmbDefTipo2.Location = New System.Drawing.Point(434, 93)
		Me.cmbDefTipo2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
		Me.cmbDefTipo2.Name = "cmbDefTipo2"
		Me.cmbDefTipo2.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbDefTipo2.Properties.Appearance.Options.UseFont = True
		Me.cmbDefTipo2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
		Me.cmbDefTipo2.Properties.Items.AddRange(New Object() {"Testo", "Numero", "Data/Ora", "Si/No", "Barcode"})
		Me.cmbDefTipo2.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
		Me.cmbDefTipo2.Size = New System.Drawing.Size(104, 22)
		Me.cmbDefTipo2.TabIndex = 12
		'
		'txtRangeA1
		'
		Me.txtRangeA1.Location = New System.Drawing.Point(544, 63)
		Me.txtRangeA1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
		Me.txtRangeA1.Name = "txtRangeA1"
		Me.txtRangeA1.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtRangeA1.Properties.Appearance.Options.UseFont = True
		Me.txtRangeA1.Properties.Appearance.Options.UseTextOptions = True
		Me.txtRangeA1.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
		Me.txtRangeA1.Properties.MaxLength = 8
		Me.txtRangeA1.Size = New System.Drawing.Size(74, 22)
		Me.txtRangeA1.TabIndex = 8
		'
		'txtRangeB1
		'
		Me.txtRangeB1.Location = New System.Drawing.Point(624, 63)
		Me.txtRangeB1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
		Me.txtRangeB1.Name = "txtRangeB1"
		Me.txtRangeB1.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtRangeB1.Properties.Appearance.Options.UseFont = True
		Me.txtRangeB1.Properties.Appearance.Options.UseTextOptions = True
		Me.txtRangeB1.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
		Me.txtRangeB1.Properties.MaxLength = 8
		Me.txtRangeB1.Size = New System.Drawing.Size(74, 22)
		Me.txtRangeB1.TabIndex = 9
		'
		'txtDefautlVal1
		'
		Me.txtDefautlVal1.Location = New System.Drawing.Point(704, 63)
		Me.txtDefautlVal1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
		Me.txtDefautlVal1.Name = "txtDefautlVal1"
		Me.txtDefautlVal1.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtDefautlVal1.Properties.Appearance.Options.UseFont = True
		Me.txtDefautlVal1.Properties.Appearance.Options.UseTextOptions = True
		Me.txtDefautlVal1.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
		Me.txtDefautlVal1.Properties.MaxLength = 10
		Me.txtDefautlVal1.Size = New System.Drawing.Size(88, 22)
		Me.txtDefautlVal1.TabIndex = 10
		'
		'txtDefautlVal2
		'
		Me.txtDefautlVal2.Location = New System.Drawing.Point(704, 93)
		Me.txtDefautlVal2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
		Me.txtDefautlVal2.Name = "txtDefautlVal2"
		Me.txtDefautlVal2.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtDefautlVal2.Properties.Appearance.Options.UseFont = True
		Me.txtDefautlVal2.Properties.Appearance.Options.UseTextOptions = True
		Me.txtDefautlVal2.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
		Me.txtDefautlVal2.Properties.MaxLength = 10
		Me.txtDefautlVal2.Size = New System.Drawing.Size(88, 22)
		Me.txtDefautlVal2.TabIndex = 15
		'
		'txtRangeB2
		'
		Me.txtRangeB2.Location = New System.Drawing.Point(624, 93)
		Me.txtRangeB2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
		Me.txtRangeB2.Name = "txtRangeB2"
		Me.txtRangeB2.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtRangeB2.Properties.Appearance.Options.UseFont = True
		Me.txtRangeB2.Properties.Appearance.Options.UseTextOptions = True
		Me.txtRangeB2.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
		Me.txtRangeB2.Properties.MaxLength = 8
		Me.txtRangeB2.Size = New System.Drawing.Size(74, 22)
		Me.txtRangeB2.TabIndex = 14
		'
		'txtRangeA2
		'
		Me.txtRangeA2.Location = New System.Drawing.Point(544, 93)
		Me.txtRangeA2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
		Me.txtRangeA2.Name = "txtRangeA2"
		Me.txtRangeA2.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtRangeA2.Properties.Appearance.Options.UseFont = True
		Me.txtRangeA2.Properties.Appearance.Options.UseTextOptions = True
		Me.txtRangeA2.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
		Me.txtRangeA2.Properties.MaxLength = 8
		Me.txtRangeA2.Size = New System.Drawing.Size(74, 22)
		Me.txtRangeA2.TabIndex = 13
		'
		'txtDefautlVal3
		'
		Me.txtDefautlVal3.Location = New System.Drawing.Point(704, 123)
		Me.txtDefautlVal3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
		Me.txtDefautlVal3.Name = "txtDefautlVal3"
		Me.txtDefautlVal3.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtDefautlVal3.Properties.Appearance.Options.UseFont = True
		Me.txtDefautlVal3.Properties.Appearance.Options.UseTextOptions = True
		Me.txtDefautlVal3.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
		Me.txtDefautlVal3.Properties.MaxLength = 10
		Me.txtDefautlVal3.Size = New System.Drawing.Size(88, 22)
		Me.txtDefautlVal3.TabIndex = 20
		'
		'txtRangeB3
		'
		Me.txtRangeB3.Location = New System.Drawing.Point(624, 123)
		Me.txtRangeB3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
		Me.txtRangeB3.Name = "txtRangeB3"
		Me.txtRangeB3.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtRangeB3.Properties.Appearance.Options.UseFont = True
		Me.txtRangeB3.Properties.Appearance.Options.UseTextOptions = True
		Me.txtRangeB3.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
		Me.txtRangeB3.Properties.MaxLength = 8
		Me.txtRangeB3.Size = New System.Drawing.Size(74, 22)
		Me.txtRangeB3.TabIndex = 19
		'
		'txtRangeA3
		'
		Me.txtRangeA3.Location = New System.Drawing.Point(544, 123)
		Me.txtRangeA3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
		Me.txtRangeA3.Name = "txtRangeA3"
		Me.txtRangeA3.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtRangeA3.Properties.Appearance.Options.UseFont = True
		Me.txtRangeA3.Properties.Appearance.Options.UseTextOptions = True
		Me.txtRangeA3.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
		Me.txtRangeA3.Properties.MaxLength = 8
		Me.txtRangeA3.Size = New System.Drawing.Size(74, 22)
		Me.txtRangeA3.TabIndex = 18
		'
		'txtDefautlVal4
		'
		Me.txtDefautlVal4.Location = New System.Drawing.Point(704, 153)
		Me.txtDefautlVal4.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
		Me.txtDefautlVal4.Name = "txtDefautlVal4"
		Me.txtDefautlVal4.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtDefautlVal4.Properties.Appearance.Options.UseFont = True
		Me.txtDefautlVal4.Properties.Appearance.Options.UseTextOptions = True
		Me.txtDefautlVal4.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
		Me.txtDefautlVal4.Properties.MaxLength = 10
		Me.txtDefautlVal4.Size = New System.Drawing.Size(88, 22)
		Me.txtDefautlVal4.TabIndex = 25
		'
		'txtRangeB4
		'
		Me.txtRangeB4.Location = New System.Drawing.Point(624, 153)
		Me.txtRangeB4.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
		Me.txtRangeB4.Name = "txtRangeB4"
		Me.txtRangeB4.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtRangeB4.Properties.Appearance.Options.UseFont = True
		Me.txtRangeB4.Properties.Appearance.Options.UseTextOptions = True
		Me.txtRangeB4.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
		Me.txtRangeB4.Properties.MaxLength = 8
		Me.txtRangeB4.Size = New System.Drawing.Size(74, 22)
		Me.txtRangeB4.TabIndex = 24
		'
		'txtRangeA4
		'
		Me.txtRangeA4.Location = New System.Drawing.Point(544, 153)
		Me.txtRangeA4.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
		Me.txtRangeA4.Name = "txtRangeA4"
		Me.txtRangeA4.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtRangeA4.Properties.Appearance.Options.UseFont = True
		Me.txtRangeA4.Properties.Appearance.Options.UseTextOptions = True
		Me.txtRangeA4.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
		Me.txtRangeA4.Properties.MaxLength = 8
		Me.txtRangeA4.Size = New System.Drawing.Size(74, 22)
		Me.txtRangeA4.TabIndex = 23
		'
		'groupValoriRichiesti
		'
		Me.groupValoriRichiesti.Controls.Add(Me.txtDescrizioneVal4)
		Me.groupValoriRichiesti.Controls.Add(Me.txtDescrizioneVal3)
		Me.groupValoriRichiesti.Controls.Add(Me.txtDescrizioneVal2)
		Me.groupValoriRichiesti.Controls.Add(Me.txtDescrizioneVal1)
		Me.groupValoriRichiesti.Controls.Add(Me.lblValoreDefault)
		Me.groupValoriRichiesti.Controls.Add(Me.lblRange2)
		Me.groupValoriRichiesti.Controls.Add(Me.lblRange1)
		Me.groupValoriRichiesti.Controls.Add(Me.lblNumValRichiesti)
		Me.groupValoriRichiesti.Controls.Add(Me.cmbNumValRichiesti)
		Me.groupValoriRichiesti.Controls.Add(Me.lblDefinizioneTipo)
		Me.groupValoriRichiesti.Controls.Add(Me.txtDefautlVal4)
		Me.groupValoriRichiesti.Controls.Add(Me.txtRangeB4)
		Me.groupValoriRichiesti.Controls.Add(Me.txtRangeA4)
		Me.groupValoriRichiesti.Controls.Add(Me.txtDefautlVal3)
		Me.groupValoriRichiesti.Controls.Add(Me.cmbDefTipo1)
		Me.groupValoriRichiesti.Controls.Add(Me.txtRangeB3)
		Me.groupValoriRichiesti.Controls.Add(Me.cmbDefTipo4)
		Me.groupValoriRichiesti.Controls.Add(Me.txtRangeA3)
		Me.groupValoriRichiesti.Controls.Add(Me.cmbDefTipo3)
		Me.groupValoriRichiesti.Controls.Add(Me.txtDefautlVal2)
		Me.groupValoriRichiesti.Controls.Add(Me.cmbDefTipo2)
		Me.groupValoriRichiesti.Controls.Add(Me.txtRangeB2)
		Me.groupValoriRichiesti.Controls.Add(Me.txtRangeA1)
		Me.groupValoriRichiesti.Controls.Add(Me.txtRangeA2)
		Me.groupValoriRichiesti.Controls.Add(Me.txtRangeB1)
		Me.groupValoriRichiesti.Controls.Add(Me.txtDefautlVal1)
		Me.groupValoriRichiesti.Location = New System.Drawing.Point(15, 313)
		Me.groupValoriRichiesti.Name = "groupValoriRichiesti"
		Me.groupValoriRichiesti.Size = New System.Drawing.Size(807, 187)
		Me.groupValoriRichiesti.TabIndex = 10
		Me.groupValoriRichiesti.Text = "Valori Richiesti:"
		'
		'txtDescrizioneVal4
		'
		Me.txtDescrizioneVal4.Location = New System.Drawing.Point(136, 153)
		Me.txtDescrizioneVal4.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
		Me.txtDescrizioneVal4.Name = "txtDescrizioneVal4"
		Me.txtDescrizioneVal4.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtDescrizioneVal4.Properties.Appearance.Options.UseFont = True
		Me.txtDescrizioneVal4.Properties.MaxLength = 45
		Me.txtDescrizioneVal4.Size = New System.Drawing.Size(292, 22)
		Me.txtDescrizioneVal4.TabIndex = 21
		'
		'txtDescrizioneVal3
		'
		Me.txtDescrizioneVal3.Location = New System.Drawing.Point(136, 123)
		Me.txtDescrizioneVal3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
		Me.txtDescrizioneVal3.Name = "txtDescrizioneVal3"
		Me.txtDescrizioneVal3.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtDescrizioneVal3.Properties.Appearance.Options.UseFont = True
		Me.txtDescrizioneVal3.Properties.MaxLength = 45
		Me.txtDescrizioneVal3.Size = New System.Drawing.Size(292, 22)
		Me.txtDescrizioneVal3.TabIndex = 16
		'
		'txtDescrizioneVal2
		'
		Me.txtDescrizioneVal2.Location = New System.Drawing.Point(136, 93)
		Me.txtDescrizioneVal2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
		Me.txtDescrizioneVal2.Name = "txtDescrizioneVal2"
		Me.txtDescrizioneVal2.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtDescrizioneVal2.Properties.Appearance.Options.UseFont = True
		Me.txtDescrizioneVal2.Properties.MaxLength = 45
		Me.txtDescrizioneVal2.Size = New System.Drawing.Size(292, 22)
		Me.txtDescrizioneVal2.TabIndex = 11
		'
		'txtDescrizioneVal1
		'
		Me.txtDescrizioneVal1.Location = New System.Drawing.Point(136, 63)
		Me.txtDescrizioneVal1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
		Me.txtDescrizioneVal1.Name = "txtDescrizioneVal1"
		Me.txtDescrizioneVal1.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtDescrizioneVal1.Properties.Appearance.Options.UseFont = True
		Me.txtDescrizioneVal1.Properties.MaxLength = 45
		Me.txtDescrizioneVal1.Size = New System.Drawing.Size(292, 22)
		Me.txtDescrizioneVal1.TabIndex = 6
		'
		'lblValoreDefault
		'
		Me.lblValoreDefault.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblValoreDefault.Location = New System.Drawing.Point(704, 37)
		Me.lblValoreDefault.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
		Me.lblValoreDefault.Name = "lblValoreDefault"
		Me.lblValoreDefault.Size = New System.Drawing.Size(77, 14)
		Me.lblValoreDefault.TabIndex = 5
		Me.lblValoreDefault.Text = "Valore Default"
		'
		'lblRange2
		'
		Me.lblRange2.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblRange2.Location = New System.Drawing.Point(624, 37)
		Me.lblRange2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
		Me.lblRange2.Name = "lblRange2"
		Me.lblRange2.Size = New System.Drawing.Size(41, 14)
		Me.lblRange2.TabIndex = 4
		Me.lblRange2.Text = "Range2"
		'
		'lblRange1
		'
		Me.lblRange1.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblRange1.Location = New System.Drawing.Point(544, 37)
		Me.lblRange1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
		Me.lblRange1.Name = "lblRange1"
		Me.lblRange1.Size = New System.Drawing.Size(41, 14)
		Me.lblRange1.TabIndex = 3
		Me.lblRange1.Text = "Range1"
		'
		'lblNumValRichiesti
		'
		Me.lblNumValRichiesti.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblNumValRichiesti.Location = New System.Drawing.Point(16, 36)
		Me.lblNumValRichiesti.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
		Me.lblNumValRichiesti.Name = "lblNumValRichiesti"
		Me.lblNumValRichiesti.Size = New System.Drawing.Size(113, 14)
		Me.lblNumValRichiesti.TabIndex = 0
		Me.lblNumValRichiesti.Text = "Num. Valori Richiesti:"
		'
		'cmbNumValRichiesti
		'
		Me.cmbNumValRichiesti.Location = New System.Drawing.Point(136, 33)
		Me.cmbNumValRichiesti.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
		Me.cmbNumValRichiesti.Name = "cmbNumValRichiesti"
		Me.cmbNumValRichiesti.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbNumValRichiesti.Properties.Appearance.Options.UseFont = True
		Me.cmbNumValRichiesti.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
		Me.cmbNumValRichiesti.Properties.Items.AddRange(New Object() {"0", "1", "2", "3", "4"})
		Me.cmbNumValRichiesti.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
		Me.cmbNumValRichiesti.Size = New System.Drawing.Size(54, 22)
		Me.cmbNumValRichiesti.TabIndex = 1
		'
		'cmbDefTipo1
		'
		Me.cmbDefTipo1.Location = New System.Drawing.Point(434, 63)
		Me.cmbDefTipo1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
		Me.cmbDefTipo1.Name = "cmbDefTipo1"
		Me.cmbDefTipo1.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbDefTipo1.Properties.Appearance.Options.UseFont = True
		Me.cmbDefTipo1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
		Me.cmbDefTipo1.Properties.Items.AddRange(New Object() {"Testo", "Numero", "Data/Ora", "Si/No", "Barcode"})
		Me.cmbDefTipo1.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
		Me.cmbDefTipo1.Size = New System.Drawing.Size(104, 22)
		Me.cmbDefTipo1.TabIndex = 7
		'
		'txtNote
		'
		Me.txtNote.Location = New System.Drawing.Point(15, 280)
		Me.txtNote.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
		Me.txtNote.Name = "txtNote"
		Me.txtNote.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtNote.Properties.Appearance.Options.UseFont = True
		Me.txtNote.Properties.MaxLength = 45
		Me.txtNote.Size = New System.Drawing.Size(807, 22)
		Me.txtNote.TabIndex = 9
		'
		'lblNote
		'
		Me.lblNote.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblNote.Location = New System.Drawing.Point(15, 263)
		Me.lblNote.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
		Me.lblNote.Name = "lblNote"
		Me.lblNote.Size = New System.Drawing.Size(31, 14)
		Me.lblNote.TabIndex = 8
		Me.lblNote.Text = "Note:"
		'
		'txtDescrizione
		'
		Me.txtDescrizione.Location = New System.Drawing.Point(15, 105)
		Me.txtDescrizione.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
		Me.txtDescrizione.Name = "txtDescrizione"
		Me.txtDescrizione.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtDescrizione.Properties.Appearance.Options.UseFont = True
		Me.txtDescrizione.Properties.MaxLength = 1000
		Me.txtDescrizione.Size = New System.Drawing.Size(807, 103)
		Me.txtDescrizione.TabIndex = 3
		Me.txtDescrizione.UseOptimizedRendering = True
		'
		'LabelControl1
		'
		Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LabelControl1.Location = New System.Drawing.Point(235, 216)
		Me.LabelControl1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
		Me.LabelControl1.Name = "LabelControl1"
		Me.LabelControl1.Size = New System.Drawing.Size(117, 14)
		Me.LabelControl1.TabIndex = 17
		Me.LabelControl1.Text = "Stampa Ciclo Ridotto:"
		'
		'cmbStampaCicloRidotto
		'
		Me.cmbStampaCicloRidotto.Location = New System.Drawing.Point(235, 233)
		Me.cmbStampaCicloRidotto.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
		Me.cmbStampaCicloRidotto.Name = "cmbStampaCicloRidotto"
		Me.cmbStampaCicloRidotto.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbStampaCicloRidotto.Properties.Appearance.Options.UseFont = True
		Me.cmbStampaCicloRidotto.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
		Me.cmbStampaCicloRidotto.Properties.Items.AddRange(New Object() {"No", "Si"})
		Me.cmbStampaCicloRidotto.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
		Me.cmbStampaCicloRidotto.Size = New System.Drawing.Size(127, 22)
		Me.cmbStampaCicloRidotto.TabIndex = 18
		'
		'frmTabControlliNormative
		'
		Me.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(239, Byte), Integer))
		Me.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Appearance.Options.UseBackColor = True
		Me.Appearance.Options.UseFont = True
		Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(839, 512)
		Me.Controls.Add(Me.LabelControl1)
		Me.Controls.Add(Me.cmbStampaCicloRidotto)
		Me.Controls.Add(Me.txtNote)
		Me.Controls.Add(Me.lblNote)
		Me.Controls.Add(Me.groupValoriRichiesti)
		Me.Controls.Add(Me.lblTipoControllo)
		Me.Controls.Add(Me.cmbTipoControllo)
		Me.Controls.Add(Me.txtRevisione)
		Me.Controls.Add(Me.txtCodice)
		Me.Controls.Add(Me.lblDescrizione)
		Me.Controls.Add(Me.lblCodice)
		Me.Controls.Add(Me.lblRevisione)
		Me.Controls.Add(Me.lblTitle)
		Me.Controls.Add(Me.txtId_sys)
		Me.Controls.Add(Me.txtDescrizione)
		Me.Controls.Add(Me.barDockControlLeft)
		Me.Controls.Add(Me.barDockControlRight)
		Me.Controls.Add(Me.barDockControlBottom)
		Me.Controls.Add(Me.barDockControlTop)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmTabControlliNormative"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "Tabella Controllo Normative"
		CType(Me.bmToolbar, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtId_sys.Properties, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtCodice.Properties, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtRevisione.Properties, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.cmbTipoControllo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.cmbDefTipo4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.cmbDefTipo3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.cmbDefTipo2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtRangeA1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtRangeB1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtDefautlVal1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtDefautlVal2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtRangeB2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtRangeA2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtDefautlVal3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtRangeB3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtRangeA3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtDefautlVal4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtRangeB4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtRangeA4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.groupValoriRichiesti, System.ComponentModel.ISupportInitialize).EndInit()
		Me.groupValoriRichiesti.ResumeLayout(False)
		Me.groupValoriRichiesti.PerformLayout()
		CType(Me.txtDescrizioneVal4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtDescrizioneVal3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtDescrizioneVal2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtDescrizioneVal1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.cmbNumValRichiesti.Properties, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.cmbDefTipo1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtNote.Properties, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtDescrizione.Properties, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.cmbStampaCicloRidotto.Properties, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub

	Friend WithEvents barForm As DevExpress.XtraBars.Bar
	Friend WithEvents btnSalva As DevExpress.XtraBars.BarButtonItem
	Friend WithEvents btnElimina As DevExpress.XtraBars.BarButtonItem
	Friend WithEvents bmToolbar As DevExpress.XtraBars.BarManager
	Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
	Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
	Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
	Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
	Friend WithEvents lblTitle As DevExpress.XtraEditors.LabelControl
	Friend WithEvents lblDescrizione As DevExpress.XtraEditors.LabelControl
	Friend WithEvents lblCodice As DevExpress.XtraEditors.LabelControl
	Friend WithEvents lblRevisione As DevExpress.XtraEditors.LabelControl
	Friend WithEvents txtId_sys As DevExpress.XtraEditors.TextEdit
	Friend WithEvents txtCodice As DevExpress.XtraEditors.TextEdit
	Friend WithEvents txtRevisione As DevExpress.XtraEditors.TextEdit
	Friend WithEvents lblTipoControllo As DevExpress.XtraEditors.LabelControl
	Friend WithEvents cmbTipoControllo As DevExpress.XtraEditors.ComboBoxEdit
	Friend WithEvents txtDefautlVal4 As DevExpress.XtraEditors.TextEdit
	Friend WithEvents txtRangeB4 As DevExpress.XtraEditors.TextEdit
	Friend WithEvents txtRangeA4 As DevExpress.XtraEditors.TextEdit
	Friend WithEvents txtDefautlVal3 As DevExpress.XtraEditors.TextEdit
	Friend WithEvents txtRangeB3 As DevExpress.XtraEditors.TextEdit
	Friend WithEvents txtRangeA3 As DevExpress.XtraEditors.TextEdit
	Friend WithEvents txtDefautlVal2 As DevExpress.XtraEditors.TextEdit
	Friend WithEvents txtRangeB2 As DevExpress.XtraEditors.TextEdit
	Friend WithEvents txtRangeA2 As DevExpress.XtraEditors.TextEdit
	Friend WithEvents txtDefautlVal1 As DevExpress.XtraEditors.TextEdit
	Friend WithEvents txtRangeB1 As DevExpress.XtraEditors.TextEdit
	Friend WithEvents txtRangeA1 As DevExpress.XtraEditors.TextEdit
	Friend WithEvents cmbDefTipo2 As DevExpress.XtraEditors.ComboBoxEdit
	Friend WithEvents cmbDefTipo3 As DevExpress.XtraEditors.ComboBoxEdit
	Friend WithEvents cmbDefTipo4 As DevExpress.XtraEditors.ComboBoxEdit
	Friend WithEvents lblDefinizioneTipo As DevExpress.XtraEditors.LabelControl
	Friend WithEvents groupValoriRichiesti As DevExpress.XtraEditors.GroupControl
	Friend WithEvents lblNumValRichiesti As DevExpress.XtraEditors.LabelControl
	Friend WithEvents cmbNumValRichiesti As DevExpress.XtraEditors.ComboBoxEdit
	Friend WithEvents lblValoreDefault As DevExpress.XtraEditors.LabelControl
	Friend WithEvents lblRange2 As DevExpress.XtraEditors.LabelControl
	Friend WithEvents lblRange1 As DevExpress.XtraEditors.LabelControl
	Friend WithEvents txtDescrizioneVal4 As DevExpress.XtraEditors.TextEdit
	Friend WithEvents txtDescrizioneVal3 As DevExpress.XtraEditors.TextEdit
	Friend WithEvents txtDescrizioneVal2 As DevExpress.XtraEditors.TextEdit
	Friend WithEvents txtDescrizioneVal1 As DevExpress.XtraEditors.TextEdit
	Friend WithEvents txtNote As DevExpress.XtraEditors.TextEdit
	Friend WithEvents lblNote As DevExpress.XtraEditors.LabelControl
	Friend WithEvents txtDescrizione As DevExpress.XtraEditors.MemoEdit
	Friend WithEvents cmbDefTipo1 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbStampaCicloRidotto As DevExpress.XtraEditors.ComboBoxEdit
End Class
