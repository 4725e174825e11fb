<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTabMagazzinoProvenienza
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
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTabMagazzinoProvenienza))
        Me.lblCodice = New DevExpress.XtraEditors.LabelControl
        Me.txtCodice = New DevExpress.XtraEditors.TextEdit
        Me.txtBarcode = New DevExpress.XtraEditors.TextEdit
        Me.lblBarcode = New DevExpress.XtraEditors.LabelControl
        Me.barForm = New DevExpress.XtraBars.Bar
        Me.btnNuovo = New DevExpress.XtraBars.BarButtonItem
        Me.btnSalva = New DevExpress.XtraBars.BarButtonItem
        Me.btnElimina = New DevExpress.XtraBars.BarButtonItem
        Me.btnStampa = New DevExpress.XtraBars.BarButtonItem
        Me.bmToolbar = New DevExpress.XtraBars.BarManager(Me.components)
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl
        Me.lblTitle = New DevExpress.XtraEditors.LabelControl
        Me.txtLottoBase = New DevExpress.XtraEditors.TextEdit
        Me.lblLottoBase = New DevExpress.XtraEditors.LabelControl
        Me.txtLottoComp = New DevExpress.XtraEditors.TextEdit
        Me.lblLottoIIIComp = New DevExpress.XtraEditors.LabelControl
        Me.txtId_sys = New DevExpress.XtraEditors.TextEdit
        Me.txtProgramma = New DevExpress.XtraEditors.TextEdit
        Me.lblProgramma = New DevExpress.XtraEditors.LabelControl
        Me.lblGruppo = New DevExpress.XtraEditors.LabelControl
        Me.txtFornitoreDescrizione = New DevExpress.XtraEditors.TextEdit
        Me.txtFornitore = New DevExpress.XtraEditors.TextEdit
        Me.btnFornitoreRicerca = New DevExpress.XtraEditors.SimpleButton
        Me.cmbProdInCL = New DevExpress.XtraEditors.ComboBoxEdit
        Me.lblProdInCL = New DevExpress.XtraEditors.LabelControl
        Me.dtDataRicezione = New DevExpress.XtraEditors.DateEdit
        Me.lblDataRicezione = New DevExpress.XtraEditors.LabelControl
        Me.txtNrm = New DevExpress.XtraEditors.TextEdit
        Me.lblNrm = New DevExpress.XtraEditors.LabelControl
        Me.txtDDT = New DevExpress.XtraEditors.TextEdit
        Me.lblDDT = New DevExpress.XtraEditors.LabelControl
        Me.lblNKit = New DevExpress.XtraEditors.LabelControl
        Me.txtNKit = New DevExpress.XtraEditors.TextEdit
        Me.txtLottoCatalyst = New DevExpress.XtraEditors.TextEdit
        Me.lblLottoCatalyst = New DevExpress.XtraEditors.LabelControl
        Me.lblScadenzaBaseOLD = New DevExpress.XtraEditors.LabelControl
        Me.dtScadenzaBase = New DevExpress.XtraEditors.DateEdit
        Me.lblScadenzaCatalyst = New DevExpress.XtraEditors.LabelControl
        Me.dtScadenzaCatalyst = New DevExpress.XtraEditors.DateEdit
        Me.lblScadenzaIIIComp = New DevExpress.XtraEditors.LabelControl
        Me.dtScadenzaComp = New DevExpress.XtraEditors.DateEdit
        Me.spCOM = New System.IO.Ports.SerialPort(Me.components)
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.dtScadenzaBaseNew = New DevExpress.XtraEditors.DateEdit
        Me.dtScadenzaCatalystNew = New DevExpress.XtraEditors.DateEdit
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.dtScadenzaCompNew = New DevExpress.XtraEditors.DateEdit
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        CType(Me.txtCodice.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBarcode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bmToolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLottoBase.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLottoComp.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtId_sys.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtProgramma.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFornitoreDescrizione.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFornitore.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbProdInCL.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtDataRicezione.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtDataRicezione.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNrm.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDDT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNKit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLottoCatalyst.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtScadenzaBase.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtScadenzaBase.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtScadenzaCatalyst.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtScadenzaCatalyst.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtScadenzaComp.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtScadenzaComp.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtScadenzaBaseNew.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtScadenzaBaseNew.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtScadenzaCatalystNew.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtScadenzaCatalystNew.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtScadenzaCompNew.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtScadenzaCompNew.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblCodice
        '
        Me.lblCodice.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodice.Location = New System.Drawing.Point(73, 52)
        Me.lblCodice.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblCodice.Name = "lblCodice"
        Me.lblCodice.Size = New System.Drawing.Size(40, 14)
        Me.lblCodice.TabIndex = 1
        Me.lblCodice.Text = "Codice:"
        '
        'txtCodice
        '
        Me.txtCodice.Location = New System.Drawing.Point(119, 48)
        Me.txtCodice.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtCodice.Name = "txtCodice"
        Me.txtCodice.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.txtCodice.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodice.Properties.Appearance.Options.UseBackColor = True
        Me.txtCodice.Properties.Appearance.Options.UseFont = True
        Me.txtCodice.Properties.ReadOnly = True
        Me.txtCodice.Size = New System.Drawing.Size(109, 22)
        Me.txtCodice.TabIndex = 2
        '
        'txtBarcode
        '
        Me.txtBarcode.Location = New System.Drawing.Point(298, 48)
        Me.txtBarcode.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtBarcode.Name = "txtBarcode"
        Me.txtBarcode.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBarcode.Properties.Appearance.Options.UseFont = True
        Me.txtBarcode.Size = New System.Drawing.Size(160, 22)
        Me.txtBarcode.TabIndex = 4
        '
        'lblBarcode
        '
        Me.lblBarcode.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBarcode.Location = New System.Drawing.Point(244, 51)
        Me.lblBarcode.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblBarcode.Name = "lblBarcode"
        Me.lblBarcode.Size = New System.Drawing.Size(48, 14)
        Me.lblBarcode.TabIndex = 3
        Me.lblBarcode.Text = "Barcode:"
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
        Me.barDockControlTop.Size = New System.Drawing.Size(890, 31)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 297)
        Me.barDockControlBottom.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.barDockControlBottom.Size = New System.Drawing.Size(890, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 31)
        Me.barDockControlLeft.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 266)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(890, 31)
        Me.barDockControlRight.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 266)
        '
        'lblTitle
        '
        Me.lblTitle.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTitle.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.lblTitle.Appearance.Font = New System.Drawing.Font("Tahoma", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblTitle.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblTitle.Location = New System.Drawing.Point(580, 3)
        Me.lblTitle.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(306, 23)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = "Magazzino Provenienza/Scadenza"
        '
        'txtLottoBase
        '
        Me.txtLottoBase.Location = New System.Drawing.Point(119, 198)
        Me.txtLottoBase.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtLottoBase.Name = "txtLottoBase"
        Me.txtLottoBase.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLottoBase.Properties.Appearance.Options.UseFont = True
        Me.txtLottoBase.Size = New System.Drawing.Size(339, 22)
        Me.txtLottoBase.TabIndex = 23
        '
        'lblLottoBase
        '
        Me.lblLottoBase.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLottoBase.Location = New System.Drawing.Point(50, 202)
        Me.lblLottoBase.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblLottoBase.Name = "lblLottoBase"
        Me.lblLottoBase.Size = New System.Drawing.Size(63, 14)
        Me.lblLottoBase.TabIndex = 22
        Me.lblLottoBase.Text = "Lotto Base:"
        '
        'txtLottoComp
        '
        Me.txtLottoComp.Location = New System.Drawing.Point(119, 258)
        Me.txtLottoComp.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtLottoComp.Name = "txtLottoComp"
        Me.txtLottoComp.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLottoComp.Properties.Appearance.Options.UseFont = True
        Me.txtLottoComp.Size = New System.Drawing.Size(339, 22)
        Me.txtLottoComp.TabIndex = 31
        '
        'lblLottoIIIComp
        '
        Me.lblLottoIIIComp.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLottoIIIComp.Location = New System.Drawing.Point(28, 262)
        Me.lblLottoIIIComp.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblLottoIIIComp.Name = "lblLottoIIIComp"
        Me.lblLottoIIIComp.Size = New System.Drawing.Size(85, 14)
        Me.lblLottoIIIComp.TabIndex = 30
        Me.lblLottoIIIComp.Text = "Lotto III Comp:"
        '
        'txtId_sys
        '
        Me.txtId_sys.Location = New System.Drawing.Point(555, 47)
        Me.txtId_sys.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtId_sys.Name = "txtId_sys"
        Me.txtId_sys.Properties.Appearance.BackColor = System.Drawing.Color.Silver
        Me.txtId_sys.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtId_sys.Properties.Appearance.Options.UseBackColor = True
        Me.txtId_sys.Properties.Appearance.Options.UseFont = True
        Me.txtId_sys.Properties.ReadOnly = True
        Me.txtId_sys.Size = New System.Drawing.Size(117, 22)
        Me.txtId_sys.TabIndex = 5
        Me.txtId_sys.Visible = False
        '
        'txtProgramma
        '
        Me.txtProgramma.Location = New System.Drawing.Point(119, 168)
        Me.txtProgramma.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtProgramma.Name = "txtProgramma"
        Me.txtProgramma.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProgramma.Properties.Appearance.Options.UseFont = True
        Me.txtProgramma.Size = New System.Drawing.Size(339, 22)
        Me.txtProgramma.TabIndex = 21
        '
        'lblProgramma
        '
        Me.lblProgramma.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProgramma.Location = New System.Drawing.Point(47, 172)
        Me.lblProgramma.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblProgramma.Name = "lblProgramma"
        Me.lblProgramma.Size = New System.Drawing.Size(65, 14)
        Me.lblProgramma.TabIndex = 20
        Me.lblProgramma.Text = "Programma:"
        '
        'lblGruppo
        '
        Me.lblGruppo.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGruppo.Location = New System.Drawing.Point(60, 82)
        Me.lblGruppo.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblGruppo.Name = "lblGruppo"
        Me.lblGruppo.Size = New System.Drawing.Size(53, 14)
        Me.lblGruppo.TabIndex = 6
        Me.lblGruppo.Text = "Fornitore:"
        '
        'txtFornitoreDescrizione
        '
        Me.txtFornitoreDescrizione.Location = New System.Drawing.Point(263, 78)
        Me.txtFornitoreDescrizione.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtFornitoreDescrizione.Name = "txtFornitoreDescrizione"
        Me.txtFornitoreDescrizione.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.txtFornitoreDescrizione.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFornitoreDescrizione.Properties.Appearance.Options.UseBackColor = True
        Me.txtFornitoreDescrizione.Properties.Appearance.Options.UseFont = True
        Me.txtFornitoreDescrizione.Properties.ReadOnly = True
        Me.txtFornitoreDescrizione.Size = New System.Drawing.Size(408, 22)
        Me.txtFornitoreDescrizione.TabIndex = 9
        Me.txtFornitoreDescrizione.TabStop = False
        '
        'txtFornitore
        '
        Me.txtFornitore.Location = New System.Drawing.Point(119, 78)
        Me.txtFornitore.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtFornitore.Name = "txtFornitore"
        Me.txtFornitore.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtFornitore.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFornitore.Properties.Appearance.Options.UseBackColor = True
        Me.txtFornitore.Properties.Appearance.Options.UseFont = True
        Me.txtFornitore.Properties.MaxLength = 12
        Me.txtFornitore.Size = New System.Drawing.Size(109, 22)
        Me.txtFornitore.TabIndex = 7
        '
        'btnFornitoreRicerca
        '
        Me.btnFornitoreRicerca.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnFornitoreRicerca.Image = CType(resources.GetObject("btnFornitoreRicerca.Image"), System.Drawing.Image)
        Me.btnFornitoreRicerca.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnFornitoreRicerca.Location = New System.Drawing.Point(234, 78)
        Me.btnFornitoreRicerca.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnFornitoreRicerca.Name = "btnFornitoreRicerca"
        Me.btnFornitoreRicerca.Size = New System.Drawing.Size(23, 22)
        Me.btnFornitoreRicerca.TabIndex = 8
        Me.btnFornitoreRicerca.TabStop = False
        '
        'cmbProdInCL
        '
        Me.cmbProdInCL.Location = New System.Drawing.Point(119, 108)
        Me.cmbProdInCL.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cmbProdInCL.Name = "cmbProdInCL"
        Me.cmbProdInCL.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbProdInCL.Properties.Appearance.Options.UseFont = True
        Me.cmbProdInCL.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbProdInCL.Properties.Items.AddRange(New Object() {"NO", "SI"})
        Me.cmbProdInCL.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbProdInCL.Size = New System.Drawing.Size(109, 22)
        Me.cmbProdInCL.TabIndex = 11
        '
        'lblProdInCL
        '
        Me.lblProdInCL.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProdInCL.Location = New System.Drawing.Point(26, 112)
        Me.lblProdInCL.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblProdInCL.Name = "lblProdInCL"
        Me.lblProdInCL.Size = New System.Drawing.Size(88, 14)
        Me.lblProdInCL.TabIndex = 10
        Me.lblProdInCL.Text = "Prodotto in C/L:"
        '
        'dtDataRicezione
        '
        Me.dtDataRicezione.EditValue = Nothing
        Me.dtDataRicezione.Location = New System.Drawing.Point(119, 138)
        Me.dtDataRicezione.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.dtDataRicezione.Name = "dtDataRicezione"
        Me.dtDataRicezione.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtDataRicezione.Properties.Appearance.Options.UseFont = True
        Me.dtDataRicezione.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtDataRicezione.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtDataRicezione.Properties.Mask.EditMask = ""
        Me.dtDataRicezione.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.None
        Me.dtDataRicezione.Properties.MaxLength = 10
        Me.dtDataRicezione.Size = New System.Drawing.Size(109, 22)
        Me.dtDataRicezione.TabIndex = 13
        '
        'lblDataRicezione
        '
        Me.lblDataRicezione.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDataRicezione.Location = New System.Drawing.Point(33, 142)
        Me.lblDataRicezione.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblDataRicezione.Name = "lblDataRicezione"
        Me.lblDataRicezione.Size = New System.Drawing.Size(80, 14)
        Me.lblDataRicezione.TabIndex = 12
        Me.lblDataRicezione.Text = "Data ricezione:"
        '
        'txtNrm
        '
        Me.txtNrm.Location = New System.Drawing.Point(270, 138)
        Me.txtNrm.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtNrm.Name = "txtNrm"
        Me.txtNrm.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNrm.Properties.Appearance.Options.UseFont = True
        Me.txtNrm.Size = New System.Drawing.Size(108, 22)
        Me.txtNrm.TabIndex = 15
        '
        'lblNrm
        '
        Me.lblNrm.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNrm.Location = New System.Drawing.Point(238, 142)
        Me.lblNrm.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblNrm.Name = "lblNrm"
        Me.lblNrm.Size = New System.Drawing.Size(26, 14)
        Me.lblNrm.TabIndex = 14
        Me.lblNrm.Text = "Nrm:"
        '
        'txtDDT
        '
        Me.txtDDT.Location = New System.Drawing.Point(421, 138)
        Me.txtDDT.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtDDT.Name = "txtDDT"
        Me.txtDDT.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDDT.Properties.Appearance.Options.UseFont = True
        Me.txtDDT.Size = New System.Drawing.Size(108, 22)
        Me.txtDDT.TabIndex = 17
        '
        'lblDDT
        '
        Me.lblDDT.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDDT.Location = New System.Drawing.Point(387, 142)
        Me.lblDDT.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblDDT.Name = "lblDDT"
        Me.lblDDT.Size = New System.Drawing.Size(28, 14)
        Me.lblDDT.TabIndex = 16
        Me.lblDDT.Text = "DDT:"
        '
        'lblNKit
        '
        Me.lblNKit.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNKit.Location = New System.Drawing.Point(534, 142)
        Me.lblNKit.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblNKit.Name = "lblNKit"
        Me.lblNKit.Size = New System.Drawing.Size(36, 14)
        Me.lblNKit.TabIndex = 18
        Me.lblNKit.Text = "N° Kit:"
        '
        'txtNKit
        '
        Me.txtNKit.Location = New System.Drawing.Point(576, 138)
        Me.txtNKit.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtNKit.Name = "txtNKit"
        Me.txtNKit.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNKit.Properties.Appearance.Options.UseFont = True
        Me.txtNKit.Size = New System.Drawing.Size(95, 22)
        Me.txtNKit.TabIndex = 19
        '
        'txtLottoCatalyst
        '
        Me.txtLottoCatalyst.Location = New System.Drawing.Point(119, 228)
        Me.txtLottoCatalyst.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtLottoCatalyst.Name = "txtLottoCatalyst"
        Me.txtLottoCatalyst.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLottoCatalyst.Properties.Appearance.Options.UseFont = True
        Me.txtLottoCatalyst.Size = New System.Drawing.Size(340, 22)
        Me.txtLottoCatalyst.TabIndex = 27
        '
        'lblLottoCatalyst
        '
        Me.lblLottoCatalyst.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLottoCatalyst.Location = New System.Drawing.Point(34, 232)
        Me.lblLottoCatalyst.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblLottoCatalyst.Name = "lblLottoCatalyst"
        Me.lblLottoCatalyst.Size = New System.Drawing.Size(80, 14)
        Me.lblLottoCatalyst.TabIndex = 26
        Me.lblLottoCatalyst.Text = "Lotto Catalyst:"
        '
        'lblScadenzaBaseOLD
        '
        Me.lblScadenzaBaseOLD.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblScadenzaBaseOLD.Location = New System.Drawing.Point(486, 201)
        Me.lblScadenzaBaseOLD.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblScadenzaBaseOLD.Name = "lblScadenzaBaseOLD"
        Me.lblScadenzaBaseOLD.Size = New System.Drawing.Size(83, 14)
        Me.lblScadenzaBaseOLD.TabIndex = 24
        Me.lblScadenzaBaseOLD.Text = "Scad. base old:"
        '
        'dtScadenzaBase
        '
        Me.dtScadenzaBase.EditValue = Nothing
        Me.dtScadenzaBase.Enabled = False
        Me.dtScadenzaBase.Location = New System.Drawing.Point(575, 197)
        Me.dtScadenzaBase.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.dtScadenzaBase.Name = "dtScadenzaBase"
        Me.dtScadenzaBase.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtScadenzaBase.Properties.Appearance.Options.UseFont = True
        Me.dtScadenzaBase.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtScadenzaBase.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtScadenzaBase.Properties.Mask.EditMask = ""
        Me.dtScadenzaBase.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.None
        Me.dtScadenzaBase.Properties.MaxLength = 10
        Me.dtScadenzaBase.Size = New System.Drawing.Size(96, 22)
        Me.dtScadenzaBase.TabIndex = 25
        '
        'lblScadenzaCatalyst
        '
        Me.lblScadenzaCatalyst.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblScadenzaCatalyst.Location = New System.Drawing.Point(471, 231)
        Me.lblScadenzaCatalyst.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblScadenzaCatalyst.Name = "lblScadenzaCatalyst"
        Me.lblScadenzaCatalyst.Size = New System.Drawing.Size(100, 14)
        Me.lblScadenzaCatalyst.TabIndex = 28
        Me.lblScadenzaCatalyst.Text = "Scad. Catalyst old:"
        '
        'dtScadenzaCatalyst
        '
        Me.dtScadenzaCatalyst.EditValue = Nothing
        Me.dtScadenzaCatalyst.Enabled = False
        Me.dtScadenzaCatalyst.Location = New System.Drawing.Point(576, 227)
        Me.dtScadenzaCatalyst.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.dtScadenzaCatalyst.Name = "dtScadenzaCatalyst"
        Me.dtScadenzaCatalyst.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtScadenzaCatalyst.Properties.Appearance.Options.UseFont = True
        Me.dtScadenzaCatalyst.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtScadenzaCatalyst.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtScadenzaCatalyst.Properties.Mask.EditMask = ""
        Me.dtScadenzaCatalyst.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.None
        Me.dtScadenzaCatalyst.Properties.MaxLength = 10
        Me.dtScadenzaCatalyst.Size = New System.Drawing.Size(95, 22)
        Me.dtScadenzaCatalyst.TabIndex = 29
        '
        'lblScadenzaIIIComp
        '
        Me.lblScadenzaIIIComp.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblScadenzaIIIComp.Location = New System.Drawing.Point(464, 261)
        Me.lblScadenzaIIIComp.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblScadenzaIIIComp.Name = "lblScadenzaIIIComp"
        Me.lblScadenzaIIIComp.Size = New System.Drawing.Size(105, 14)
        Me.lblScadenzaIIIComp.TabIndex = 32
        Me.lblScadenzaIIIComp.Text = "Scad. III Comp old:"
        '
        'dtScadenzaComp
        '
        Me.dtScadenzaComp.EditValue = Nothing
        Me.dtScadenzaComp.Enabled = False
        Me.dtScadenzaComp.Location = New System.Drawing.Point(576, 257)
        Me.dtScadenzaComp.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.dtScadenzaComp.Name = "dtScadenzaComp"
        Me.dtScadenzaComp.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtScadenzaComp.Properties.Appearance.Options.UseFont = True
        Me.dtScadenzaComp.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtScadenzaComp.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtScadenzaComp.Properties.Mask.EditMask = ""
        Me.dtScadenzaComp.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.None
        Me.dtScadenzaComp.Properties.MaxLength = 10
        Me.dtScadenzaComp.Size = New System.Drawing.Size(96, 22)
        Me.dtScadenzaComp.TabIndex = 33
        '
        'spCOM
        '
        Me.spCOM.PortName = "COM5"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.Location = New System.Drawing.Point(696, 201)
        Me.LabelControl1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(84, 14)
        Me.LabelControl1.TabIndex = 38
        Me.LabelControl1.Text = "Scadenza base:"
        '
        'dtScadenzaBaseNew
        '
        Me.dtScadenzaBaseNew.EditValue = Nothing
        Me.dtScadenzaBaseNew.Location = New System.Drawing.Point(786, 196)
        Me.dtScadenzaBaseNew.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.dtScadenzaBaseNew.Name = "dtScadenzaBaseNew"
        Me.dtScadenzaBaseNew.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtScadenzaBaseNew.Properties.Appearance.Options.UseFont = True
        Me.dtScadenzaBaseNew.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtScadenzaBaseNew.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtScadenzaBaseNew.Properties.Mask.EditMask = ""
        Me.dtScadenzaBaseNew.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.None
        Me.dtScadenzaBaseNew.Properties.MaxLength = 10
        Me.dtScadenzaBaseNew.Size = New System.Drawing.Size(96, 22)
        Me.dtScadenzaBaseNew.TabIndex = 39
        '
        'dtScadenzaCatalystNew
        '
        Me.dtScadenzaCatalystNew.EditValue = Nothing
        Me.dtScadenzaCatalystNew.Location = New System.Drawing.Point(786, 228)
        Me.dtScadenzaCatalystNew.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.dtScadenzaCatalystNew.Name = "dtScadenzaCatalystNew"
        Me.dtScadenzaCatalystNew.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtScadenzaCatalystNew.Properties.Appearance.Options.UseFont = True
        Me.dtScadenzaCatalystNew.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtScadenzaCatalystNew.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtScadenzaCatalystNew.Properties.Mask.EditMask = ""
        Me.dtScadenzaCatalystNew.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.None
        Me.dtScadenzaCatalystNew.Properties.MaxLength = 10
        Me.dtScadenzaCatalystNew.Size = New System.Drawing.Size(95, 22)
        Me.dtScadenzaCatalystNew.TabIndex = 29
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl2.Location = New System.Drawing.Point(679, 230)
        Me.LabelControl2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(101, 14)
        Me.LabelControl2.TabIndex = 28
        Me.LabelControl2.Text = "Scadenza Catalyst:"
        '
        'dtScadenzaCompNew
        '
        Me.dtScadenzaCompNew.EditValue = Nothing
        Me.dtScadenzaCompNew.Location = New System.Drawing.Point(785, 257)
        Me.dtScadenzaCompNew.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.dtScadenzaCompNew.Name = "dtScadenzaCompNew"
        Me.dtScadenzaCompNew.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtScadenzaCompNew.Properties.Appearance.Options.UseFont = True
        Me.dtScadenzaCompNew.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtScadenzaCompNew.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtScadenzaCompNew.Properties.Mask.EditMask = ""
        Me.dtScadenzaCompNew.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.None
        Me.dtScadenzaCompNew.Properties.MaxLength = 10
        Me.dtScadenzaCompNew.Size = New System.Drawing.Size(96, 22)
        Me.dtScadenzaCompNew.TabIndex = 33
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl3.Location = New System.Drawing.Point(674, 261)
        Me.LabelControl3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(106, 14)
        Me.LabelControl3.TabIndex = 32
        Me.LabelControl3.Text = "Scadenza III Comp:"
        '
        'frmTabMagazzinoProvenienza
        '
        Me.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Appearance.Options.UseBackColor = True
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(890, 297)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.dtScadenzaBaseNew)
        Me.Controls.Add(Me.LabelControl3)
        Me.Controls.Add(Me.lblScadenzaIIIComp)
        Me.Controls.Add(Me.dtScadenzaCompNew)
        Me.Controls.Add(Me.dtScadenzaComp)
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.lblScadenzaCatalyst)
        Me.Controls.Add(Me.dtScadenzaCatalystNew)
        Me.Controls.Add(Me.dtScadenzaCatalyst)
        Me.Controls.Add(Me.lblScadenzaBaseOLD)
        Me.Controls.Add(Me.dtScadenzaBase)
        Me.Controls.Add(Me.txtLottoCatalyst)
        Me.Controls.Add(Me.lblLottoCatalyst)
        Me.Controls.Add(Me.txtNKit)
        Me.Controls.Add(Me.lblNKit)
        Me.Controls.Add(Me.txtDDT)
        Me.Controls.Add(Me.lblDDT)
        Me.Controls.Add(Me.txtNrm)
        Me.Controls.Add(Me.lblNrm)
        Me.Controls.Add(Me.lblDataRicezione)
        Me.Controls.Add(Me.dtDataRicezione)
        Me.Controls.Add(Me.cmbProdInCL)
        Me.Controls.Add(Me.lblProdInCL)
        Me.Controls.Add(Me.lblGruppo)
        Me.Controls.Add(Me.txtFornitoreDescrizione)
        Me.Controls.Add(Me.txtFornitore)
        Me.Controls.Add(Me.btnFornitoreRicerca)
        Me.Controls.Add(Me.txtProgramma)
        Me.Controls.Add(Me.lblProgramma)
        Me.Controls.Add(Me.txtLottoComp)
        Me.Controls.Add(Me.lblLottoIIIComp)
        Me.Controls.Add(Me.txtLottoBase)
        Me.Controls.Add(Me.lblLottoBase)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.txtBarcode)
        Me.Controls.Add(Me.lblBarcode)
        Me.Controls.Add(Me.txtId_sys)
        Me.Controls.Add(Me.txtCodice)
        Me.Controls.Add(Me.lblCodice)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTabMagazzinoProvenienza"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Magazzino Provenienza/Scadenza"
        CType(Me.txtCodice.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBarcode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bmToolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLottoBase.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLottoComp.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtId_sys.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtProgramma.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFornitoreDescrizione.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFornitore.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbProdInCL.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtDataRicezione.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtDataRicezione.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNrm.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDDT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNKit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLottoCatalyst.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtScadenzaBase.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtScadenzaBase.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtScadenzaCatalyst.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtScadenzaCatalyst.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtScadenzaComp.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtScadenzaComp.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtScadenzaBaseNew.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtScadenzaBaseNew.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtScadenzaCatalystNew.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtScadenzaCatalystNew.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtScadenzaCompNew.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtScadenzaCompNew.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblCodice As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtCodice As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtBarcode As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblBarcode As DevExpress.XtraEditors.LabelControl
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
    Friend WithEvents txtLottoComp As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblLottoIIIComp As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtLottoBase As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblLottoBase As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtId_sys As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtProgramma As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblProgramma As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblGruppo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtFornitoreDescrizione As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtFornitore As DevExpress.XtraEditors.TextEdit
    Friend WithEvents btnFornitoreRicerca As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmbProdInCL As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents lblProdInCL As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtNKit As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblNKit As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtDDT As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblDDT As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtNrm As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblNrm As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblDataRicezione As DevExpress.XtraEditors.LabelControl
    Friend WithEvents dtDataRicezione As DevExpress.XtraEditors.DateEdit
    Friend WithEvents txtLottoCatalyst As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblLottoCatalyst As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblScadenzaIIIComp As DevExpress.XtraEditors.LabelControl
    Friend WithEvents dtScadenzaComp As DevExpress.XtraEditors.DateEdit
    Friend WithEvents lblScadenzaCatalyst As DevExpress.XtraEditors.LabelControl
    Friend WithEvents dtScadenzaCatalyst As DevExpress.XtraEditors.DateEdit
    Friend WithEvents lblScadenzaBaseOLD As DevExpress.XtraEditors.LabelControl
    Friend WithEvents dtScadenzaBase As DevExpress.XtraEditors.DateEdit
    Friend WithEvents spCOM As System.IO.Ports.SerialPort
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents dtScadenzaBaseNew As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents dtScadenzaCompNew As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents dtScadenzaCatalystNew As DevExpress.XtraEditors.DateEdit
End Class
