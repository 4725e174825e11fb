<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFornitoriOrdini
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFornitoriOrdini))
        Me.lblCodice = New DevExpress.XtraEditors.LabelControl()
        Me.txtCodice = New DevExpress.XtraEditors.TextEdit()
        Me.barForm = New DevExpress.XtraBars.Bar()
        Me.btnNuovo = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSalva = New DevExpress.XtraBars.BarButtonItem()
        Me.btnDuplica = New DevExpress.XtraBars.BarButtonItem()
        Me.btnElimina = New DevExpress.XtraBars.BarButtonItem()
        Me.btnStampa = New DevExpress.XtraBars.BarButtonItem()
        Me.btnCreaCaricoMagazzino = New DevExpress.XtraBars.BarButtonItem()
        Me.bmToolbar = New DevExpress.XtraBars.BarManager(Me.components)
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.barMaterialiElenco = New DevExpress.XtraBars.BarButtonItem()
        Me.barPartnumberAssocia = New DevExpress.XtraBars.BarButtonItem()
        Me.barMaterialeElimina = New DevExpress.XtraBars.BarButtonItem()
        Me.barListinoPrezziPN = New DevExpress.XtraBars.BarButtonItem()
        Me.barAddRigaDescrittiva = New DevExpress.XtraBars.BarButtonItem()
        Me.lblTitle = New DevExpress.XtraEditors.LabelControl()
        Me.txtNumero = New DevExpress.XtraEditors.TextEdit()
        Me.lblNumero = New DevExpress.XtraEditors.LabelControl()
        Me.lblAnno = New DevExpress.XtraEditors.LabelControl()
        Me.txtAnno = New DevExpress.XtraEditors.TextEdit()
        Me.lblData = New DevExpress.XtraEditors.LabelControl()
        Me.txtFornitore = New DevExpress.XtraEditors.TextEdit()
        Me.lblFornitore = New DevExpress.XtraEditors.LabelControl()
        Me.btnFornitoreRicerca = New DevExpress.XtraEditors.SimpleButton()
        Me.txtFornitoreDescrizione = New DevExpress.XtraEditors.TextEdit()
        Me.btnPagamentoRicerca = New DevExpress.XtraEditors.SimpleButton()
        Me.lblPagamentoTipo = New DevExpress.XtraEditors.LabelControl()
        Me.txtPagamento = New DevExpress.XtraEditors.TextEdit()
        Me.txtPagamentoDescrizione = New DevExpress.XtraEditors.TextEdit()
        Me.lblMaterialiElenco = New DevExpress.XtraEditors.LabelControl()
        Me.lblNote = New DevExpress.XtraEditors.LabelControl()
        Me.txtId_sys = New DevExpress.XtraEditors.TextEdit()
        Me.devGridMateriali = New DevExpress.XtraGrid.GridControl()
        Me.devGridMaterialiView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.lblTotale = New DevExpress.XtraEditors.LabelControl()
        Me.txtTotale = New DevExpress.XtraEditors.TextEdit()
        Me.txtQuantitaTotale = New DevExpress.XtraEditors.TextEdit()
        Me.lblQuantitaTotale = New DevExpress.XtraEditors.LabelControl()
        Me.popUpMenuPartnumber = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.txtData = New DevExpress.XtraEditors.DateEdit()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.txtDataConsegna = New DevExpress.XtraEditors.DateEdit()
        Me.txtNote = New DevExpress.XtraEditors.TextEdit()
        CType(Me.txtCodice.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bmToolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNumero.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAnno.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFornitore.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFornitoreDescrizione.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPagamento.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPagamentoDescrizione.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtId_sys.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.devGridMateriali, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.devGridMaterialiView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotale.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtQuantitaTotale.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.popUpMenuPartnumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtData.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtData.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDataConsegna.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDataConsegna.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNote.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblCodice
        '
        Me.lblCodice.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodice.Location = New System.Drawing.Point(11, 45)
        Me.lblCodice.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblCodice.Name = "lblCodice"
        Me.lblCodice.Size = New System.Drawing.Size(40, 14)
        Me.lblCodice.TabIndex = 0
        Me.lblCodice.Text = "Codice:"
        '
        'txtCodice
        '
        Me.txtCodice.Location = New System.Drawing.Point(11, 62)
        Me.txtCodice.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtCodice.Name = "txtCodice"
        Me.txtCodice.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.txtCodice.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodice.Properties.Appearance.Options.UseBackColor = True
        Me.txtCodice.Properties.Appearance.Options.UseFont = True
        Me.txtCodice.Properties.ReadOnly = True
        Me.txtCodice.Size = New System.Drawing.Size(90, 22)
        Me.txtCodice.TabIndex = 1
        Me.txtCodice.TabStop = False
        '
        'barForm
        '
        Me.barForm.BarName = "Tools"
        Me.barForm.DockCol = 0
        Me.barForm.DockRow = 0
        Me.barForm.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.barForm.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnNuovo), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSalva), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnDuplica, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(Me.btnElimina), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnStampa, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnCreaCaricoMagazzino, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Me.barForm.Text = "Tools"
        '
        'btnNuovo
        '
        Me.btnNuovo.Caption = "&Pulisci"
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
        'btnDuplica
        '
        Me.btnDuplica.Caption = "&Duplica"
        Me.btnDuplica.Glyph = CType(resources.GetObject("btnDuplica.Glyph"), System.Drawing.Image)
        Me.btnDuplica.Id = 12
        Me.btnDuplica.LargeGlyph = CType(resources.GetObject("btnDuplica.LargeGlyph"), System.Drawing.Image)
        Me.btnDuplica.Name = "btnDuplica"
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
        'btnCreaCaricoMagazzino
        '
        Me.btnCreaCaricoMagazzino.Caption = "Crea Carico Magazzino"
        Me.btnCreaCaricoMagazzino.Glyph = CType(resources.GetObject("btnCreaCaricoMagazzino.Glyph"), System.Drawing.Image)
        Me.btnCreaCaricoMagazzino.Id = 11
        Me.btnCreaCaricoMagazzino.LargeGlyph = CType(resources.GetObject("btnCreaCaricoMagazzino.LargeGlyph"), System.Drawing.Image)
        Me.btnCreaCaricoMagazzino.Name = "btnCreaCaricoMagazzino"
        '
        'bmToolbar
        '
        Me.bmToolbar.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.barForm})
        Me.bmToolbar.DockControls.Add(Me.barDockControlTop)
        Me.bmToolbar.DockControls.Add(Me.barDockControlBottom)
        Me.bmToolbar.DockControls.Add(Me.barDockControlLeft)
        Me.bmToolbar.DockControls.Add(Me.barDockControlRight)
        Me.bmToolbar.Form = Me
        Me.bmToolbar.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.btnNuovo, Me.btnSalva, Me.btnElimina, Me.btnStampa, Me.barMaterialiElenco, Me.barPartnumberAssocia, Me.barMaterialeElimina, Me.barListinoPrezziPN, Me.btnCreaCaricoMagazzino, Me.btnDuplica, Me.barAddRigaDescrittiva})
        Me.bmToolbar.MaxItemId = 14
        '
        'barDockControlTop
        '
        Me.barDockControlTop.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.barDockControlTop.Appearance.Options.UseBackColor = True
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.barDockControlTop.Size = New System.Drawing.Size(1008, 31)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 567)
        Me.barDockControlBottom.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.barDockControlBottom.Size = New System.Drawing.Size(1008, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 31)
        Me.barDockControlLeft.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 536)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(1008, 31)
        Me.barDockControlRight.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 536)
        '
        'barMaterialiElenco
        '
        Me.barMaterialiElenco.Caption = "Elenco Materiali"
        Me.barMaterialiElenco.Glyph = CType(resources.GetObject("barMaterialiElenco.Glyph"), System.Drawing.Image)
        Me.barMaterialiElenco.Id = 5
        Me.barMaterialiElenco.LargeGlyph = CType(resources.GetObject("barMaterialiElenco.LargeGlyph"), System.Drawing.Image)
        Me.barMaterialiElenco.Name = "barMaterialiElenco"
        '
        'barPartnumberAssocia
        '
        Me.barPartnumberAssocia.Caption = "Associa Partnumber dall'accettazione"
        Me.barPartnumberAssocia.Glyph = CType(resources.GetObject("barPartnumberAssocia.Glyph"), System.Drawing.Image)
        Me.barPartnumberAssocia.Id = 6
        Me.barPartnumberAssocia.LargeGlyph = CType(resources.GetObject("barPartnumberAssocia.LargeGlyph"), System.Drawing.Image)
        Me.barPartnumberAssocia.Name = "barPartnumberAssocia"
        '
        'barMaterialeElimina
        '
        Me.barMaterialeElimina.Caption = "Elimina Materiale selezionato"
        Me.barMaterialeElimina.Glyph = CType(resources.GetObject("barMaterialeElimina.Glyph"), System.Drawing.Image)
        Me.barMaterialeElimina.Id = 7
        Me.barMaterialeElimina.LargeGlyph = CType(resources.GetObject("barMaterialeElimina.LargeGlyph"), System.Drawing.Image)
        Me.barMaterialeElimina.Name = "barMaterialeElimina"
        '
        'barListinoPrezziPN
        '
        Me.barListinoPrezziPN.Caption = "Listino Prezzi Partnumber"
        Me.barListinoPrezziPN.Glyph = CType(resources.GetObject("barListinoPrezziPN.Glyph"), System.Drawing.Image)
        Me.barListinoPrezziPN.Id = 8
        Me.barListinoPrezziPN.LargeGlyph = CType(resources.GetObject("barListinoPrezziPN.LargeGlyph"), System.Drawing.Image)
        Me.barListinoPrezziPN.Name = "barListinoPrezziPN"
        '
        'barAddRigaDescrittiva
        '
        Me.barAddRigaDescrittiva.Caption = "Aggiungi Riga Descrittiva"
        Me.barAddRigaDescrittiva.Glyph = CType(resources.GetObject("barAddRigaDescrittiva.Glyph"), System.Drawing.Image)
        Me.barAddRigaDescrittiva.Id = 13
        Me.barAddRigaDescrittiva.LargeGlyph = CType(resources.GetObject("barAddRigaDescrittiva.LargeGlyph"), System.Drawing.Image)
        Me.barAddRigaDescrittiva.Name = "barAddRigaDescrittiva"
        '
        'lblTitle
        '
        Me.lblTitle.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTitle.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.lblTitle.Appearance.Font = New System.Drawing.Font("Tahoma", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblTitle.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblTitle.Location = New System.Drawing.Point(785, 4)
        Me.lblTitle.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(211, 23)
        Me.lblTitle.TabIndex = 31
        Me.lblTitle.Text = "Gestione Ordini Fornitori"
        '
        'txtNumero
        '
        Me.txtNumero.Location = New System.Drawing.Point(203, 62)
        Me.txtNumero.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtNumero.Name = "txtNumero"
        Me.txtNumero.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.txtNumero.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumero.Properties.Appearance.Options.UseBackColor = True
        Me.txtNumero.Properties.Appearance.Options.UseFont = True
        Me.txtNumero.Properties.ReadOnly = True
        Me.txtNumero.Size = New System.Drawing.Size(90, 22)
        Me.txtNumero.TabIndex = 5
        Me.txtNumero.TabStop = False
        '
        'lblNumero
        '
        Me.lblNumero.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNumero.Location = New System.Drawing.Point(203, 45)
        Me.lblNumero.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblNumero.Name = "lblNumero"
        Me.lblNumero.Size = New System.Drawing.Size(47, 14)
        Me.lblNumero.TabIndex = 4
        Me.lblNumero.Text = "Numero:"
        '
        'lblAnno
        '
        Me.lblAnno.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAnno.Location = New System.Drawing.Point(107, 45)
        Me.lblAnno.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblAnno.Name = "lblAnno"
        Me.lblAnno.Size = New System.Drawing.Size(33, 14)
        Me.lblAnno.TabIndex = 2
        Me.lblAnno.Text = "Anno:"
        '
        'txtAnno
        '
        Me.txtAnno.Location = New System.Drawing.Point(107, 62)
        Me.txtAnno.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtAnno.Name = "txtAnno"
        Me.txtAnno.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.txtAnno.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAnno.Properties.Appearance.Options.UseBackColor = True
        Me.txtAnno.Properties.Appearance.Options.UseFont = True
        Me.txtAnno.Properties.Mask.EditMask = "d"
        Me.txtAnno.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtAnno.Properties.MaxLength = 4
        Me.txtAnno.Properties.ReadOnly = True
        Me.txtAnno.Size = New System.Drawing.Size(90, 22)
        Me.txtAnno.TabIndex = 3
        Me.txtAnno.TabStop = False
        '
        'lblData
        '
        Me.lblData.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblData.Location = New System.Drawing.Point(299, 46)
        Me.lblData.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblData.Name = "lblData"
        Me.lblData.Size = New System.Drawing.Size(29, 14)
        Me.lblData.TabIndex = 6
        Me.lblData.Text = "Data:"
        '
        'txtFornitore
        '
        Me.txtFornitore.Location = New System.Drawing.Point(415, 62)
        Me.txtFornitore.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtFornitore.Name = "txtFornitore"
        Me.txtFornitore.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtFornitore.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFornitore.Properties.Appearance.Options.UseBackColor = True
        Me.txtFornitore.Properties.Appearance.Options.UseFont = True
        Me.txtFornitore.Size = New System.Drawing.Size(79, 22)
        Me.txtFornitore.TabIndex = 8
        '
        'lblFornitore
        '
        Me.lblFornitore.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFornitore.Location = New System.Drawing.Point(415, 45)
        Me.lblFornitore.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblFornitore.Name = "lblFornitore"
        Me.lblFornitore.Size = New System.Drawing.Size(53, 14)
        Me.lblFornitore.TabIndex = 9
        Me.lblFornitore.Text = "Fornitore:"
        '
        'btnFornitoreRicerca
        '
        Me.btnFornitoreRicerca.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.btnFornitoreRicerca.Appearance.Options.UseBackColor = True
        Me.btnFornitoreRicerca.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnFornitoreRicerca.Image = CType(resources.GetObject("btnFornitoreRicerca.Image"), System.Drawing.Image)
        Me.btnFornitoreRicerca.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnFornitoreRicerca.Location = New System.Drawing.Point(500, 62)
        Me.btnFornitoreRicerca.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnFornitoreRicerca.Name = "btnFornitoreRicerca"
        Me.btnFornitoreRicerca.Size = New System.Drawing.Size(23, 22)
        Me.btnFornitoreRicerca.TabIndex = 10
        Me.btnFornitoreRicerca.TabStop = False
        '
        'txtFornitoreDescrizione
        '
        Me.txtFornitoreDescrizione.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFornitoreDescrizione.Location = New System.Drawing.Point(529, 62)
        Me.txtFornitoreDescrizione.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtFornitoreDescrizione.Name = "txtFornitoreDescrizione"
        Me.txtFornitoreDescrizione.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.txtFornitoreDescrizione.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFornitoreDescrizione.Properties.Appearance.Options.UseBackColor = True
        Me.txtFornitoreDescrizione.Properties.Appearance.Options.UseFont = True
        Me.txtFornitoreDescrizione.Properties.ReadOnly = True
        Me.txtFornitoreDescrizione.Size = New System.Drawing.Size(466, 22)
        Me.txtFornitoreDescrizione.TabIndex = 11
        Me.txtFornitoreDescrizione.TabStop = False
        '
        'btnPagamentoRicerca
        '
        Me.btnPagamentoRicerca.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.btnPagamentoRicerca.Appearance.Options.UseBackColor = True
        Me.btnPagamentoRicerca.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnPagamentoRicerca.Image = CType(resources.GetObject("btnPagamentoRicerca.Image"), System.Drawing.Image)
        Me.btnPagamentoRicerca.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnPagamentoRicerca.Location = New System.Drawing.Point(96, 109)
        Me.btnPagamentoRicerca.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnPagamentoRicerca.Name = "btnPagamentoRicerca"
        Me.btnPagamentoRicerca.Size = New System.Drawing.Size(23, 22)
        Me.btnPagamentoRicerca.TabIndex = 20
        Me.btnPagamentoRicerca.TabStop = False
        '
        'lblPagamentoTipo
        '
        Me.lblPagamentoTipo.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPagamentoTipo.Location = New System.Drawing.Point(11, 92)
        Me.lblPagamentoTipo.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblPagamentoTipo.Name = "lblPagamentoTipo"
        Me.lblPagamentoTipo.Size = New System.Drawing.Size(66, 14)
        Me.lblPagamentoTipo.TabIndex = 18
        Me.lblPagamentoTipo.Text = "Pagamento:"
        '
        'txtPagamento
        '
        Me.txtPagamento.Location = New System.Drawing.Point(11, 109)
        Me.txtPagamento.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtPagamento.Name = "txtPagamento"
        Me.txtPagamento.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtPagamento.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPagamento.Properties.Appearance.Options.UseBackColor = True
        Me.txtPagamento.Properties.Appearance.Options.UseFont = True
        Me.txtPagamento.Size = New System.Drawing.Size(79, 22)
        Me.txtPagamento.TabIndex = 19
        '
        'txtPagamentoDescrizione
        '
        Me.txtPagamentoDescrizione.Location = New System.Drawing.Point(125, 109)
        Me.txtPagamentoDescrizione.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtPagamentoDescrizione.Name = "txtPagamentoDescrizione"
        Me.txtPagamentoDescrizione.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.txtPagamentoDescrizione.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPagamentoDescrizione.Properties.Appearance.Options.UseBackColor = True
        Me.txtPagamentoDescrizione.Properties.Appearance.Options.UseFont = True
        Me.txtPagamentoDescrizione.Properties.ReadOnly = True
        Me.txtPagamentoDescrizione.Size = New System.Drawing.Size(398, 22)
        Me.txtPagamentoDescrizione.TabIndex = 21
        Me.txtPagamentoDescrizione.TabStop = False
        '
        'lblMaterialiElenco
        '
        Me.lblMaterialiElenco.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMaterialiElenco.Appearance.ForeColor = System.Drawing.Color.Maroon
        Me.lblMaterialiElenco.Location = New System.Drawing.Point(12, 216)
        Me.lblMaterialiElenco.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblMaterialiElenco.Name = "lblMaterialiElenco"
        Me.lblMaterialiElenco.Size = New System.Drawing.Size(75, 14)
        Me.lblMaterialiElenco.TabIndex = 22
        Me.lblMaterialiElenco.Text = "Lista Materiali:"
        '
        'lblNote
        '
        Me.lblNote.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNote.Location = New System.Drawing.Point(12, 139)
        Me.lblNote.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblNote.Name = "lblNote"
        Me.lblNote.Size = New System.Drawing.Size(31, 14)
        Me.lblNote.TabIndex = 22
        Me.lblNote.Text = "Note:"
        '
        'txtId_sys
        '
        Me.txtId_sys.Location = New System.Drawing.Point(643, 32)
        Me.txtId_sys.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtId_sys.Name = "txtId_sys"
        Me.txtId_sys.Properties.Appearance.BackColor = System.Drawing.Color.Silver
        Me.txtId_sys.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtId_sys.Properties.Appearance.Options.UseBackColor = True
        Me.txtId_sys.Properties.Appearance.Options.UseFont = True
        Me.txtId_sys.Properties.ReadOnly = True
        Me.txtId_sys.Size = New System.Drawing.Size(79, 22)
        Me.txtId_sys.TabIndex = 26
        Me.txtId_sys.Visible = False
        '
        'devGridMateriali
        '
        Me.devGridMateriali.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.devGridMateriali.Location = New System.Drawing.Point(12, 232)
        Me.devGridMateriali.MainView = Me.devGridMaterialiView
        Me.devGridMateriali.Name = "devGridMateriali"
        Me.devGridMateriali.Size = New System.Drawing.Size(984, 274)
        Me.devGridMateriali.TabIndex = 23
        Me.devGridMateriali.TabStop = False
        Me.devGridMateriali.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.devGridMaterialiView})
        '
        'devGridMaterialiView
        '
        Me.devGridMaterialiView.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.devGridMaterialiView.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.devGridMaterialiView.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.devGridMaterialiView.Appearance.FilterPanel.Options.UseBackColor = True
        Me.devGridMaterialiView.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.devGridMaterialiView.Appearance.FixedLine.Options.UseBackColor = True
        Me.devGridMaterialiView.Appearance.TopNewRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.devGridMaterialiView.Appearance.TopNewRow.Options.UseBackColor = True
        Me.devGridMaterialiView.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.None
        Me.devGridMaterialiView.GridControl = Me.devGridMateriali
        Me.devGridMaterialiView.Name = "devGridMaterialiView"
        Me.devGridMaterialiView.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.devGridMaterialiView.OptionsView.ShowGroupPanel = False
        '
        'lblTotale
        '
        Me.lblTotale.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTotale.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotale.Appearance.ForeColor = System.Drawing.Color.Maroon
        Me.lblTotale.Location = New System.Drawing.Point(906, 520)
        Me.lblTotale.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblTotale.Name = "lblTotale"
        Me.lblTotale.Size = New System.Drawing.Size(79, 14)
        Me.lblTotale.TabIndex = 26
        Me.lblTotale.Text = "Totale Ordine:"
        '
        'txtTotale
        '
        Me.txtTotale.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTotale.Location = New System.Drawing.Point(906, 537)
        Me.txtTotale.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtTotale.Name = "txtTotale"
        Me.txtTotale.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotale.Properties.Appearance.Options.UseFont = True
        Me.txtTotale.Properties.Appearance.Options.UseTextOptions = True
        Me.txtTotale.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtTotale.Properties.Mask.EditMask = "c2"
        Me.txtTotale.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtTotale.Properties.ReadOnly = True
        Me.txtTotale.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTotale.Size = New System.Drawing.Size(90, 22)
        Me.txtTotale.TabIndex = 27
        Me.txtTotale.TabStop = False
        '
        'txtQuantitaTotale
        '
        Me.txtQuantitaTotale.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtQuantitaTotale.Location = New System.Drawing.Point(800, 537)
        Me.txtQuantitaTotale.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtQuantitaTotale.Name = "txtQuantitaTotale"
        Me.txtQuantitaTotale.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQuantitaTotale.Properties.Appearance.Options.UseFont = True
        Me.txtQuantitaTotale.Properties.Appearance.Options.UseTextOptions = True
        Me.txtQuantitaTotale.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtQuantitaTotale.Properties.Mask.EditMask = "d"
        Me.txtQuantitaTotale.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtQuantitaTotale.Properties.ReadOnly = True
        Me.txtQuantitaTotale.Size = New System.Drawing.Size(90, 22)
        Me.txtQuantitaTotale.TabIndex = 29
        Me.txtQuantitaTotale.TabStop = False
        '
        'lblQuantitaTotale
        '
        Me.lblQuantitaTotale.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblQuantitaTotale.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQuantitaTotale.Appearance.ForeColor = System.Drawing.Color.Maroon
        Me.lblQuantitaTotale.Location = New System.Drawing.Point(800, 520)
        Me.lblQuantitaTotale.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblQuantitaTotale.Name = "lblQuantitaTotale"
        Me.lblQuantitaTotale.Size = New System.Drawing.Size(90, 14)
        Me.lblQuantitaTotale.TabIndex = 28
        Me.lblQuantitaTotale.Text = "Quantita Totale:"
        '
        'popUpMenuPartnumber
        '
        Me.popUpMenuPartnumber.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.barMaterialiElenco), New DevExpress.XtraBars.LinkPersistInfo(Me.barMaterialeElimina), New DevExpress.XtraBars.LinkPersistInfo(Me.barAddRigaDescrittiva)})
        Me.popUpMenuPartnumber.Manager = Me.bmToolbar
        Me.popUpMenuPartnumber.Name = "popUpMenuPartnumber"
        '
        'txtData
        '
        Me.txtData.EditValue = Nothing
        Me.txtData.Location = New System.Drawing.Point(299, 62)
        Me.txtData.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtData.Name = "txtData"
        Me.txtData.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtData.Properties.Appearance.Options.UseFont = True
        Me.txtData.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtData.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtData.Properties.Mask.EditMask = ""
        Me.txtData.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.None
        Me.txtData.Size = New System.Drawing.Size(110, 22)
        Me.txtData.TabIndex = 7
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.Location = New System.Drawing.Point(529, 93)
        Me.LabelControl1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(86, 14)
        Me.LabelControl1.TabIndex = 43
        Me.LabelControl1.Text = "Data Consegna:"
        '
        'txtDataConsegna
        '
        Me.txtDataConsegna.EditValue = Nothing
        Me.txtDataConsegna.Location = New System.Drawing.Point(529, 109)
        Me.txtDataConsegna.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtDataConsegna.Name = "txtDataConsegna"
        Me.txtDataConsegna.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDataConsegna.Properties.Appearance.Options.UseFont = True
        Me.txtDataConsegna.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtDataConsegna.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtDataConsegna.Properties.Mask.EditMask = ""
        Me.txtDataConsegna.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.None
        Me.txtDataConsegna.Size = New System.Drawing.Size(160, 22)
        Me.txtDataConsegna.TabIndex = 7
        '
        'txtNote
        '
        Me.txtNote.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNote.Location = New System.Drawing.Point(12, 156)
        Me.txtNote.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtNote.Name = "txtNote"
        Me.txtNote.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNote.Properties.Appearance.Options.UseFont = True
        Me.txtNote.Properties.Appearance.Options.UseTextOptions = True
        Me.txtNote.Properties.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        Me.txtNote.Properties.AutoHeight = False
        Me.txtNote.Size = New System.Drawing.Size(984, 42)
        Me.txtNote.TabIndex = 23
        '
        'frmFornitoriOrdini
        '
        Me.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Appearance.Options.UseBackColor = True
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 567)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.txtQuantitaTotale)
        Me.Controls.Add(Me.lblQuantitaTotale)
        Me.Controls.Add(Me.txtTotale)
        Me.Controls.Add(Me.lblTotale)
        Me.Controls.Add(Me.devGridMateriali)
        Me.Controls.Add(Me.txtPagamentoDescrizione)
        Me.Controls.Add(Me.txtFornitoreDescrizione)
        Me.Controls.Add(Me.txtPagamento)
        Me.Controls.Add(Me.txtFornitore)
        Me.Controls.Add(Me.lblMaterialiElenco)
        Me.Controls.Add(Me.lblPagamentoTipo)
        Me.Controls.Add(Me.lblFornitore)
        Me.Controls.Add(Me.txtNote)
        Me.Controls.Add(Me.lblNote)
        Me.Controls.Add(Me.lblData)
        Me.Controls.Add(Me.txtAnno)
        Me.Controls.Add(Me.lblAnno)
        Me.Controls.Add(Me.txtNumero)
        Me.Controls.Add(Me.lblNumero)
        Me.Controls.Add(Me.btnPagamentoRicerca)
        Me.Controls.Add(Me.btnFornitoreRicerca)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.txtId_sys)
        Me.Controls.Add(Me.txtCodice)
        Me.Controls.Add(Me.lblCodice)
        Me.Controls.Add(Me.txtDataConsegna)
        Me.Controls.Add(Me.txtData)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "frmFornitoriOrdini"
        Me.Text = "Ordine Fornitore"
        CType(Me.txtCodice.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bmToolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNumero.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAnno.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFornitore.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFornitoreDescrizione.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPagamento.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPagamentoDescrizione.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtId_sys.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.devGridMateriali, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.devGridMaterialiView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotale.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtQuantitaTotale.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.popUpMenuPartnumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtData.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtData.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDataConsegna.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDataConsegna.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNote.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblCodice As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtCodice As DevExpress.XtraEditors.TextEdit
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
    Friend WithEvents txtPagamentoDescrizione As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtFornitoreDescrizione As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtPagamento As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtFornitore As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblPagamentoTipo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblFornitore As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblData As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtAnno As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblAnno As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtNumero As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblNumero As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnPagamentoRicerca As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnFornitoreRicerca As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lblMaterialiElenco As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblNote As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtId_sys As DevExpress.XtraEditors.TextEdit
    Private WithEvents devGridMateriali As DevExpress.XtraGrid.GridControl
    Private WithEvents devGridMaterialiView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents txtTotale As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblTotale As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtQuantitaTotale As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblQuantitaTotale As DevExpress.XtraEditors.LabelControl
    Friend WithEvents barMaterialiElenco As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents popUpMenuPartnumber As DevExpress.XtraBars.PopupMenu
    Friend WithEvents barPartnumberAssocia As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barMaterialeElimina As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents txtData As DevExpress.XtraEditors.DateEdit
    Friend WithEvents barListinoPrezziPN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnCreaCaricoMagazzino As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtDataConsegna As DevExpress.XtraEditors.DateEdit
    Friend WithEvents btnDuplica As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barAddRigaDescrittiva As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents txtNote As DevExpress.XtraEditors.TextEdit
End Class
