<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMagazzinoAnagrafica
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMagazzinoAnagrafica))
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
        Me.barClientiAggiungi = New DevExpress.XtraBars.BarButtonItem()
        Me.barClientiElimina = New DevExpress.XtraBars.BarButtonItem()
        Me.BarListItem1 = New DevExpress.XtraBars.BarListItem()
        Me.BarButtonItem1 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem2 = New DevExpress.XtraBars.BarButtonItem()
        Me.barFornitoriAggiungi = New DevExpress.XtraBars.BarButtonItem()
        Me.barFornitoriElimina = New DevExpress.XtraBars.BarButtonItem()
        Me.lblTitle = New DevExpress.XtraEditors.LabelControl()
        Me.txtPrezzoAcquisto = New DevExpress.XtraEditors.TextEdit()
        Me.lblPrezzoAcquisto = New DevExpress.XtraEditors.LabelControl()
        Me.lblPartitaIva = New DevExpress.XtraEditors.LabelControl()
        Me.txtPrezzoVendita = New DevExpress.XtraEditors.TextEdit()
        Me.lblIndirizzo = New DevExpress.XtraEditors.LabelControl()
        Me.txtScortaMinima = New DevExpress.XtraEditors.TextEdit()
        Me.lblNote = New DevExpress.XtraEditors.LabelControl()
        Me.txtCodiceIva = New DevExpress.XtraEditors.TextEdit()
        Me.lblCodiceIva = New DevExpress.XtraEditors.LabelControl()
        Me.btnRicercaIva = New DevExpress.XtraEditors.SimpleButton()
        Me.txtDescrizioneIva = New DevExpress.XtraEditors.TextEdit()
        Me.btnRicercaUnitaMisura = New DevExpress.XtraEditors.SimpleButton()
        Me.lblUnitaMisura = New DevExpress.XtraEditors.LabelControl()
        Me.txtCodiceUnitaMisura = New DevExpress.XtraEditors.TextEdit()
        Me.txtDescrizioneUnitaMisura = New DevExpress.XtraEditors.TextEdit()
        Me.btnRicercaCategoria = New DevExpress.XtraEditors.SimpleButton()
        Me.lblCodiceCategoria = New DevExpress.XtraEditors.LabelControl()
        Me.txtCodiceCategoria = New DevExpress.XtraEditors.TextEdit()
        Me.txtDescrizioneCategoria = New DevExpress.XtraEditors.TextEdit()
        Me.txtNote = New DevExpress.XtraEditors.MemoEdit()
        Me.txtId_sys = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.txtDescrizione = New DevExpress.XtraEditors.TextEdit()
        Me.lblDisponibilità = New DevExpress.XtraEditors.LabelControl()
        Me.txtDisponibilità = New DevExpress.XtraEditors.TextEdit()
        Me.devGridClientiListino = New DevExpress.XtraGrid.GridControl()
        Me.devGridClientiListinoView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.lblClientiListino = New DevExpress.XtraEditors.LabelControl()
        Me.popupMenuClienti = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.popupMenuFornitori = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.lblFornitoriListino = New DevExpress.XtraEditors.LabelControl()
        Me.devGridFornitoriListino = New DevExpress.XtraGrid.GridControl()
        Me.devGridFornitoriListinoView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.btnDuplica = New DevExpress.XtraBars.BarButtonItem()
        CType(Me.txtCodice.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bmToolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPrezzoAcquisto.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPrezzoVendita.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtScortaMinima.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCodiceIva.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDescrizioneIva.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCodiceUnitaMisura.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDescrizioneUnitaMisura.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCodiceCategoria.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDescrizioneCategoria.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNote.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtId_sys.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDescrizione.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDisponibilità.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.devGridClientiListino, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.devGridClientiListinoView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.popupMenuClienti, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.popupMenuFornitori, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.devGridFornitoriListino, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.devGridFornitoriListinoView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblCodice
        '
        Me.lblCodice.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodice.Location = New System.Drawing.Point(61, 50)
        Me.lblCodice.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblCodice.Name = "lblCodice"
        Me.lblCodice.Size = New System.Drawing.Size(40, 14)
        Me.lblCodice.TabIndex = 0
        Me.lblCodice.Text = "Codice:"
        '
        'txtCodice
        '
        Me.txtCodice.Location = New System.Drawing.Point(107, 46)
        Me.txtCodice.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtCodice.Name = "txtCodice"
        Me.txtCodice.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtCodice.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodice.Properties.Appearance.Options.UseBackColor = True
        Me.txtCodice.Properties.Appearance.Options.UseFont = True
        Me.txtCodice.Size = New System.Drawing.Size(223, 22)
        Me.txtCodice.TabIndex = 1
        '
        'barForm
        '
        Me.barForm.BarName = "Tools"
        Me.barForm.DockCol = 0
        Me.barForm.DockRow = 0
        Me.barForm.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.barForm.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnNuovo), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSalva), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnDuplica, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(Me.btnElimina), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnStampa, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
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
        Me.bmToolbar.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.btnNuovo, Me.btnSalva, Me.btnElimina, Me.btnStampa, Me.barClientiAggiungi, Me.barClientiElimina, Me.BarListItem1, Me.BarButtonItem1, Me.BarButtonItem2, Me.barFornitoriAggiungi, Me.barFornitoriElimina, Me.btnDuplica})
        Me.bmToolbar.MaxItemId = 13
        '
        'barDockControlTop
        '
        Me.barDockControlTop.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.barDockControlTop.Appearance.Options.UseBackColor = True
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.barDockControlTop.Size = New System.Drawing.Size(1148, 31)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 688)
        Me.barDockControlBottom.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.barDockControlBottom.Size = New System.Drawing.Size(1148, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 31)
        Me.barDockControlLeft.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 657)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(1148, 31)
        Me.barDockControlRight.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 657)
        '
        'barClientiAggiungi
        '
        Me.barClientiAggiungi.Caption = "Aggiungi"
        Me.barClientiAggiungi.Glyph = CType(resources.GetObject("barClientiAggiungi.Glyph"), System.Drawing.Image)
        Me.barClientiAggiungi.Id = 5
        Me.barClientiAggiungi.LargeGlyph = CType(resources.GetObject("barClientiAggiungi.LargeGlyph"), System.Drawing.Image)
        Me.barClientiAggiungi.Name = "barClientiAggiungi"
        '
        'barClientiElimina
        '
        Me.barClientiElimina.Caption = "Elimina"
        Me.barClientiElimina.Glyph = CType(resources.GetObject("barClientiElimina.Glyph"), System.Drawing.Image)
        Me.barClientiElimina.Id = 6
        Me.barClientiElimina.LargeGlyph = CType(resources.GetObject("barClientiElimina.LargeGlyph"), System.Drawing.Image)
        Me.barClientiElimina.Name = "barClientiElimina"
        '
        'BarListItem1
        '
        Me.BarListItem1.Caption = "-"
        Me.BarListItem1.Id = 7
        Me.BarListItem1.Name = "BarListItem1"
        '
        'BarButtonItem1
        '
        Me.BarButtonItem1.Caption = "-"
        Me.BarButtonItem1.Id = 8
        Me.BarButtonItem1.Name = "BarButtonItem1"
        '
        'BarButtonItem2
        '
        Me.BarButtonItem2.Caption = "Stampa ciclo cliente"
        Me.BarButtonItem2.Id = 9
        Me.BarButtonItem2.Name = "BarButtonItem2"
        '
        'barFornitoriAggiungi
        '
        Me.barFornitoriAggiungi.Caption = "Aggiungi"
        Me.barFornitoriAggiungi.Glyph = CType(resources.GetObject("barFornitoriAggiungi.Glyph"), System.Drawing.Image)
        Me.barFornitoriAggiungi.Id = 10
        Me.barFornitoriAggiungi.LargeGlyph = CType(resources.GetObject("barFornitoriAggiungi.LargeGlyph"), System.Drawing.Image)
        Me.barFornitoriAggiungi.Name = "barFornitoriAggiungi"
        '
        'barFornitoriElimina
        '
        Me.barFornitoriElimina.Caption = "Elimina"
        Me.barFornitoriElimina.Glyph = CType(resources.GetObject("barFornitoriElimina.Glyph"), System.Drawing.Image)
        Me.barFornitoriElimina.Id = 11
        Me.barFornitoriElimina.LargeGlyph = CType(resources.GetObject("barFornitoriElimina.LargeGlyph"), System.Drawing.Image)
        Me.barFornitoriElimina.Name = "barFornitoriElimina"
        '
        'lblTitle
        '
        Me.lblTitle.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTitle.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.lblTitle.Appearance.Font = New System.Drawing.Font("Tahoma", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblTitle.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.lblTitle.Location = New System.Drawing.Point(946, 4)
        Me.lblTitle.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(190, 23)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = "Anagrafica Materiale"
        '
        'txtPrezzoAcquisto
        '
        Me.txtPrezzoAcquisto.Location = New System.Drawing.Point(107, 196)
        Me.txtPrezzoAcquisto.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtPrezzoAcquisto.Name = "txtPrezzoAcquisto"
        Me.txtPrezzoAcquisto.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrezzoAcquisto.Properties.Appearance.Options.UseFont = True
        Me.txtPrezzoAcquisto.Properties.Appearance.Options.UseTextOptions = True
        Me.txtPrezzoAcquisto.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtPrezzoAcquisto.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPrezzoAcquisto.Properties.Mask.EditMask = "n2"
        Me.txtPrezzoAcquisto.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtPrezzoAcquisto.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtPrezzoAcquisto.Properties.MaxLength = 16
        Me.txtPrezzoAcquisto.Size = New System.Drawing.Size(100, 22)
        Me.txtPrezzoAcquisto.TabIndex = 17
        '
        'lblPrezzoAcquisto
        '
        Me.lblPrezzoAcquisto.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPrezzoAcquisto.Location = New System.Drawing.Point(13, 199)
        Me.lblPrezzoAcquisto.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblPrezzoAcquisto.Name = "lblPrezzoAcquisto"
        Me.lblPrezzoAcquisto.Size = New System.Drawing.Size(88, 14)
        Me.lblPrezzoAcquisto.TabIndex = 16
        Me.lblPrezzoAcquisto.Text = "Prezzo acquisto:"
        '
        'lblPartitaIva
        '
        Me.lblPartitaIva.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPartitaIva.Location = New System.Drawing.Point(213, 199)
        Me.lblPartitaIva.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblPartitaIva.Name = "lblPartitaIva"
        Me.lblPartitaIva.Size = New System.Drawing.Size(85, 14)
        Me.lblPartitaIva.TabIndex = 18
        Me.lblPartitaIva.Text = "Prezzo Vendita:"
        '
        'txtPrezzoVendita
        '
        Me.txtPrezzoVendita.Location = New System.Drawing.Point(304, 196)
        Me.txtPrezzoVendita.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtPrezzoVendita.Name = "txtPrezzoVendita"
        Me.txtPrezzoVendita.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrezzoVendita.Properties.Appearance.Options.UseFont = True
        Me.txtPrezzoVendita.Properties.Appearance.Options.UseTextOptions = True
        Me.txtPrezzoVendita.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtPrezzoVendita.Properties.Mask.EditMask = "n2"
        Me.txtPrezzoVendita.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtPrezzoVendita.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtPrezzoVendita.Properties.MaxLength = 11
        Me.txtPrezzoVendita.Size = New System.Drawing.Size(100, 22)
        Me.txtPrezzoVendita.TabIndex = 19
        '
        'lblIndirizzo
        '
        Me.lblIndirizzo.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIndirizzo.Location = New System.Drawing.Point(410, 199)
        Me.lblIndirizzo.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblIndirizzo.Name = "lblIndirizzo"
        Me.lblIndirizzo.Size = New System.Drawing.Size(80, 14)
        Me.lblIndirizzo.TabIndex = 20
        Me.lblIndirizzo.Text = "Scorta minima:"
        '
        'txtScortaMinima
        '
        Me.txtScortaMinima.Location = New System.Drawing.Point(496, 196)
        Me.txtScortaMinima.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtScortaMinima.Name = "txtScortaMinima"
        Me.txtScortaMinima.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtScortaMinima.Properties.Appearance.Options.UseFont = True
        Me.txtScortaMinima.Properties.Appearance.Options.UseTextOptions = True
        Me.txtScortaMinima.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtScortaMinima.Properties.Mask.EditMask = "n0"
        Me.txtScortaMinima.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtScortaMinima.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtScortaMinima.Properties.MaxLength = 45
        Me.txtScortaMinima.Size = New System.Drawing.Size(100, 22)
        Me.txtScortaMinima.TabIndex = 21
        '
        'lblNote
        '
        Me.lblNote.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNote.Location = New System.Drawing.Point(70, 226)
        Me.lblNote.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblNote.Name = "lblNote"
        Me.lblNote.Size = New System.Drawing.Size(31, 14)
        Me.lblNote.TabIndex = 24
        Me.lblNote.Text = "Note:"
        '
        'txtCodiceIva
        '
        Me.txtCodiceIva.Location = New System.Drawing.Point(107, 136)
        Me.txtCodiceIva.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtCodiceIva.Name = "txtCodiceIva"
        Me.txtCodiceIva.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtCodiceIva.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodiceIva.Properties.Appearance.Options.UseBackColor = True
        Me.txtCodiceIva.Properties.Appearance.Options.UseFont = True
        Me.txtCodiceIva.Size = New System.Drawing.Size(79, 22)
        Me.txtCodiceIva.TabIndex = 9
        '
        'lblCodiceIva
        '
        Me.lblCodiceIva.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodiceIva.Location = New System.Drawing.Point(81, 139)
        Me.lblCodiceIva.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblCodiceIva.Name = "lblCodiceIva"
        Me.lblCodiceIva.Size = New System.Drawing.Size(20, 14)
        Me.lblCodiceIva.TabIndex = 8
        Me.lblCodiceIva.Text = "Iva:"
        '
        'btnRicercaIva
        '
        Me.btnRicercaIva.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnRicercaIva.Image = CType(resources.GetObject("btnRicercaIva.Image"), System.Drawing.Image)
        Me.btnRicercaIva.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnRicercaIva.Location = New System.Drawing.Point(193, 136)
        Me.btnRicercaIva.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnRicercaIva.Name = "btnRicercaIva"
        Me.btnRicercaIva.Size = New System.Drawing.Size(23, 22)
        Me.btnRicercaIva.TabIndex = 10
        '
        'txtDescrizioneIva
        '
        Me.txtDescrizioneIva.Location = New System.Drawing.Point(222, 136)
        Me.txtDescrizioneIva.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtDescrizioneIva.Name = "txtDescrizioneIva"
        Me.txtDescrizioneIva.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.txtDescrizioneIva.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescrizioneIva.Properties.Appearance.Options.UseBackColor = True
        Me.txtDescrizioneIva.Properties.Appearance.Options.UseFont = True
        Me.txtDescrizioneIva.Properties.ReadOnly = True
        Me.txtDescrizioneIva.Size = New System.Drawing.Size(550, 22)
        Me.txtDescrizioneIva.TabIndex = 11
        Me.txtDescrizioneIva.TabStop = False
        '
        'btnRicercaUnitaMisura
        '
        Me.btnRicercaUnitaMisura.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnRicercaUnitaMisura.Image = CType(resources.GetObject("btnRicercaUnitaMisura.Image"), System.Drawing.Image)
        Me.btnRicercaUnitaMisura.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnRicercaUnitaMisura.Location = New System.Drawing.Point(193, 166)
        Me.btnRicercaUnitaMisura.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnRicercaUnitaMisura.Name = "btnRicercaUnitaMisura"
        Me.btnRicercaUnitaMisura.Size = New System.Drawing.Size(23, 22)
        Me.btnRicercaUnitaMisura.TabIndex = 14
        '
        'lblUnitaMisura
        '
        Me.lblUnitaMisura.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUnitaMisura.Location = New System.Drawing.Point(18, 170)
        Me.lblUnitaMisura.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblUnitaMisura.Name = "lblUnitaMisura"
        Me.lblUnitaMisura.Size = New System.Drawing.Size(83, 14)
        Me.lblUnitaMisura.TabIndex = 12
        Me.lblUnitaMisura.Text = "Unità di misura:"
        '
        'txtCodiceUnitaMisura
        '
        Me.txtCodiceUnitaMisura.Location = New System.Drawing.Point(107, 166)
        Me.txtCodiceUnitaMisura.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtCodiceUnitaMisura.Name = "txtCodiceUnitaMisura"
        Me.txtCodiceUnitaMisura.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtCodiceUnitaMisura.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodiceUnitaMisura.Properties.Appearance.Options.UseBackColor = True
        Me.txtCodiceUnitaMisura.Properties.Appearance.Options.UseFont = True
        Me.txtCodiceUnitaMisura.Size = New System.Drawing.Size(79, 22)
        Me.txtCodiceUnitaMisura.TabIndex = 13
        '
        'txtDescrizioneUnitaMisura
        '
        Me.txtDescrizioneUnitaMisura.Location = New System.Drawing.Point(222, 166)
        Me.txtDescrizioneUnitaMisura.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtDescrizioneUnitaMisura.Name = "txtDescrizioneUnitaMisura"
        Me.txtDescrizioneUnitaMisura.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.txtDescrizioneUnitaMisura.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescrizioneUnitaMisura.Properties.Appearance.Options.UseBackColor = True
        Me.txtDescrizioneUnitaMisura.Properties.Appearance.Options.UseFont = True
        Me.txtDescrizioneUnitaMisura.Properties.ReadOnly = True
        Me.txtDescrizioneUnitaMisura.Size = New System.Drawing.Size(550, 22)
        Me.txtDescrizioneUnitaMisura.TabIndex = 15
        Me.txtDescrizioneUnitaMisura.TabStop = False
        '
        'btnRicercaCategoria
        '
        Me.btnRicercaCategoria.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnRicercaCategoria.Image = CType(resources.GetObject("btnRicercaCategoria.Image"), System.Drawing.Image)
        Me.btnRicercaCategoria.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnRicercaCategoria.Location = New System.Drawing.Point(193, 106)
        Me.btnRicercaCategoria.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnRicercaCategoria.Name = "btnRicercaCategoria"
        Me.btnRicercaCategoria.Size = New System.Drawing.Size(23, 22)
        Me.btnRicercaCategoria.TabIndex = 6
        '
        'lblCodiceCategoria
        '
        Me.lblCodiceCategoria.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodiceCategoria.Location = New System.Drawing.Point(46, 110)
        Me.lblCodiceCategoria.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblCodiceCategoria.Name = "lblCodiceCategoria"
        Me.lblCodiceCategoria.Size = New System.Drawing.Size(55, 14)
        Me.lblCodiceCategoria.TabIndex = 4
        Me.lblCodiceCategoria.Text = "Categoria:"
        '
        'txtCodiceCategoria
        '
        Me.txtCodiceCategoria.Location = New System.Drawing.Point(107, 106)
        Me.txtCodiceCategoria.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtCodiceCategoria.Name = "txtCodiceCategoria"
        Me.txtCodiceCategoria.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtCodiceCategoria.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodiceCategoria.Properties.Appearance.Options.UseBackColor = True
        Me.txtCodiceCategoria.Properties.Appearance.Options.UseFont = True
        Me.txtCodiceCategoria.Size = New System.Drawing.Size(79, 22)
        Me.txtCodiceCategoria.TabIndex = 5
        '
        'txtDescrizioneCategoria
        '
        Me.txtDescrizioneCategoria.Location = New System.Drawing.Point(222, 106)
        Me.txtDescrizioneCategoria.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtDescrizioneCategoria.Name = "txtDescrizioneCategoria"
        Me.txtDescrizioneCategoria.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.txtDescrizioneCategoria.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescrizioneCategoria.Properties.Appearance.Options.UseBackColor = True
        Me.txtDescrizioneCategoria.Properties.Appearance.Options.UseFont = True
        Me.txtDescrizioneCategoria.Properties.ReadOnly = True
        Me.txtDescrizioneCategoria.Size = New System.Drawing.Size(550, 22)
        Me.txtDescrizioneCategoria.TabIndex = 7
        Me.txtDescrizioneCategoria.TabStop = False
        '
        'txtNote
        '
        Me.txtNote.Location = New System.Drawing.Point(107, 226)
        Me.txtNote.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtNote.Name = "txtNote"
        Me.txtNote.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNote.Properties.Appearance.Options.UseFont = True
        Me.txtNote.Properties.MaxLength = 45
        Me.txtNote.Size = New System.Drawing.Size(1000, 79)
        Me.txtNote.TabIndex = 25
        Me.txtNote.UseOptimizedRendering = True
        '
        'txtId_sys
        '
        Me.txtId_sys.Location = New System.Drawing.Point(617, 47)
        Me.txtId_sys.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtId_sys.Name = "txtId_sys"
        Me.txtId_sys.Properties.Appearance.BackColor = System.Drawing.Color.Silver
        Me.txtId_sys.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtId_sys.Properties.Appearance.Options.UseBackColor = True
        Me.txtId_sys.Properties.Appearance.Options.UseFont = True
        Me.txtId_sys.Properties.ReadOnly = True
        Me.txtId_sys.Size = New System.Drawing.Size(47, 22)
        Me.txtId_sys.TabIndex = 26
        Me.txtId_sys.Visible = False
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.Location = New System.Drawing.Point(37, 79)
        Me.LabelControl1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(64, 14)
        Me.LabelControl1.TabIndex = 2
        Me.LabelControl1.Text = "Descrizione:"
        '
        'txtDescrizione
        '
        Me.txtDescrizione.Location = New System.Drawing.Point(107, 76)
        Me.txtDescrizione.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtDescrizione.Name = "txtDescrizione"
        Me.txtDescrizione.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtDescrizione.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescrizione.Properties.Appearance.Options.UseBackColor = True
        Me.txtDescrizione.Properties.Appearance.Options.UseFont = True
        Me.txtDescrizione.Size = New System.Drawing.Size(665, 22)
        Me.txtDescrizione.TabIndex = 3
        '
        'lblDisponibilità
        '
        Me.lblDisponibilità.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDisponibilità.Location = New System.Drawing.Point(604, 199)
        Me.lblDisponibilità.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblDisponibilità.Name = "lblDisponibilità"
        Me.lblDisponibilità.Size = New System.Drawing.Size(62, 14)
        Me.lblDisponibilità.TabIndex = 22
        Me.lblDisponibilità.Text = "Disponibilità"
        '
        'txtDisponibilità
        '
        Me.txtDisponibilità.Location = New System.Drawing.Point(672, 196)
        Me.txtDisponibilità.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtDisponibilità.Name = "txtDisponibilità"
        Me.txtDisponibilità.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.txtDisponibilità.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDisponibilità.Properties.Appearance.Options.UseBackColor = True
        Me.txtDisponibilità.Properties.Appearance.Options.UseFont = True
        Me.txtDisponibilità.Properties.Appearance.Options.UseTextOptions = True
        Me.txtDisponibilità.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtDisponibilità.Properties.Mask.EditMask = "n0"
        Me.txtDisponibilità.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtDisponibilità.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtDisponibilità.Properties.MaxLength = 45
        Me.txtDisponibilità.Properties.ReadOnly = True
        Me.txtDisponibilità.Size = New System.Drawing.Size(100, 22)
        Me.txtDisponibilità.TabIndex = 23
        '
        'devGridClientiListino
        '
        Me.devGridClientiListino.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.devGridClientiListino.Location = New System.Drawing.Point(107, 333)
        Me.devGridClientiListino.MainView = Me.devGridClientiListinoView
        Me.devGridClientiListino.Name = "devGridClientiListino"
        Me.devGridClientiListino.Size = New System.Drawing.Size(490, 329)
        Me.devGridClientiListino.TabIndex = 77
        Me.devGridClientiListino.TabStop = False
        Me.devGridClientiListino.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.devGridClientiListinoView})
        '
        'devGridClientiListinoView
        '
        Me.devGridClientiListinoView.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.devGridClientiListinoView.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.devGridClientiListinoView.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.devGridClientiListinoView.Appearance.FilterPanel.Options.UseBackColor = True
        Me.devGridClientiListinoView.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.devGridClientiListinoView.Appearance.FixedLine.Options.UseBackColor = True
        Me.devGridClientiListinoView.Appearance.TopNewRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.devGridClientiListinoView.Appearance.TopNewRow.Options.UseBackColor = True
        Me.devGridClientiListinoView.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.None
        Me.devGridClientiListinoView.GridControl = Me.devGridClientiListino
        Me.devGridClientiListinoView.Name = "devGridClientiListinoView"
        Me.devGridClientiListinoView.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.devGridClientiListinoView.OptionsView.ShowGroupPanel = False
        '
        'lblClientiListino
        '
        Me.lblClientiListino.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblClientiListino.Appearance.ForeColor = System.Drawing.Color.Maroon
        Me.lblClientiListino.Location = New System.Drawing.Point(107, 316)
        Me.lblClientiListino.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblClientiListino.Name = "lblClientiListino"
        Me.lblClientiListino.Size = New System.Drawing.Size(75, 14)
        Me.lblClientiListino.TabIndex = 76
        Me.lblClientiListino.Text = "Clienti/Listino:"
        '
        'popupMenuClienti
        '
        Me.popupMenuClienti.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.barClientiAggiungi), New DevExpress.XtraBars.LinkPersistInfo(Me.barClientiElimina)})
        Me.popupMenuClienti.Manager = Me.bmToolbar
        Me.popupMenuClienti.Name = "popupMenuClienti"
        '
        'popupMenuFornitori
        '
        Me.popupMenuFornitori.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.barFornitoriAggiungi), New DevExpress.XtraBars.LinkPersistInfo(Me.barFornitoriElimina)})
        Me.popupMenuFornitori.Manager = Me.bmToolbar
        Me.popupMenuFornitori.Name = "popupMenuFornitori"
        '
        'lblFornitoriListino
        '
        Me.lblFornitoriListino.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFornitoriListino.Appearance.ForeColor = System.Drawing.Color.Maroon
        Me.lblFornitoriListino.Location = New System.Drawing.Point(617, 316)
        Me.lblFornitoriListino.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblFornitoriListino.Name = "lblFornitoriListino"
        Me.lblFornitoriListino.Size = New System.Drawing.Size(87, 14)
        Me.lblFornitoriListino.TabIndex = 76
        Me.lblFornitoriListino.Text = "Fornitori/Listino:"
        '
        'devGridFornitoriListino
        '
        Me.devGridFornitoriListino.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.devGridFornitoriListino.Location = New System.Drawing.Point(617, 333)
        Me.devGridFornitoriListino.MainView = Me.devGridFornitoriListinoView
        Me.devGridFornitoriListino.Name = "devGridFornitoriListino"
        Me.devGridFornitoriListino.Size = New System.Drawing.Size(490, 329)
        Me.devGridFornitoriListino.TabIndex = 77
        Me.devGridFornitoriListino.TabStop = False
        Me.devGridFornitoriListino.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.devGridFornitoriListinoView})
        '
        'devGridFornitoriListinoView
        '
        Me.devGridFornitoriListinoView.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.devGridFornitoriListinoView.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.devGridFornitoriListinoView.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.devGridFornitoriListinoView.Appearance.FilterPanel.Options.UseBackColor = True
        Me.devGridFornitoriListinoView.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.devGridFornitoriListinoView.Appearance.FixedLine.Options.UseBackColor = True
        Me.devGridFornitoriListinoView.Appearance.TopNewRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.devGridFornitoriListinoView.Appearance.TopNewRow.Options.UseBackColor = True
        Me.devGridFornitoriListinoView.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.None
        Me.devGridFornitoriListinoView.GridControl = Me.devGridFornitoriListino
        Me.devGridFornitoriListinoView.Name = "devGridFornitoriListinoView"
        Me.devGridFornitoriListinoView.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.devGridFornitoriListinoView.OptionsView.ShowGroupPanel = False
        '
        'btnDuplica
        '
        Me.btnDuplica.Caption = "&Duplica"
        Me.btnDuplica.Glyph = CType(resources.GetObject("btnDuplica.Glyph"), System.Drawing.Image)
        Me.btnDuplica.Id = 12
        Me.btnDuplica.LargeGlyph = CType(resources.GetObject("btnDuplica.LargeGlyph"), System.Drawing.Image)
        Me.btnDuplica.Name = "btnDuplica"
        '
        'frmMagazzinoAnagrafica
        '
        Me.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Appearance.Options.UseBackColor = True
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1148, 688)
        Me.Controls.Add(Me.devGridFornitoriListino)
        Me.Controls.Add(Me.lblFornitoriListino)
        Me.Controls.Add(Me.devGridClientiListino)
        Me.Controls.Add(Me.lblClientiListino)
        Me.Controls.Add(Me.txtId_sys)
        Me.Controls.Add(Me.txtDescrizioneCategoria)
        Me.Controls.Add(Me.txtDescrizioneUnitaMisura)
        Me.Controls.Add(Me.txtDescrizioneIva)
        Me.Controls.Add(Me.txtCodiceCategoria)
        Me.Controls.Add(Me.txtCodiceUnitaMisura)
        Me.Controls.Add(Me.txtCodiceIva)
        Me.Controls.Add(Me.lblCodiceCategoria)
        Me.Controls.Add(Me.lblUnitaMisura)
        Me.Controls.Add(Me.lblCodiceIva)
        Me.Controls.Add(Me.btnRicercaCategoria)
        Me.Controls.Add(Me.btnRicercaUnitaMisura)
        Me.Controls.Add(Me.btnRicercaIva)
        Me.Controls.Add(Me.lblNote)
        Me.Controls.Add(Me.txtPrezzoVendita)
        Me.Controls.Add(Me.txtDisponibilità)
        Me.Controls.Add(Me.txtScortaMinima)
        Me.Controls.Add(Me.lblDisponibilità)
        Me.Controls.Add(Me.txtPrezzoAcquisto)
        Me.Controls.Add(Me.lblIndirizzo)
        Me.Controls.Add(Me.lblPartitaIva)
        Me.Controls.Add(Me.lblPrezzoAcquisto)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.txtDescrizione)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.txtCodice)
        Me.Controls.Add(Me.lblCodice)
        Me.Controls.Add(Me.txtNote)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "frmMagazzinoAnagrafica"
        Me.Text = "Anagrafica Materiale"
        CType(Me.txtCodice.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bmToolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPrezzoAcquisto.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPrezzoVendita.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtScortaMinima.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCodiceIva.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescrizioneIva.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCodiceUnitaMisura.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescrizioneUnitaMisura.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCodiceCategoria.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescrizioneCategoria.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNote.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtId_sys.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescrizione.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDisponibilità.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.devGridClientiListino, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.devGridClientiListinoView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.popupMenuClienti, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.popupMenuFornitori, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.devGridFornitoriListino, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.devGridFornitoriListinoView, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents txtPrezzoVendita As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtScortaMinima As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtPrezzoAcquisto As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblIndirizzo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblPartitaIva As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblPrezzoAcquisto As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtDescrizioneCategoria As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtDescrizioneUnitaMisura As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtDescrizioneIva As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtCodiceCategoria As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtCodiceUnitaMisura As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtCodiceIva As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblCodiceCategoria As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblUnitaMisura As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblCodiceIva As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnRicercaCategoria As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnRicercaUnitaMisura As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnRicercaIva As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lblNote As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtNote As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents txtId_sys As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtDescrizione As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtDisponibilità As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblDisponibilità As DevExpress.XtraEditors.LabelControl
    Private WithEvents devGridClientiListino As DevExpress.XtraGrid.GridControl
    Private WithEvents devGridClientiListinoView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents lblClientiListino As DevExpress.XtraEditors.LabelControl
    Friend WithEvents popupMenuClienti As DevExpress.XtraBars.PopupMenu
    Friend WithEvents barClientiAggiungi As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barClientiElimina As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarListItem1 As DevExpress.XtraBars.BarListItem
    Friend WithEvents BarButtonItem1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem2 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barFornitoriAggiungi As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barFornitoriElimina As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents popupMenuFornitori As DevExpress.XtraBars.PopupMenu
    Private WithEvents devGridFornitoriListino As DevExpress.XtraGrid.GridControl
    Private WithEvents devGridFornitoriListinoView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents lblFornitoriListino As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnDuplica As DevExpress.XtraBars.BarButtonItem

End Class
