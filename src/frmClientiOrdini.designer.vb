<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmClientiOrdini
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmClientiOrdini))
        Me.lblCodice = New DevExpress.XtraEditors.LabelControl()
        Me.txtCodice = New DevExpress.XtraEditors.TextEdit()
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
        Me.barPartnumberElenco = New DevExpress.XtraBars.BarButtonItem()
        Me.barPartnumberAssocia = New DevExpress.XtraBars.BarButtonItem()
        Me.barPartnumberElimina = New DevExpress.XtraBars.BarButtonItem()
        Me.barListinoPrezziPN = New DevExpress.XtraBars.BarButtonItem()
        Me.lblTitle = New DevExpress.XtraEditors.LabelControl()
        Me.txtNumero = New DevExpress.XtraEditors.TextEdit()
        Me.lblNumero = New DevExpress.XtraEditors.LabelControl()
        Me.lblAnno = New DevExpress.XtraEditors.LabelControl()
        Me.txtAnno = New DevExpress.XtraEditors.TextEdit()
        Me.lblData = New DevExpress.XtraEditors.LabelControl()
        Me.txtCliente = New DevExpress.XtraEditors.TextEdit()
        Me.lblCliente = New DevExpress.XtraEditors.LabelControl()
        Me.btnClienteRicerca = New DevExpress.XtraEditors.SimpleButton()
        Me.txtClienteDescrizione = New DevExpress.XtraEditors.TextEdit()
        Me.btnPagamentoRicerca = New DevExpress.XtraEditors.SimpleButton()
        Me.lblPagamentoTipo = New DevExpress.XtraEditors.LabelControl()
        Me.txtPagamento = New DevExpress.XtraEditors.TextEdit()
        Me.txtPagamentoDescrizione = New DevExpress.XtraEditors.TextEdit()
        Me.lblPartnumberElenco = New DevExpress.XtraEditors.LabelControl()
        Me.lblNote = New DevExpress.XtraEditors.LabelControl()
        Me.txtNote = New DevExpress.XtraEditors.TextEdit()
        Me.txtId_sys = New DevExpress.XtraEditors.TextEdit()
        Me.lblRiferimentoCliente = New DevExpress.XtraEditors.LabelControl()
        Me.txtRiferimentoCliente = New DevExpress.XtraEditors.TextEdit()
        Me.lblDataRiferimento = New DevExpress.XtraEditors.LabelControl()
        Me.txtStato = New DevExpress.XtraEditors.TextEdit()
        Me.lblStato = New DevExpress.XtraEditors.LabelControl()
        Me.btnEvadiOrdine = New DevExpress.XtraEditors.SimpleButton()
        Me.devGridPartNumberClienti = New DevExpress.XtraGrid.GridControl()
        Me.devGridPartNumberClientiView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.lblTotale = New DevExpress.XtraEditors.LabelControl()
        Me.txtTotale = New DevExpress.XtraEditors.TextEdit()
        Me.txtQuantitaTotale = New DevExpress.XtraEditors.TextEdit()
        Me.lblQuantitaTotale = New DevExpress.XtraEditors.LabelControl()
        Me.popUpMenuPartnumber = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.txtData = New DevExpress.XtraEditors.DateEdit()
        Me.txtDataRiferimento = New DevExpress.XtraEditors.DateEdit()
        CType(Me.txtCodice.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bmToolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNumero.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAnno.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCliente.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtClienteDescrizione.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPagamento.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPagamentoDescrizione.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNote.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtId_sys.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRiferimentoCliente.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtStato.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.devGridPartNumberClienti, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.devGridPartNumberClientiView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotale.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtQuantitaTotale.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.popUpMenuPartnumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtData.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtData.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDataRiferimento.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDataRiferimento.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.barForm.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnNuovo), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSalva), New DevExpress.XtraBars.LinkPersistInfo(Me.btnElimina), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnStampa, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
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
        Me.bmToolbar.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.btnNuovo, Me.btnSalva, Me.btnElimina, Me.btnStampa, Me.barPartnumberElenco, Me.barPartnumberAssocia, Me.barPartnumberElimina, Me.barListinoPrezziPN})
        Me.bmToolbar.MaxItemId = 9
        '
        'barDockControlTop
        '
        Me.barDockControlTop.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.barDockControlTop.Appearance.Options.UseBackColor = True
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.barDockControlTop.Size = New System.Drawing.Size(842, 31)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 552)
        Me.barDockControlBottom.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.barDockControlBottom.Size = New System.Drawing.Size(842, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 31)
        Me.barDockControlLeft.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 521)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(842, 31)
        Me.barDockControlRight.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 521)
        '
        'barPartnumberElenco
        '
        Me.barPartnumberElenco.Caption = "Elenco Partnumber"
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
        'barListinoPrezziPN
        '
        Me.barListinoPrezziPN.Caption = "Listino Prezzi Partnumber"
        Me.barListinoPrezziPN.Glyph = CType(resources.GetObject("barListinoPrezziPN.Glyph"), System.Drawing.Image)
        Me.barListinoPrezziPN.Id = 8
        Me.barListinoPrezziPN.LargeGlyph = CType(resources.GetObject("barListinoPrezziPN.LargeGlyph"), System.Drawing.Image)
        Me.barListinoPrezziPN.Name = "barListinoPrezziPN"
        '
        'lblTitle
        '
        Me.lblTitle.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTitle.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.lblTitle.Appearance.Font = New System.Drawing.Font("Tahoma", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblTitle.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblTitle.Location = New System.Drawing.Point(619, 4)
        Me.lblTitle.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(211, 23)
        Me.lblTitle.TabIndex = 31
        Me.lblTitle.Text = "Gestione Ordini Clienti"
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
        'txtCliente
        '
        Me.txtCliente.Location = New System.Drawing.Point(415, 62)
        Me.txtCliente.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtCliente.Name = "txtCliente"
        Me.txtCliente.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtCliente.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCliente.Properties.Appearance.Options.UseBackColor = True
        Me.txtCliente.Properties.Appearance.Options.UseFont = True
        Me.txtCliente.Size = New System.Drawing.Size(79, 22)
        Me.txtCliente.TabIndex = 8
        '
        'lblCliente
        '
        Me.lblCliente.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCliente.Location = New System.Drawing.Point(415, 45)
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
        Me.btnClienteRicerca.Location = New System.Drawing.Point(500, 62)
        Me.btnClienteRicerca.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnClienteRicerca.Name = "btnClienteRicerca"
        Me.btnClienteRicerca.Size = New System.Drawing.Size(23, 22)
        Me.btnClienteRicerca.TabIndex = 10
        Me.btnClienteRicerca.TabStop = False
        '
        'txtClienteDescrizione
        '
        Me.txtClienteDescrizione.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtClienteDescrizione.Location = New System.Drawing.Point(529, 62)
        Me.txtClienteDescrizione.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtClienteDescrizione.Name = "txtClienteDescrizione"
        Me.txtClienteDescrizione.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.txtClienteDescrizione.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtClienteDescrizione.Properties.Appearance.Options.UseBackColor = True
        Me.txtClienteDescrizione.Properties.Appearance.Options.UseFont = True
        Me.txtClienteDescrizione.Properties.ReadOnly = True
        Me.txtClienteDescrizione.Size = New System.Drawing.Size(238, 22)
        Me.txtClienteDescrizione.TabIndex = 11
        Me.txtClienteDescrizione.TabStop = False
        '
        'btnPagamentoRicerca
        '
        Me.btnPagamentoRicerca.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnPagamentoRicerca.Image = CType(resources.GetObject("btnPagamentoRicerca.Image"), System.Drawing.Image)
        Me.btnPagamentoRicerca.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnPagamentoRicerca.Location = New System.Drawing.Point(500, 112)
        Me.btnPagamentoRicerca.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnPagamentoRicerca.Name = "btnPagamentoRicerca"
        Me.btnPagamentoRicerca.Size = New System.Drawing.Size(23, 22)
        Me.btnPagamentoRicerca.TabIndex = 20
        Me.btnPagamentoRicerca.TabStop = False
        '
        'lblPagamentoTipo
        '
        Me.lblPagamentoTipo.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPagamentoTipo.Location = New System.Drawing.Point(415, 95)
        Me.lblPagamentoTipo.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblPagamentoTipo.Name = "lblPagamentoTipo"
        Me.lblPagamentoTipo.Size = New System.Drawing.Size(66, 14)
        Me.lblPagamentoTipo.TabIndex = 18
        Me.lblPagamentoTipo.Text = "Pagamento:"
        '
        'txtPagamento
        '
        Me.txtPagamento.Location = New System.Drawing.Point(415, 112)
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
        Me.txtPagamentoDescrizione.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPagamentoDescrizione.Location = New System.Drawing.Point(529, 112)
        Me.txtPagamentoDescrizione.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtPagamentoDescrizione.Name = "txtPagamentoDescrizione"
        Me.txtPagamentoDescrizione.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.txtPagamentoDescrizione.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPagamentoDescrizione.Properties.Appearance.Options.UseBackColor = True
        Me.txtPagamentoDescrizione.Properties.Appearance.Options.UseFont = True
        Me.txtPagamentoDescrizione.Properties.ReadOnly = True
        Me.txtPagamentoDescrizione.Size = New System.Drawing.Size(300, 22)
        Me.txtPagamentoDescrizione.TabIndex = 21
        Me.txtPagamentoDescrizione.TabStop = False
        '
        'lblPartnumberElenco
        '
        Me.lblPartnumberElenco.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPartnumberElenco.Appearance.ForeColor = System.Drawing.Color.Maroon
        Me.lblPartnumberElenco.Location = New System.Drawing.Point(12, 234)
        Me.lblPartnumberElenco.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblPartnumberElenco.Name = "lblPartnumberElenco"
        Me.lblPartnumberElenco.Size = New System.Drawing.Size(96, 14)
        Me.lblPartnumberElenco.TabIndex = 22
        Me.lblPartnumberElenco.Text = "Lista Partnumber:"
        '
        'lblNote
        '
        Me.lblNote.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNote.Location = New System.Drawing.Point(11, 142)
        Me.lblNote.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblNote.Name = "lblNote"
        Me.lblNote.Size = New System.Drawing.Size(31, 14)
        Me.lblNote.TabIndex = 22
        Me.lblNote.Text = "Note:"
        '
        'txtNote
        '
        Me.txtNote.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNote.Location = New System.Drawing.Point(11, 159)
        Me.txtNote.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtNote.Name = "txtNote"
        Me.txtNote.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNote.Properties.Appearance.Options.UseFont = True
        Me.txtNote.Properties.Appearance.Options.UseTextOptions = True
        Me.txtNote.Properties.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        Me.txtNote.Properties.AutoHeight = False
        Me.txtNote.Size = New System.Drawing.Size(818, 51)
        Me.txtNote.TabIndex = 23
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
        'lblRiferimentoCliente
        '
        Me.lblRiferimentoCliente.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRiferimentoCliente.Location = New System.Drawing.Point(11, 95)
        Me.lblRiferimentoCliente.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblRiferimentoCliente.Name = "lblRiferimentoCliente"
        Me.lblRiferimentoCliente.Size = New System.Drawing.Size(107, 14)
        Me.lblRiferimentoCliente.TabIndex = 14
        Me.lblRiferimentoCliente.Text = "Riferimento Cliente:"
        '
        'txtRiferimentoCliente
        '
        Me.txtRiferimentoCliente.Location = New System.Drawing.Point(11, 112)
        Me.txtRiferimentoCliente.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtRiferimentoCliente.Name = "txtRiferimentoCliente"
        Me.txtRiferimentoCliente.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRiferimentoCliente.Properties.Appearance.Options.UseFont = True
        Me.txtRiferimentoCliente.Size = New System.Drawing.Size(282, 22)
        Me.txtRiferimentoCliente.TabIndex = 15
        '
        'lblDataRiferimento
        '
        Me.lblDataRiferimento.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDataRiferimento.Location = New System.Drawing.Point(299, 95)
        Me.lblDataRiferimento.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblDataRiferimento.Name = "lblDataRiferimento"
        Me.lblDataRiferimento.Size = New System.Drawing.Size(95, 14)
        Me.lblDataRiferimento.TabIndex = 16
        Me.lblDataRiferimento.Text = "Data Riferimento:"
        '
        'txtStato
        '
        Me.txtStato.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtStato.EditValue = ""
        Me.txtStato.Location = New System.Drawing.Point(773, 62)
        Me.txtStato.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtStato.Name = "txtStato"
        Me.txtStato.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.txtStato.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStato.Properties.Appearance.Options.UseBackColor = True
        Me.txtStato.Properties.Appearance.Options.UseFont = True
        Me.txtStato.Properties.Appearance.Options.UseTextOptions = True
        Me.txtStato.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtStato.Properties.MaxLength = 1
        Me.txtStato.Properties.ReadOnly = True
        Me.txtStato.Size = New System.Drawing.Size(56, 22)
        Me.txtStato.TabIndex = 13
        Me.txtStato.TabStop = False
        '
        'lblStato
        '
        Me.lblStato.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblStato.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStato.Location = New System.Drawing.Point(783, 45)
        Me.lblStato.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblStato.Name = "lblStato"
        Me.lblStato.Size = New System.Drawing.Size(34, 14)
        Me.lblStato.TabIndex = 12
        Me.lblStato.Text = "Stato:"
        '
        'btnEvadiOrdine
        '
        Me.btnEvadiOrdine.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEvadiOrdine.Location = New System.Drawing.Point(717, 220)
        Me.btnEvadiOrdine.Name = "btnEvadiOrdine"
        Me.btnEvadiOrdine.Size = New System.Drawing.Size(112, 23)
        Me.btnEvadiOrdine.TabIndex = 24
        Me.btnEvadiOrdine.TabStop = False
        Me.btnEvadiOrdine.Text = "Evadi Ordine"
        '
        'devGridPartNumberClienti
        '
        Me.devGridPartNumberClienti.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.devGridPartNumberClienti.Location = New System.Drawing.Point(12, 255)
        Me.devGridPartNumberClienti.MainView = Me.devGridPartNumberClientiView
        Me.devGridPartNumberClienti.Name = "devGridPartNumberClienti"
        Me.devGridPartNumberClienti.Size = New System.Drawing.Size(818, 243)
        Me.devGridPartNumberClienti.TabIndex = 23
        Me.devGridPartNumberClienti.TabStop = False
        Me.devGridPartNumberClienti.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.devGridPartNumberClientiView})
        '
        'devGridPartNumberClientiView
        '
        Me.devGridPartNumberClientiView.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.devGridPartNumberClientiView.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.devGridPartNumberClientiView.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.devGridPartNumberClientiView.Appearance.FilterPanel.Options.UseBackColor = True
        Me.devGridPartNumberClientiView.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.devGridPartNumberClientiView.Appearance.FixedLine.Options.UseBackColor = True
        Me.devGridPartNumberClientiView.Appearance.TopNewRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.devGridPartNumberClientiView.Appearance.TopNewRow.Options.UseBackColor = True
        Me.devGridPartNumberClientiView.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.None
        Me.devGridPartNumberClientiView.GridControl = Me.devGridPartNumberClienti
        Me.devGridPartNumberClientiView.Name = "devGridPartNumberClientiView"
        Me.devGridPartNumberClientiView.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.devGridPartNumberClientiView.OptionsView.ShowGroupPanel = False
        '
        'lblTotale
        '
        Me.lblTotale.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTotale.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotale.Appearance.ForeColor = System.Drawing.Color.Maroon
        Me.lblTotale.Location = New System.Drawing.Point(740, 505)
        Me.lblTotale.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblTotale.Name = "lblTotale"
        Me.lblTotale.Size = New System.Drawing.Size(79, 14)
        Me.lblTotale.TabIndex = 26
        Me.lblTotale.Text = "Totale Ordine:"
        '
        'txtTotale
        '
        Me.txtTotale.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTotale.Location = New System.Drawing.Point(740, 522)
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
        Me.txtQuantitaTotale.Location = New System.Drawing.Point(634, 522)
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
        Me.lblQuantitaTotale.Location = New System.Drawing.Point(634, 505)
        Me.lblQuantitaTotale.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblQuantitaTotale.Name = "lblQuantitaTotale"
        Me.lblQuantitaTotale.Size = New System.Drawing.Size(90, 14)
        Me.lblQuantitaTotale.TabIndex = 28
        Me.lblQuantitaTotale.Text = "Quantita Totale:"
        '
        'popUpMenuPartnumber
        '
        Me.popUpMenuPartnumber.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.barPartnumberElenco), New DevExpress.XtraBars.LinkPersistInfo(Me.barPartnumberAssocia), New DevExpress.XtraBars.LinkPersistInfo(Me.barListinoPrezziPN), New DevExpress.XtraBars.LinkPersistInfo(Me.barPartnumberElimina)})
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
        'txtDataRiferimento
        '
        Me.txtDataRiferimento.EditValue = Nothing
        Me.txtDataRiferimento.Location = New System.Drawing.Point(299, 112)
        Me.txtDataRiferimento.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtDataRiferimento.Name = "txtDataRiferimento"
        Me.txtDataRiferimento.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDataRiferimento.Properties.Appearance.Options.UseFont = True
        Me.txtDataRiferimento.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtDataRiferimento.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtDataRiferimento.Properties.Mask.EditMask = ""
        Me.txtDataRiferimento.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.None
        Me.txtDataRiferimento.Size = New System.Drawing.Size(110, 22)
        Me.txtDataRiferimento.TabIndex = 17
        '
        'frmClientiOrdini
        '
        Me.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Appearance.Options.UseBackColor = True
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(842, 552)
        Me.Controls.Add(Me.txtQuantitaTotale)
        Me.Controls.Add(Me.lblQuantitaTotale)
        Me.Controls.Add(Me.txtTotale)
        Me.Controls.Add(Me.lblTotale)
        Me.Controls.Add(Me.devGridPartNumberClienti)
        Me.Controls.Add(Me.btnEvadiOrdine)
        Me.Controls.Add(Me.txtStato)
        Me.Controls.Add(Me.lblStato)
        Me.Controls.Add(Me.lblDataRiferimento)
        Me.Controls.Add(Me.txtPagamentoDescrizione)
        Me.Controls.Add(Me.txtClienteDescrizione)
        Me.Controls.Add(Me.txtPagamento)
        Me.Controls.Add(Me.txtCliente)
        Me.Controls.Add(Me.lblPartnumberElenco)
        Me.Controls.Add(Me.lblPagamentoTipo)
        Me.Controls.Add(Me.lblCliente)
        Me.Controls.Add(Me.txtRiferimentoCliente)
        Me.Controls.Add(Me.lblRiferimentoCliente)
        Me.Controls.Add(Me.txtNote)
        Me.Controls.Add(Me.lblNote)
        Me.Controls.Add(Me.lblData)
        Me.Controls.Add(Me.txtAnno)
        Me.Controls.Add(Me.lblAnno)
        Me.Controls.Add(Me.txtNumero)
        Me.Controls.Add(Me.lblNumero)
        Me.Controls.Add(Me.btnPagamentoRicerca)
        Me.Controls.Add(Me.btnClienteRicerca)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.txtId_sys)
        Me.Controls.Add(Me.txtCodice)
        Me.Controls.Add(Me.lblCodice)
        Me.Controls.Add(Me.txtDataRiferimento)
        Me.Controls.Add(Me.txtData)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "frmClientiOrdini"
        Me.Text = "Ordine Cliente"
        CType(Me.txtCodice.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bmToolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNumero.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAnno.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCliente.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtClienteDescrizione.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPagamento.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPagamentoDescrizione.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNote.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtId_sys.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRiferimentoCliente.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtStato.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.devGridPartNumberClienti, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.devGridPartNumberClientiView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotale.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtQuantitaTotale.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.popUpMenuPartnumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtData.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtData.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDataRiferimento.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDataRiferimento.Properties, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents txtClienteDescrizione As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtPagamento As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtCliente As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblPagamentoTipo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblCliente As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblData As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtAnno As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblAnno As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtNumero As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblNumero As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnPagamentoRicerca As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnClienteRicerca As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lblPartnumberElenco As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtNote As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblNote As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtId_sys As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtRiferimentoCliente As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblRiferimentoCliente As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblDataRiferimento As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnEvadiOrdine As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtStato As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblStato As DevExpress.XtraEditors.LabelControl
    Private WithEvents devGridPartNumberClienti As DevExpress.XtraGrid.GridControl
    Private WithEvents devGridPartNumberClientiView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents txtTotale As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblTotale As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtQuantitaTotale As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblQuantitaTotale As DevExpress.XtraEditors.LabelControl
    Friend WithEvents barPartnumberElenco As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents popUpMenuPartnumber As DevExpress.XtraBars.PopupMenu
    Friend WithEvents barPartnumberAssocia As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barPartnumberElimina As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents txtDataRiferimento As DevExpress.XtraEditors.DateEdit
    Friend WithEvents txtData As DevExpress.XtraEditors.DateEdit
    Friend WithEvents barListinoPrezziPN As DevExpress.XtraBars.BarButtonItem
End Class
