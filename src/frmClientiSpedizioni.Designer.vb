<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmClientiSpedizioni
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmClientiSpedizioni))
        Me.lblCodice = New DevExpress.XtraEditors.LabelControl
        Me.txtCodice = New DevExpress.XtraEditors.TextEdit
        Me.barForm = New DevExpress.XtraBars.Bar
        Me.btnNuovo = New DevExpress.XtraBars.BarButtonItem
        Me.btnSalva = New DevExpress.XtraBars.BarButtonItem
        Me.btnElimina = New DevExpress.XtraBars.BarButtonItem
        Me.btnStampa = New DevExpress.XtraBars.BarSubItem
        Me.btnStampaDDT = New DevExpress.XtraBars.BarButtonItem
        Me.btnStampaCCO = New DevExpress.XtraBars.BarButtonItem
        Me.btnStampaLavorazione = New DevExpress.XtraBars.BarButtonItem
        Me.bmToolbar = New DevExpress.XtraBars.BarManager(Me.components)
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl
        Me.barPartnumberElenco = New DevExpress.XtraBars.BarButtonItem
        Me.barPartnumberAssocia = New DevExpress.XtraBars.BarButtonItem
        Me.barPartnumberElimina = New DevExpress.XtraBars.BarButtonItem
        Me.barQntSpedita = New DevExpress.XtraBars.BarButtonItem
        Me.barQntLavorata = New DevExpress.XtraBars.BarButtonItem
        Me.barSelezionaTutto = New DevExpress.XtraBars.BarButtonItem
        Me.barDeselezionaTutto = New DevExpress.XtraBars.BarButtonItem
        Me.btnEliminaRiga = New DevExpress.XtraBars.BarButtonItem
        Me.lblTitle = New DevExpress.XtraEditors.LabelControl
        Me.txtNumero = New DevExpress.XtraEditors.TextEdit
        Me.lblNumero = New DevExpress.XtraEditors.LabelControl
        Me.lblAnno = New DevExpress.XtraEditors.LabelControl
        Me.txtAnno = New DevExpress.XtraEditors.TextEdit
        Me.lblData = New DevExpress.XtraEditors.LabelControl
        Me.txtCliente = New DevExpress.XtraEditors.TextEdit
        Me.lblCliente = New DevExpress.XtraEditors.LabelControl
        Me.btnClienteRicerca = New DevExpress.XtraEditors.SimpleButton
        Me.txtClienteDescrizione = New DevExpress.XtraEditors.TextEdit
        Me.lblListaSpedizione = New DevExpress.XtraEditors.LabelControl
        Me.lblNote = New DevExpress.XtraEditors.LabelControl
        Me.txtNote = New DevExpress.XtraEditors.TextEdit
        Me.txtId_sys = New DevExpress.XtraEditors.TextEdit
        Me.lblAspetti = New DevExpress.XtraEditors.LabelControl
        Me.lblDataTrasporto = New DevExpress.XtraEditors.LabelControl
        Me.devGrid = New DevExpress.XtraGrid.GridControl
        Me.devGridView = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.popUpMenuSpedizioni = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.txtColli = New DevExpress.XtraEditors.TextEdit
        Me.lblColli = New DevExpress.XtraEditors.LabelControl
        Me.txtSpedizioneDescrizione = New DevExpress.XtraEditors.TextEdit
        Me.txtSpedizione = New DevExpress.XtraEditors.TextEdit
        Me.lblSpedizione = New DevExpress.XtraEditors.LabelControl
        Me.btnSpedizioneRicerca = New DevExpress.XtraEditors.SimpleButton
        Me.txtVettoreDescrizione = New DevExpress.XtraEditors.TextEdit
        Me.txtVettore = New DevExpress.XtraEditors.TextEdit
        Me.lblVettore = New DevExpress.XtraEditors.LabelControl
        Me.btnVettoreRicerca = New DevExpress.XtraEditors.SimpleButton
        Me.lblPorto = New DevExpress.XtraEditors.LabelControl
        Me.cmbPorto = New DevExpress.XtraEditors.ComboBoxEdit
        Me.txtData = New DevExpress.XtraEditors.DateEdit
        Me.txtDataTrasporto = New DevExpress.XtraEditors.DateEdit
        Me.txtAspetti = New DevExpress.XtraEditors.ComboBoxEdit
        Me.chkContoVisione = New DevExpress.XtraEditors.CheckEdit
        Me.lblCount = New DevExpress.XtraEditors.LabelControl
        CType(Me.txtCodice.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bmToolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNumero.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAnno.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCliente.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtClienteDescrizione.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNote.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtId_sys.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.devGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.devGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.popUpMenuSpedizioni, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtColli.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSpedizioneDescrizione.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSpedizione.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtVettoreDescrizione.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtVettore.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPorto.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtData.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtData.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDataTrasporto.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDataTrasporto.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAspetti.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkContoVisione.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblCodice
        '
        Me.lblCodice.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodice.Location = New System.Drawing.Point(13, 47)
        Me.lblCodice.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblCodice.Name = "lblCodice"
        Me.lblCodice.Size = New System.Drawing.Size(40, 14)
        Me.lblCodice.TabIndex = 0
        Me.lblCodice.Text = "Codice:"
        '
        'txtCodice
        '
        Me.txtCodice.Location = New System.Drawing.Point(13, 63)
        Me.txtCodice.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtCodice.Name = "txtCodice"
        Me.txtCodice.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.txtCodice.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodice.Properties.Appearance.Options.UseBackColor = True
        Me.txtCodice.Properties.Appearance.Options.UseFont = True
        Me.txtCodice.Properties.ReadOnly = True
        Me.txtCodice.Size = New System.Drawing.Size(108, 22)
        Me.txtCodice.TabIndex = 1
        Me.txtCodice.TabStop = False
        '
        'barForm
        '
        Me.barForm.BarName = "Tools"
        Me.barForm.DockCol = 0
        Me.barForm.DockRow = 0
        Me.barForm.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.barForm.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnNuovo), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSalva), New DevExpress.XtraBars.LinkPersistInfo(Me.btnElimina), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnStampa, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Me.barForm.Offset = 1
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
        Me.btnStampa.Id = 10
        Me.btnStampa.LargeGlyph = CType(resources.GetObject("btnStampa.LargeGlyph"), System.Drawing.Image)
        Me.btnStampa.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnStampaDDT, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnStampaCCO, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnStampaLavorazione, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Me.btnStampa.Name = "btnStampa"
        '
        'btnStampaDDT
        '
        Me.btnStampaDDT.Caption = "&Documento Trasporto"
        Me.btnStampaDDT.Glyph = CType(resources.GetObject("btnStampaDDT.Glyph"), System.Drawing.Image)
        Me.btnStampaDDT.Id = 11
        Me.btnStampaDDT.LargeGlyph = CType(resources.GetObject("btnStampaDDT.LargeGlyph"), System.Drawing.Image)
        Me.btnStampaDDT.Name = "btnStampaDDT"
        '
        'btnStampaCCO
        '
        Me.btnStampaCCO.Caption = "&Certificato Conformità"
        Me.btnStampaCCO.Glyph = CType(resources.GetObject("btnStampaCCO.Glyph"), System.Drawing.Image)
        Me.btnStampaCCO.Id = 12
        Me.btnStampaCCO.LargeGlyph = CType(resources.GetObject("btnStampaCCO.LargeGlyph"), System.Drawing.Image)
        Me.btnStampaCCO.Name = "btnStampaCCO"
        '
        'btnStampaLavorazione
        '
        Me.btnStampaLavorazione.Caption = "&Lavorazione Riga Selezionata"
        Me.btnStampaLavorazione.Glyph = CType(resources.GetObject("btnStampaLavorazione.Glyph"), System.Drawing.Image)
        Me.btnStampaLavorazione.Id = 13
        Me.btnStampaLavorazione.LargeGlyph = CType(resources.GetObject("btnStampaLavorazione.LargeGlyph"), System.Drawing.Image)
        Me.btnStampaLavorazione.Name = "btnStampaLavorazione"
        '
        'bmToolbar
        '
        Me.bmToolbar.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.barForm})
        Me.bmToolbar.DockControls.Add(Me.barDockControlTop)
        Me.bmToolbar.DockControls.Add(Me.barDockControlBottom)
        Me.bmToolbar.DockControls.Add(Me.barDockControlLeft)
        Me.bmToolbar.DockControls.Add(Me.barDockControlRight)
        Me.bmToolbar.Form = Me
        Me.bmToolbar.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.btnNuovo, Me.btnSalva, Me.btnElimina, Me.barPartnumberElenco, Me.barPartnumberAssocia, Me.barPartnumberElimina, Me.barQntSpedita, Me.barQntLavorata, Me.btnStampa, Me.btnStampaDDT, Me.btnStampaCCO, Me.btnStampaLavorazione, Me.barSelezionaTutto, Me.barDeselezionaTutto, Me.btnEliminaRiga})
        Me.bmToolbar.MaxItemId = 18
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
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 462)
        Me.barDockControlBottom.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.barDockControlBottom.Size = New System.Drawing.Size(1008, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 31)
        Me.barDockControlLeft.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 431)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(1008, 31)
        Me.barDockControlRight.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 431)
        '
        'barPartnumberElenco
        '
        Me.barPartnumberElenco.Caption = "Elenco Spedizioni Associate"
        Me.barPartnumberElenco.Glyph = CType(resources.GetObject("barPartnumberElenco.Glyph"), System.Drawing.Image)
        Me.barPartnumberElenco.Id = 5
        Me.barPartnumberElenco.LargeGlyph = CType(resources.GetObject("barPartnumberElenco.LargeGlyph"), System.Drawing.Image)
        Me.barPartnumberElenco.Name = "barPartnumberElenco"
        '
        'barPartnumberAssocia
        '
        Me.barPartnumberAssocia.Caption = "Associa Partnumber dall'accettazione"
        Me.barPartnumberAssocia.Glyph = CType(resources.GetObject("barPartnumberAssocia.Glyph"), System.Drawing.Image)
        Me.barPartnumberAssocia.Id = 6
        Me.barPartnumberAssocia.LargeGlyph = CType(resources.GetObject("barPartnumberAssocia.LargeGlyph"), System.Drawing.Image)
        Me.barPartnumberAssocia.Name = "barPartnumberAssocia"
        '
        'barPartnumberElimina
        '
        Me.barPartnumberElimina.Caption = "Elimina Partnumber selezionato"
        Me.barPartnumberElimina.Glyph = CType(resources.GetObject("barPartnumberElimina.Glyph"), System.Drawing.Image)
        Me.barPartnumberElimina.Id = 7
        Me.barPartnumberElimina.LargeGlyph = CType(resources.GetObject("barPartnumberElimina.LargeGlyph"), System.Drawing.Image)
        Me.barPartnumberElimina.Name = "barPartnumberElimina"
        '
        'barQntSpedita
        '
        Me.barQntSpedita.Caption = "Modifica Qnt Spedita"
        Me.barQntSpedita.Glyph = CType(resources.GetObject("barQntSpedita.Glyph"), System.Drawing.Image)
        Me.barQntSpedita.Id = 8
        Me.barQntSpedita.LargeGlyph = CType(resources.GetObject("barQntSpedita.LargeGlyph"), System.Drawing.Image)
        Me.barQntSpedita.Name = "barQntSpedita"
        '
        'barQntLavorata
        '
        Me.barQntLavorata.Caption = "Modifica Qnt Lavorata"
        Me.barQntLavorata.Glyph = CType(resources.GetObject("barQntLavorata.Glyph"), System.Drawing.Image)
        Me.barQntLavorata.Id = 9
        Me.barQntLavorata.LargeGlyph = CType(resources.GetObject("barQntLavorata.LargeGlyph"), System.Drawing.Image)
        Me.barQntLavorata.Name = "barQntLavorata"
        '
        'barSelezionaTutto
        '
        Me.barSelezionaTutto.Caption = "&Seleziona Tutto"
        Me.barSelezionaTutto.Glyph = CType(resources.GetObject("barSelezionaTutto.Glyph"), System.Drawing.Image)
        Me.barSelezionaTutto.Id = 15
        Me.barSelezionaTutto.LargeGlyph = CType(resources.GetObject("barSelezionaTutto.LargeGlyph"), System.Drawing.Image)
        Me.barSelezionaTutto.Name = "barSelezionaTutto"
        '
        'barDeselezionaTutto
        '
        Me.barDeselezionaTutto.Caption = "&Deseleziona Tutto"
        Me.barDeselezionaTutto.Glyph = CType(resources.GetObject("barDeselezionaTutto.Glyph"), System.Drawing.Image)
        Me.barDeselezionaTutto.Id = 16
        Me.barDeselezionaTutto.LargeGlyph = CType(resources.GetObject("barDeselezionaTutto.LargeGlyph"), System.Drawing.Image)
        Me.barDeselezionaTutto.Name = "barDeselezionaTutto"
        '
        'btnEliminaRiga
        '
        Me.btnEliminaRiga.Caption = "Elimina &riga"
        Me.btnEliminaRiga.Glyph = CType(resources.GetObject("btnEliminaRiga.Glyph"), System.Drawing.Image)
        Me.btnEliminaRiga.Id = 17
        Me.btnEliminaRiga.LargeGlyph = CType(resources.GetObject("btnEliminaRiga.LargeGlyph"), System.Drawing.Image)
        Me.btnEliminaRiga.Name = "btnEliminaRiga"
        '
        'lblTitle
        '
        Me.lblTitle.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTitle.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.lblTitle.Appearance.Font = New System.Drawing.Font("Tahoma", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblTitle.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblTitle.Location = New System.Drawing.Point(743, 4)
        Me.lblTitle.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(253, 23)
        Me.lblTitle.TabIndex = 34
        Me.lblTitle.Text = "Spedizioni Clienti"
        '
        'txtNumero
        '
        Me.txtNumero.Location = New System.Drawing.Point(212, 63)
        Me.txtNumero.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtNumero.Name = "txtNumero"
        Me.txtNumero.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.txtNumero.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumero.Properties.Appearance.Options.UseBackColor = True
        Me.txtNumero.Properties.Appearance.Options.UseFont = True
        Me.txtNumero.Properties.ReadOnly = True
        Me.txtNumero.Size = New System.Drawing.Size(100, 22)
        Me.txtNumero.TabIndex = 5
        Me.txtNumero.TabStop = False
        '
        'lblNumero
        '
        Me.lblNumero.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNumero.Location = New System.Drawing.Point(212, 47)
        Me.lblNumero.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblNumero.Name = "lblNumero"
        Me.lblNumero.Size = New System.Drawing.Size(47, 14)
        Me.lblNumero.TabIndex = 4
        Me.lblNumero.Text = "Numero:"
        '
        'lblAnno
        '
        Me.lblAnno.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAnno.Location = New System.Drawing.Point(127, 47)
        Me.lblAnno.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblAnno.Name = "lblAnno"
        Me.lblAnno.Size = New System.Drawing.Size(33, 14)
        Me.lblAnno.TabIndex = 2
        Me.lblAnno.Text = "Anno:"
        '
        'txtAnno
        '
        Me.txtAnno.Location = New System.Drawing.Point(127, 63)
        Me.txtAnno.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtAnno.Name = "txtAnno"
        Me.txtAnno.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.txtAnno.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAnno.Properties.Appearance.Options.UseBackColor = True
        Me.txtAnno.Properties.Appearance.Options.UseFont = True
        Me.txtAnno.Properties.Mask.EditMask = "\d\d\d\d"
        Me.txtAnno.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.txtAnno.Properties.Mask.ShowPlaceHolders = False
        Me.txtAnno.Properties.MaxLength = 4
        Me.txtAnno.Properties.ReadOnly = True
        Me.txtAnno.Size = New System.Drawing.Size(79, 22)
        Me.txtAnno.TabIndex = 3
        Me.txtAnno.TabStop = False
        '
        'lblData
        '
        Me.lblData.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblData.Location = New System.Drawing.Point(318, 47)
        Me.lblData.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblData.Name = "lblData"
        Me.lblData.Size = New System.Drawing.Size(29, 14)
        Me.lblData.TabIndex = 6
        Me.lblData.Text = "Data:"
        '
        'txtCliente
        '
        Me.txtCliente.Location = New System.Drawing.Point(426, 63)
        Me.txtCliente.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtCliente.Name = "txtCliente"
        Me.txtCliente.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtCliente.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCliente.Properties.Appearance.Options.UseBackColor = True
        Me.txtCliente.Properties.Appearance.Options.UseFont = True
        Me.txtCliente.Size = New System.Drawing.Size(79, 22)
        Me.txtCliente.TabIndex = 10
        '
        'lblCliente
        '
        Me.lblCliente.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCliente.Location = New System.Drawing.Point(426, 46)
        Me.lblCliente.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblCliente.Name = "lblCliente"
        Me.lblCliente.Size = New System.Drawing.Size(41, 14)
        Me.lblCliente.TabIndex = 9
        Me.lblCliente.Text = "Cliente:"
        '
        'btnClienteRicerca
        '
        Me.btnClienteRicerca.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnClienteRicerca.Image = CType(resources.GetObject("btnClienteRicerca.Image"), System.Drawing.Image)
        Me.btnClienteRicerca.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnClienteRicerca.Location = New System.Drawing.Point(511, 63)
        Me.btnClienteRicerca.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnClienteRicerca.Name = "btnClienteRicerca"
        Me.btnClienteRicerca.Size = New System.Drawing.Size(23, 22)
        Me.btnClienteRicerca.TabIndex = 11
        Me.btnClienteRicerca.TabStop = False
        '
        'txtClienteDescrizione
        '
        Me.txtClienteDescrizione.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtClienteDescrizione.Location = New System.Drawing.Point(540, 63)
        Me.txtClienteDescrizione.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtClienteDescrizione.Name = "txtClienteDescrizione"
        Me.txtClienteDescrizione.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.txtClienteDescrizione.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtClienteDescrizione.Properties.Appearance.Options.UseBackColor = True
        Me.txtClienteDescrizione.Properties.Appearance.Options.UseFont = True
        Me.txtClienteDescrizione.Properties.ReadOnly = True
        Me.txtClienteDescrizione.Size = New System.Drawing.Size(336, 22)
        Me.txtClienteDescrizione.TabIndex = 12
        Me.txtClienteDescrizione.TabStop = False
        '
        'lblListaSpedizione
        '
        Me.lblListaSpedizione.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblListaSpedizione.Appearance.ForeColor = System.Drawing.Color.Maroon
        Me.lblListaSpedizione.Location = New System.Drawing.Point(13, 238)
        Me.lblListaSpedizione.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblListaSpedizione.Name = "lblListaSpedizione"
        Me.lblListaSpedizione.Size = New System.Drawing.Size(128, 14)
        Me.lblListaSpedizione.TabIndex = 32
        Me.lblListaSpedizione.Text = "Elenco della spedizione:"
        '
        'lblNote
        '
        Me.lblNote.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNote.Location = New System.Drawing.Point(13, 188)
        Me.lblNote.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblNote.Name = "lblNote"
        Me.lblNote.Size = New System.Drawing.Size(31, 14)
        Me.lblNote.TabIndex = 30
        Me.lblNote.Text = "Note:"
        '
        'txtNote
        '
        Me.txtNote.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNote.Location = New System.Drawing.Point(13, 205)
        Me.txtNote.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtNote.Name = "txtNote"
        Me.txtNote.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNote.Properties.Appearance.Options.UseFont = True
        Me.txtNote.Properties.Appearance.Options.UseTextOptions = True
        Me.txtNote.Properties.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        Me.txtNote.Properties.AutoHeight = False
        Me.txtNote.Size = New System.Drawing.Size(983, 22)
        Me.txtNote.TabIndex = 31
        '
        'txtId_sys
        '
        Me.txtId_sys.Location = New System.Drawing.Point(723, 33)
        Me.txtId_sys.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtId_sys.Name = "txtId_sys"
        Me.txtId_sys.Properties.Appearance.BackColor = System.Drawing.Color.Silver
        Me.txtId_sys.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtId_sys.Properties.Appearance.Options.UseBackColor = True
        Me.txtId_sys.Properties.Appearance.Options.UseFont = True
        Me.txtId_sys.Properties.ReadOnly = True
        Me.txtId_sys.Size = New System.Drawing.Size(79, 22)
        Me.txtId_sys.TabIndex = 33
        Me.txtId_sys.Visible = False
        '
        'lblAspetti
        '
        Me.lblAspetti.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAspetti.Location = New System.Drawing.Point(126, 93)
        Me.lblAspetti.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblAspetti.Name = "lblAspetti"
        Me.lblAspetti.Size = New System.Drawing.Size(95, 14)
        Me.lblAspetti.TabIndex = 16
        Me.lblAspetti.Text = "Aspetto dei Beni:"
        '
        'lblDataTrasporto
        '
        Me.lblDataTrasporto.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDataTrasporto.Location = New System.Drawing.Point(540, 93)
        Me.lblDataTrasporto.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblDataTrasporto.Name = "lblDataTrasporto"
        Me.lblDataTrasporto.Size = New System.Drawing.Size(109, 14)
        Me.lblDataTrasporto.TabIndex = 20
        Me.lblDataTrasporto.Text = "Data Ora Trasporto:"
        '
        'devGrid
        '
        Me.devGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.devGrid.Location = New System.Drawing.Point(13, 256)
        Me.devGrid.MainView = Me.devGridView
        Me.devGrid.Name = "devGrid"
        Me.devGrid.Size = New System.Drawing.Size(983, 194)
        Me.devGrid.TabIndex = 33
        Me.devGrid.TabStop = False
        Me.devGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.devGridView})
        '
        'devGridView
        '
        Me.devGridView.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.devGridView.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.devGridView.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.devGridView.Appearance.FilterPanel.Options.UseBackColor = True
        Me.devGridView.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.devGridView.Appearance.FixedLine.Options.UseBackColor = True
        Me.devGridView.Appearance.TopNewRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.devGridView.Appearance.TopNewRow.Options.UseBackColor = True
        Me.devGridView.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.None
        Me.devGridView.GridControl = Me.devGrid
        Me.devGridView.Name = "devGridView"
        Me.devGridView.OptionsSelection.EnableAppearanceFocusedRow = False
        Me.devGridView.OptionsSelection.EnableAppearanceHideSelection = False
        Me.devGridView.OptionsSelection.UseIndicatorForSelection = False
        Me.devGridView.OptionsView.ShowGroupPanel = False
        '
        'popUpMenuSpedizioni
        '
        Me.popUpMenuSpedizioni.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.barPartnumberElenco), New DevExpress.XtraBars.LinkPersistInfo(Me.barQntSpedita), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnEliminaRiga, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.barSelezionaTutto, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(Me.barDeselezionaTutto)})
        Me.popUpMenuSpedizioni.Manager = Me.bmToolbar
        Me.popUpMenuSpedizioni.Name = "popUpMenuSpedizioni"
        '
        'txtColli
        '
        Me.txtColli.Location = New System.Drawing.Point(13, 110)
        Me.txtColli.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtColli.Name = "txtColli"
        Me.txtColli.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtColli.Properties.Appearance.Options.UseFont = True
        Me.txtColli.Properties.Mask.EditMask = "\d{0,8}"
        Me.txtColli.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.txtColli.Properties.Mask.ShowPlaceHolders = False
        Me.txtColli.Size = New System.Drawing.Size(107, 22)
        Me.txtColli.TabIndex = 15
        '
        'lblColli
        '
        Me.lblColli.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblColli.Location = New System.Drawing.Point(12, 93)
        Me.lblColli.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblColli.Name = "lblColli"
        Me.lblColli.Size = New System.Drawing.Size(24, 14)
        Me.lblColli.TabIndex = 14
        Me.lblColli.Text = "Colli:"
        '
        'txtSpedizioneDescrizione
        '
        Me.txtSpedizioneDescrizione.Location = New System.Drawing.Point(126, 157)
        Me.txtSpedizioneDescrizione.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtSpedizioneDescrizione.Name = "txtSpedizioneDescrizione"
        Me.txtSpedizioneDescrizione.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.txtSpedizioneDescrizione.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSpedizioneDescrizione.Properties.Appearance.Options.UseBackColor = True
        Me.txtSpedizioneDescrizione.Properties.Appearance.Options.UseFont = True
        Me.txtSpedizioneDescrizione.Properties.ReadOnly = True
        Me.txtSpedizioneDescrizione.Size = New System.Drawing.Size(293, 22)
        Me.txtSpedizioneDescrizione.TabIndex = 25
        Me.txtSpedizioneDescrizione.TabStop = False
        '
        'txtSpedizione
        '
        Me.txtSpedizione.Location = New System.Drawing.Point(13, 157)
        Me.txtSpedizione.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtSpedizione.Name = "txtSpedizione"
        Me.txtSpedizione.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtSpedizione.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSpedizione.Properties.Appearance.Options.UseBackColor = True
        Me.txtSpedizione.Properties.Appearance.Options.UseFont = True
        Me.txtSpedizione.Size = New System.Drawing.Size(78, 22)
        Me.txtSpedizione.TabIndex = 23
        '
        'lblSpedizione
        '
        Me.lblSpedizione.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSpedizione.Location = New System.Drawing.Point(12, 140)
        Me.lblSpedizione.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblSpedizione.Name = "lblSpedizione"
        Me.lblSpedizione.Size = New System.Drawing.Size(62, 14)
        Me.lblSpedizione.TabIndex = 22
        Me.lblSpedizione.Text = "Spedizione:"
        '
        'btnSpedizioneRicerca
        '
        Me.btnSpedizioneRicerca.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnSpedizioneRicerca.Image = CType(resources.GetObject("btnSpedizioneRicerca.Image"), System.Drawing.Image)
        Me.btnSpedizioneRicerca.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnSpedizioneRicerca.Location = New System.Drawing.Point(97, 157)
        Me.btnSpedizioneRicerca.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnSpedizioneRicerca.Name = "btnSpedizioneRicerca"
        Me.btnSpedizioneRicerca.Size = New System.Drawing.Size(23, 22)
        Me.btnSpedizioneRicerca.TabIndex = 24
        Me.btnSpedizioneRicerca.TabStop = False
        '
        'txtVettoreDescrizione
        '
        Me.txtVettoreDescrizione.Location = New System.Drawing.Point(540, 156)
        Me.txtVettoreDescrizione.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtVettoreDescrizione.Name = "txtVettoreDescrizione"
        Me.txtVettoreDescrizione.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.txtVettoreDescrizione.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVettoreDescrizione.Properties.Appearance.Options.UseBackColor = True
        Me.txtVettoreDescrizione.Properties.Appearance.Options.UseFont = True
        Me.txtVettoreDescrizione.Properties.ReadOnly = True
        Me.txtVettoreDescrizione.Size = New System.Drawing.Size(293, 22)
        Me.txtVettoreDescrizione.TabIndex = 29
        Me.txtVettoreDescrizione.TabStop = False
        '
        'txtVettore
        '
        Me.txtVettore.Location = New System.Drawing.Point(426, 156)
        Me.txtVettore.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtVettore.Name = "txtVettore"
        Me.txtVettore.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtVettore.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVettore.Properties.Appearance.Options.UseBackColor = True
        Me.txtVettore.Properties.Appearance.Options.UseFont = True
        Me.txtVettore.Size = New System.Drawing.Size(79, 22)
        Me.txtVettore.TabIndex = 27
        '
        'lblVettore
        '
        Me.lblVettore.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVettore.Location = New System.Drawing.Point(426, 139)
        Me.lblVettore.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblVettore.Name = "lblVettore"
        Me.lblVettore.Size = New System.Drawing.Size(47, 14)
        Me.lblVettore.TabIndex = 26
        Me.lblVettore.Text = "Vettore:"
        '
        'btnVettoreRicerca
        '
        Me.btnVettoreRicerca.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnVettoreRicerca.Image = CType(resources.GetObject("btnVettoreRicerca.Image"), System.Drawing.Image)
        Me.btnVettoreRicerca.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnVettoreRicerca.Location = New System.Drawing.Point(511, 156)
        Me.btnVettoreRicerca.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnVettoreRicerca.Name = "btnVettoreRicerca"
        Me.btnVettoreRicerca.Size = New System.Drawing.Size(23, 22)
        Me.btnVettoreRicerca.TabIndex = 28
        Me.btnVettoreRicerca.TabStop = False
        '
        'lblPorto
        '
        Me.lblPorto.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPorto.Location = New System.Drawing.Point(426, 93)
        Me.lblPorto.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblPorto.Name = "lblPorto"
        Me.lblPorto.Size = New System.Drawing.Size(34, 14)
        Me.lblPorto.TabIndex = 18
        Me.lblPorto.Text = "Porto:"
        '
        'cmbPorto
        '
        Me.cmbPorto.Location = New System.Drawing.Point(426, 110)
        Me.cmbPorto.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cmbPorto.Name = "cmbPorto"
        Me.cmbPorto.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPorto.Properties.Appearance.Options.UseFont = True
        Me.cmbPorto.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPorto.Properties.Items.AddRange(New Object() {"", "Franco", "Assegnato"})
        Me.cmbPorto.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbPorto.Size = New System.Drawing.Size(108, 22)
        Me.cmbPorto.TabIndex = 19
        '
        'txtData
        '
        Me.txtData.EditValue = Nothing
        Me.txtData.Location = New System.Drawing.Point(318, 63)
        Me.txtData.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtData.Name = "txtData"
        Me.txtData.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtData.Properties.Appearance.Options.UseFont = True
        Me.txtData.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtData.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtData.Properties.Mask.EditMask = ""
        Me.txtData.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.None
        Me.txtData.Size = New System.Drawing.Size(101, 22)
        Me.txtData.TabIndex = 7
        '
        'txtDataTrasporto
        '
        Me.txtDataTrasporto.EditValue = Nothing
        Me.txtDataTrasporto.Location = New System.Drawing.Point(540, 110)
        Me.txtDataTrasporto.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtDataTrasporto.Name = "txtDataTrasporto"
        Me.txtDataTrasporto.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDataTrasporto.Properties.Appearance.Options.UseFont = True
        Me.txtDataTrasporto.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtDataTrasporto.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtDataTrasporto.Properties.DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"
        Me.txtDataTrasporto.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.txtDataTrasporto.Properties.EditFormat.FormatString = "dd/MM/yyyy HH:mm"
        Me.txtDataTrasporto.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.txtDataTrasporto.Properties.Mask.EditMask = ""
        Me.txtDataTrasporto.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.None
        Me.txtDataTrasporto.Size = New System.Drawing.Size(159, 22)
        Me.txtDataTrasporto.TabIndex = 21
        '
        'txtAspetti
        '
        Me.txtAspetti.Location = New System.Drawing.Point(126, 110)
        Me.txtAspetti.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtAspetti.Name = "txtAspetti"
        Me.txtAspetti.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAspetti.Properties.Appearance.Options.UseFont = True
        Me.txtAspetti.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtAspetti.Properties.Items.AddRange(New Object() {"Cartone", "Scatolo", "Pezzi", "Fusti", "A Vista"})
        Me.txtAspetti.Size = New System.Drawing.Size(293, 22)
        Me.txtAspetti.TabIndex = 17
        '
        'chkContoVisione
        '
        Me.chkContoVisione.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkContoVisione.Location = New System.Drawing.Point(882, 65)
        Me.chkContoVisione.MenuManager = Me.bmToolbar
        Me.chkContoVisione.Name = "chkContoVisione"
        Me.chkContoVisione.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.chkContoVisione.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.chkContoVisione.Properties.Appearance.Options.UseFont = True
        Me.chkContoVisione.Properties.Appearance.Options.UseForeColor = True
        Me.chkContoVisione.Properties.Caption = "Conto Visione"
        Me.chkContoVisione.Size = New System.Drawing.Size(114, 20)
        Me.chkContoVisione.TabIndex = 13
        Me.chkContoVisione.TabStop = False
        '
        'lblCount
        '
        Me.lblCount.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCount.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCount.Appearance.ForeColor = System.Drawing.Color.Maroon
        Me.lblCount.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblCount.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblCount.Location = New System.Drawing.Point(796, 237)
        Me.lblCount.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblCount.Name = "lblCount"
        Me.lblCount.Size = New System.Drawing.Size(200, 17)
        Me.lblCount.TabIndex = 32
        '
        'frmClientiSpedizioni
        '
        Me.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Appearance.Options.UseBackColor = True
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 462)
        Me.Controls.Add(Me.chkContoVisione)
        Me.Controls.Add(Me.lblPorto)
        Me.Controls.Add(Me.cmbPorto)
        Me.Controls.Add(Me.txtVettoreDescrizione)
        Me.Controls.Add(Me.txtVettore)
        Me.Controls.Add(Me.lblVettore)
        Me.Controls.Add(Me.btnVettoreRicerca)
        Me.Controls.Add(Me.txtSpedizioneDescrizione)
        Me.Controls.Add(Me.txtSpedizione)
        Me.Controls.Add(Me.lblSpedizione)
        Me.Controls.Add(Me.btnSpedizioneRicerca)
        Me.Controls.Add(Me.txtColli)
        Me.Controls.Add(Me.lblColli)
        Me.Controls.Add(Me.devGrid)
        Me.Controls.Add(Me.lblDataTrasporto)
        Me.Controls.Add(Me.txtClienteDescrizione)
        Me.Controls.Add(Me.txtCliente)
        Me.Controls.Add(Me.lblCount)
        Me.Controls.Add(Me.lblListaSpedizione)
        Me.Controls.Add(Me.lblCliente)
        Me.Controls.Add(Me.lblAspetti)
        Me.Controls.Add(Me.txtNote)
        Me.Controls.Add(Me.lblNote)
        Me.Controls.Add(Me.lblData)
        Me.Controls.Add(Me.txtAnno)
        Me.Controls.Add(Me.lblAnno)
        Me.Controls.Add(Me.txtNumero)
        Me.Controls.Add(Me.lblNumero)
        Me.Controls.Add(Me.btnClienteRicerca)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.txtId_sys)
        Me.Controls.Add(Me.txtCodice)
        Me.Controls.Add(Me.lblCodice)
        Me.Controls.Add(Me.txtDataTrasporto)
        Me.Controls.Add(Me.txtData)
        Me.Controls.Add(Me.txtAspetti)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "frmClientiSpedizioni"
        Me.Text = "Spedizione Cliente"
        CType(Me.txtCodice.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bmToolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNumero.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAnno.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCliente.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtClienteDescrizione.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNote.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtId_sys.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.devGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.devGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.popUpMenuSpedizioni, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtColli.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSpedizioneDescrizione.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSpedizione.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtVettoreDescrizione.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtVettore.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPorto.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtData.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtData.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDataTrasporto.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDataTrasporto.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAspetti.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkContoVisione.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblCodice As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtCodice As DevExpress.XtraEditors.TextEdit
    Friend WithEvents barForm As DevExpress.XtraBars.Bar
    Friend WithEvents btnNuovo As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnSalva As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnElimina As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bmToolbar As DevExpress.XtraBars.BarManager
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents lblTitle As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtClienteDescrizione As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtCliente As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblCliente As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblData As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtAnno As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblAnno As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtNumero As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblNumero As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnClienteRicerca As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lblListaSpedizione As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtNote As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblNote As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtId_sys As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblAspetti As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblDataTrasporto As DevExpress.XtraEditors.LabelControl
    Private WithEvents devGrid As DevExpress.XtraGrid.GridControl
    Private WithEvents devGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents barPartnumberElenco As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents popUpMenuSpedizioni As DevExpress.XtraBars.PopupMenu
    Friend WithEvents barPartnumberAssocia As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barPartnumberElimina As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents txtVettoreDescrizione As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtVettore As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblVettore As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnVettoreRicerca As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtSpedizioneDescrizione As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtSpedizione As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblSpedizione As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnSpedizioneRicerca As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtColli As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblColli As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblPorto As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbPorto As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents barQntSpedita As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barQntLavorata As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents txtDataTrasporto As DevExpress.XtraEditors.DateEdit
    Friend WithEvents txtData As DevExpress.XtraEditors.DateEdit
    Friend WithEvents btnStampa As DevExpress.XtraBars.BarSubItem
    Friend WithEvents btnStampaDDT As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnStampaCCO As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnStampaLavorazione As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents txtAspetti As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents chkContoVisione As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents barSelezionaTutto As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barDeselezionaTutto As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents lblCount As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnEliminaRiga As DevExpress.XtraBars.BarButtonItem
End Class
