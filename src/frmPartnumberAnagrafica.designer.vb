Partial Class frmPartnumberAnagrafica
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPartnumberAnagrafica))
        Me.lblCodice = New DevExpress.XtraEditors.LabelControl()
        Me.txtCodice = New DevExpress.XtraEditors.TextEdit()
        Me.barForm = New DevExpress.XtraBars.Bar()
        Me.btnNuovo = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSalva = New DevExpress.XtraBars.BarButtonItem()
        Me.btnElimina = New DevExpress.XtraBars.BarButtonItem()
        Me.btnDuplica = New DevExpress.XtraBars.BarButtonItem()
        Me.btnStampa = New DevExpress.XtraBars.BarButtonItem()
        Me.bmToolbar = New DevExpress.XtraBars.BarManager(Me.components)
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.barClientiAggiungi = New DevExpress.XtraBars.BarButtonItem()
        Me.barClientiElimina = New DevExpress.XtraBars.BarButtonItem()
        Me.barAggiungiNormative = New DevExpress.XtraBars.BarButtonItem()
        Me.barAggiungiNormativa = New DevExpress.XtraBars.BarButtonItem()
        Me.barPortaSopraNormative = New DevExpress.XtraBars.BarButtonItem()
        Me.barPortaSottoNormative = New DevExpress.XtraBars.BarButtonItem()
        Me.barEliminaNormative = New DevExpress.XtraBars.BarButtonItem()
        Me.barCopiaNormative = New DevExpress.XtraBars.BarButtonItem()
        Me.barIncollaNormative = New DevExpress.XtraBars.BarButtonItem()
        Me.btnAssociaMateriale = New DevExpress.XtraBars.BarButtonItem()
        Me.btnEliminaMateriale = New DevExpress.XtraBars.BarButtonItem()
        Me.btnStampaCiclo = New DevExpress.XtraBars.BarButtonItem()
        Me.lblTitle = New DevExpress.XtraEditors.LabelControl()
        Me.txtPartNumber = New DevExpress.XtraEditors.TextEdit()
        Me.lblPartNumber = New DevExpress.XtraEditors.LabelControl()
        Me.lblDataCreazione = New DevExpress.XtraEditors.LabelControl()
        Me.txtDataCreazione = New DevExpress.XtraEditors.TextEdit()
        Me.txtRevisione = New DevExpress.XtraEditors.TextEdit()
        Me.lblRevisione = New DevExpress.XtraEditors.LabelControl()
        Me.txtUmt = New DevExpress.XtraEditors.TextEdit()
        Me.lblUmt = New DevExpress.XtraEditors.LabelControl()
        Me.btnUmtRicerca = New DevExpress.XtraEditors.SimpleButton()
        Me.txtUmtDescrizione = New DevExpress.XtraEditors.TextEdit()
        Me.btnUmgRicerca = New DevExpress.XtraEditors.SimpleButton()
        Me.lblPagamentoTipo = New DevExpress.XtraEditors.LabelControl()
        Me.txtUmg = New DevExpress.XtraEditors.TextEdit()
        Me.txtUmgDescrizione = New DevExpress.XtraEditors.TextEdit()
        Me.lblClientiListino = New DevExpress.XtraEditors.LabelControl()
        Me.txtId_sys = New DevExpress.XtraEditors.TextEdit()
        Me.lblDescrizione = New DevExpress.XtraEditors.LabelControl()
        Me.txtDescrizione = New DevExpress.XtraEditors.TextEdit()
        Me.lblCatPartnumber = New DevExpress.XtraEditors.LabelControl()
        Me.txtCatPartNumberDescrizione = New DevExpress.XtraEditors.TextEdit()
        Me.btnCatPartNumberRicerca = New DevExpress.XtraEditors.SimpleButton()
        Me.txtCatPartNumber = New DevExpress.XtraEditors.TextEdit()
        Me.txtMinimoScorta = New DevExpress.XtraEditors.TextEdit()
        Me.lblMinimoScorta = New DevExpress.XtraEditors.LabelControl()
        Me.txtLeadTime = New DevExpress.XtraEditors.TextEdit()
        Me.lblLeadTime = New DevExpress.XtraEditors.LabelControl()
        Me.txtUdmDimensione_A = New DevExpress.XtraEditors.TextEdit()
        Me.lblUdmA = New DevExpress.XtraEditors.LabelControl()
        Me.txtUdmDimensione_B = New DevExpress.XtraEditors.TextEdit()
        Me.lblUdmB = New DevExpress.XtraEditors.LabelControl()
        Me.txtUdmDimensione_C = New DevExpress.XtraEditors.TextEdit()
        Me.lblUdmC = New DevExpress.XtraEditors.LabelControl()
        Me.txtUdmCodice_C = New DevExpress.XtraEditors.TextEdit()
        Me.txtUdmCodice_B = New DevExpress.XtraEditors.TextEdit()
        Me.txtUdmCodice_A = New DevExpress.XtraEditors.TextEdit()
        Me.txtUdmDescrizione_A = New DevExpress.XtraEditors.TextEdit()
        Me.btnUdmRicerca_A = New DevExpress.XtraEditors.SimpleButton()
        Me.txtUdmDescrizione_B = New DevExpress.XtraEditors.TextEdit()
        Me.btnUdmRicerca_B = New DevExpress.XtraEditors.SimpleButton()
        Me.txtUdmDescrizione_C = New DevExpress.XtraEditors.TextEdit()
        Me.btnUdmRicerca_C = New DevExpress.XtraEditors.SimpleButton()
        Me.txtZone = New DevExpress.XtraEditors.TextEdit()
        Me.txtFori = New DevExpress.XtraEditors.TextEdit()
        Me.txtNmc = New DevExpress.XtraEditors.TextEdit()
        Me.txtOma = New DevExpress.XtraEditors.TextEdit()
        Me.lblDifficolta = New DevExpress.XtraEditors.LabelControl()
        Me.lblZone = New DevExpress.XtraEditors.LabelControl()
        Me.lblFori = New DevExpress.XtraEditors.LabelControl()
        Me.lblNmc = New DevExpress.XtraEditors.LabelControl()
        Me.lblOma = New DevExpress.XtraEditors.LabelControl()
        Me.chekFuoriStandard = New DevExpress.XtraEditors.CheckEdit()
        Me.txtTipoParteDescrizione = New DevExpress.XtraEditors.TextEdit()
        Me.txtTipoParte = New DevExpress.XtraEditors.TextEdit()
        Me.lblTipoParte = New DevExpress.XtraEditors.LabelControl()
        Me.btnTipoParteRicerca = New DevExpress.XtraEditors.SimpleButton()
        Me.txtProgrammaDescrizione = New DevExpress.XtraEditors.TextEdit()
        Me.txtProgramma = New DevExpress.XtraEditors.TextEdit()
        Me.lblProgramma = New DevExpress.XtraEditors.LabelControl()
        Me.btnProgrammaRicerca = New DevExpress.XtraEditors.SimpleButton()
        Me.txtMateriale = New DevExpress.XtraEditors.TextEdit()
        Me.lblMateriale = New DevExpress.XtraEditors.LabelControl()
        Me.txtSpecifica = New DevExpress.XtraEditors.TextEdit()
        Me.lblSpecifica = New DevExpress.XtraEditors.LabelControl()
        Me.txtDurezza = New DevExpress.XtraEditors.TextEdit()
        Me.lblDurezza = New DevExpress.XtraEditors.LabelControl()
        Me.txtNote = New DevExpress.XtraEditors.TextEdit()
        Me.lblNote = New DevExpress.XtraEditors.LabelControl()
        Me.txtTargetVelnetra = New DevExpress.XtraEditors.TextEdit()
        Me.lblTargetVelnetra = New DevExpress.XtraEditors.LabelControl()
        Me.txtClientePrincipaleDerscrizione = New DevExpress.XtraEditors.TextEdit()
        Me.txtClientePrincipale = New DevExpress.XtraEditors.TextEdit()
        Me.lblClientePrincipale = New DevExpress.XtraEditors.LabelControl()
        Me.btnClientePrincipaleRicerca = New DevExpress.XtraEditors.SimpleButton()
        Me.chekCicloFuoriStandard = New DevExpress.XtraEditors.CheckEdit()
        Me.cmbDifficolta = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.devGridClientiListino = New DevExpress.XtraGrid.GridControl()
        Me.devGridClientiListinoView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.devGridNormative = New DevExpress.XtraGrid.GridControl()
        Me.devGridNormativeView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.lblNormative = New DevExpress.XtraEditors.LabelControl()
        Me.popUpMenuClienti = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.popUpMenuNormative = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.btnPortaSotto = New DevExpress.XtraEditors.SimpleButton()
        Me.btnPortaSopra = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.txtCodice.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bmToolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPartNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDataCreazione.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRevisione.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUmt.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUmtDescrizione.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUmg.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUmgDescrizione.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtId_sys.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDescrizione.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCatPartNumberDescrizione.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCatPartNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMinimoScorta.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLeadTime.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUdmDimensione_A.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUdmDimensione_B.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUdmDimensione_C.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUdmCodice_C.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUdmCodice_B.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUdmCodice_A.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUdmDescrizione_A.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUdmDescrizione_B.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUdmDescrizione_C.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtZone.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFori.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNmc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOma.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chekFuoriStandard.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTipoParteDescrizione.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTipoParte.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtProgrammaDescrizione.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtProgramma.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMateriale.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSpecifica.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDurezza.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNote.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTargetVelnetra.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtClientePrincipaleDerscrizione.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtClientePrincipale.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chekCicloFuoriStandard.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbDifficolta.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.devGridClientiListino, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.devGridClientiListinoView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.devGridNormative, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.devGridNormativeView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.popUpMenuClienti, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.popUpMenuNormative, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblCodice
        '
        Me.lblCodice.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodice.Location = New System.Drawing.Point(15, 39)
        Me.lblCodice.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblCodice.Name = "lblCodice"
        Me.lblCodice.Size = New System.Drawing.Size(16, 14)
        Me.lblCodice.TabIndex = 0
        Me.lblCodice.Text = "ID:"
        '
        'txtCodice
        '
        Me.txtCodice.Location = New System.Drawing.Point(12, 56)
        Me.txtCodice.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtCodice.Name = "txtCodice"
        Me.txtCodice.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.txtCodice.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodice.Properties.Appearance.Options.UseBackColor = True
        Me.txtCodice.Properties.Appearance.Options.UseFont = True
        Me.txtCodice.Properties.ReadOnly = True
        Me.txtCodice.Size = New System.Drawing.Size(107, 22)
        Me.txtCodice.TabIndex = 1
        Me.txtCodice.TabStop = False
        '
        'barForm
        '
        Me.barForm.BarName = "Tools"
        Me.barForm.DockCol = 0
        Me.barForm.DockRow = 0
        Me.barForm.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.barForm.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnNuovo), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSalva), New DevExpress.XtraBars.LinkPersistInfo(Me.btnElimina), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnDuplica, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnStampa, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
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
        'btnDuplica
        '
        Me.btnDuplica.Caption = "&Duplica"
        Me.btnDuplica.Glyph = CType(resources.GetObject("btnDuplica.Glyph"), System.Drawing.Image)
        Me.btnDuplica.Id = 14
        Me.btnDuplica.LargeGlyph = CType(resources.GetObject("btnDuplica.LargeGlyph"), System.Drawing.Image)
        Me.btnDuplica.Name = "btnDuplica"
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
        Me.bmToolbar.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.btnNuovo, Me.btnSalva, Me.btnElimina, Me.btnStampa, Me.barClientiAggiungi, Me.barClientiElimina, Me.barAggiungiNormative, Me.barAggiungiNormativa, Me.barPortaSopraNormative, Me.barPortaSottoNormative, Me.barEliminaNormative, Me.barCopiaNormative, Me.barIncollaNormative, Me.btnDuplica, Me.btnAssociaMateriale, Me.btnEliminaMateriale, Me.btnStampaCiclo})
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
        Me.barDockControlTop.Size = New System.Drawing.Size(1027, 31)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 728)
        Me.barDockControlBottom.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.barDockControlBottom.Size = New System.Drawing.Size(1027, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 31)
        Me.barDockControlLeft.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 697)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(1027, 31)
        Me.barDockControlRight.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 697)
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
        'barAggiungiNormative
        '
        Me.barAggiungiNormative.Caption = "Aggiungi"
        Me.barAggiungiNormative.Id = 7
        Me.barAggiungiNormative.Name = "barAggiungiNormative"
        '
        'barAggiungiNormativa
        '
        Me.barAggiungiNormativa.Caption = "Aggiungi"
        Me.barAggiungiNormativa.Glyph = CType(resources.GetObject("barAggiungiNormativa.Glyph"), System.Drawing.Image)
        Me.barAggiungiNormativa.Id = 8
        Me.barAggiungiNormativa.LargeGlyph = CType(resources.GetObject("barAggiungiNormativa.LargeGlyph"), System.Drawing.Image)
        Me.barAggiungiNormativa.Name = "barAggiungiNormativa"
        '
        'barPortaSopraNormative
        '
        Me.barPortaSopraNormative.Caption = "Porta Sopra"
        Me.barPortaSopraNormative.Glyph = CType(resources.GetObject("barPortaSopraNormative.Glyph"), System.Drawing.Image)
        Me.barPortaSopraNormative.Id = 9
        Me.barPortaSopraNormative.LargeGlyph = CType(resources.GetObject("barPortaSopraNormative.LargeGlyph"), System.Drawing.Image)
        Me.barPortaSopraNormative.Name = "barPortaSopraNormative"
        '
        'barPortaSottoNormative
        '
        Me.barPortaSottoNormative.Caption = "Porta Sotto"
        Me.barPortaSottoNormative.Glyph = CType(resources.GetObject("barPortaSottoNormative.Glyph"), System.Drawing.Image)
        Me.barPortaSottoNormative.Id = 10
        Me.barPortaSottoNormative.LargeGlyph = CType(resources.GetObject("barPortaSottoNormative.LargeGlyph"), System.Drawing.Image)
        Me.barPortaSottoNormative.Name = "barPortaSottoNormative"
        '
        'barEliminaNormative
        '
        Me.barEliminaNormative.Caption = "Elimina Normativa"
        Me.barEliminaNormative.Glyph = CType(resources.GetObject("barEliminaNormative.Glyph"), System.Drawing.Image)
        Me.barEliminaNormative.Id = 11
        Me.barEliminaNormative.LargeGlyph = CType(resources.GetObject("barEliminaNormative.LargeGlyph"), System.Drawing.Image)
        Me.barEliminaNormative.Name = "barEliminaNormative"
        '
        'barCopiaNormative
        '
        Me.barCopiaNormative.Caption = "Copia Normative"
        Me.barCopiaNormative.Glyph = CType(resources.GetObject("barCopiaNormative.Glyph"), System.Drawing.Image)
        Me.barCopiaNormative.Id = 12
        Me.barCopiaNormative.LargeGlyph = CType(resources.GetObject("barCopiaNormative.LargeGlyph"), System.Drawing.Image)
        Me.barCopiaNormative.Name = "barCopiaNormative"
        '
        'barIncollaNormative
        '
        Me.barIncollaNormative.Caption = "Incolla Normative"
        Me.barIncollaNormative.Glyph = CType(resources.GetObject("barIncollaNormative.Glyph"), System.Drawing.Image)
        Me.barIncollaNormative.Id = 13
        Me.barIncollaNormative.LargeGlyph = CType(resources.GetObject("barIncollaNormative.LargeGlyph"), System.Drawing.Image)
        Me.barIncollaNormative.Name = "barIncollaNormative"
        '
        'btnAssociaMateriale
        '
        Me.btnAssociaMateriale.Caption = "Associa Materiale"
        Me.btnAssociaMateriale.Glyph = CType(resources.GetObject("btnAssociaMateriale.Glyph"), System.Drawing.Image)
        Me.btnAssociaMateriale.Id = 15
        Me.btnAssociaMateriale.LargeGlyph = CType(resources.GetObject("btnAssociaMateriale.LargeGlyph"), System.Drawing.Image)
        Me.btnAssociaMateriale.Name = "btnAssociaMateriale"
        '
        'btnEliminaMateriale
        '
        Me.btnEliminaMateriale.Caption = "Elimina Materiale"
        Me.btnEliminaMateriale.Glyph = CType(resources.GetObject("btnEliminaMateriale.Glyph"), System.Drawing.Image)
        Me.btnEliminaMateriale.Id = 16
        Me.btnEliminaMateriale.LargeGlyph = CType(resources.GetObject("btnEliminaMateriale.LargeGlyph"), System.Drawing.Image)
        Me.btnEliminaMateriale.Name = "btnEliminaMateriale"
        '
        'btnStampaCiclo
        '
        Me.btnStampaCiclo.Caption = "&Stampa Ciclo Cliente"
        Me.btnStampaCiclo.Glyph = CType(resources.GetObject("btnStampaCiclo.Glyph"), System.Drawing.Image)
        Me.btnStampaCiclo.Id = 17
        Me.btnStampaCiclo.LargeGlyph = CType(resources.GetObject("btnStampaCiclo.LargeGlyph"), System.Drawing.Image)
        Me.btnStampaCiclo.Name = "btnStampaCiclo"
        '
        'lblTitle
        '
        Me.lblTitle.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTitle.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.lblTitle.Appearance.Font = New System.Drawing.Font("Tahoma", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblTitle.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.lblTitle.Location = New System.Drawing.Point(805, 4)
        Me.lblTitle.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(211, 23)
        Me.lblTitle.TabIndex = 57
        Me.lblTitle.Text = "Gestione PartNumber"
        '
        'txtPartNumber
        '
        Me.txtPartNumber.Location = New System.Drawing.Point(125, 56)
        Me.txtPartNumber.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtPartNumber.Name = "txtPartNumber"
        Me.txtPartNumber.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPartNumber.Properties.Appearance.Options.UseFont = True
        Me.txtPartNumber.Size = New System.Drawing.Size(252, 22)
        Me.txtPartNumber.TabIndex = 3
        '
        'lblPartNumber
        '
        Me.lblPartNumber.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPartNumber.Location = New System.Drawing.Point(125, 39)
        Me.lblPartNumber.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblPartNumber.Name = "lblPartNumber"
        Me.lblPartNumber.Size = New System.Drawing.Size(73, 14)
        Me.lblPartNumber.TabIndex = 2
        Me.lblPartNumber.Text = "Part Number:"
        '
        'lblDataCreazione
        '
        Me.lblDataCreazione.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDataCreazione.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDataCreazione.Location = New System.Drawing.Point(903, 39)
        Me.lblDataCreazione.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblDataCreazione.Name = "lblDataCreazione"
        Me.lblDataCreazione.Size = New System.Drawing.Size(85, 14)
        Me.lblDataCreazione.TabIndex = 9
        Me.lblDataCreazione.Text = "Data Creazione:"
        '
        'txtDataCreazione
        '
        Me.txtDataCreazione.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDataCreazione.Location = New System.Drawing.Point(903, 55)
        Me.txtDataCreazione.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtDataCreazione.Name = "txtDataCreazione"
        Me.txtDataCreazione.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.txtDataCreazione.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDataCreazione.Properties.Appearance.Options.UseBackColor = True
        Me.txtDataCreazione.Properties.Appearance.Options.UseFont = True
        Me.txtDataCreazione.Properties.Appearance.Options.UseTextOptions = True
        Me.txtDataCreazione.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtDataCreazione.Properties.MaxLength = 10
        Me.txtDataCreazione.Properties.ReadOnly = True
        Me.txtDataCreazione.Size = New System.Drawing.Size(113, 22)
        Me.txtDataCreazione.TabIndex = 10
        Me.txtDataCreazione.TabStop = False
        '
        'txtRevisione
        '
        Me.txtRevisione.Location = New System.Drawing.Point(383, 56)
        Me.txtRevisione.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtRevisione.Name = "txtRevisione"
        Me.txtRevisione.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRevisione.Properties.Appearance.Options.UseFont = True
        Me.txtRevisione.Properties.MaxLength = 10
        Me.txtRevisione.Size = New System.Drawing.Size(118, 22)
        Me.txtRevisione.TabIndex = 5
        '
        'lblRevisione
        '
        Me.lblRevisione.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRevisione.Location = New System.Drawing.Point(383, 38)
        Me.lblRevisione.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblRevisione.Name = "lblRevisione"
        Me.lblRevisione.Size = New System.Drawing.Size(54, 14)
        Me.lblRevisione.TabIndex = 4
        Me.lblRevisione.Text = "Revisione:"
        '
        'txtUmt
        '
        Me.txtUmt.Location = New System.Drawing.Point(506, 103)
        Me.txtUmt.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtUmt.Name = "txtUmt"
        Me.txtUmt.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtUmt.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUmt.Properties.Appearance.Options.UseBackColor = True
        Me.txtUmt.Properties.Appearance.Options.UseFont = True
        Me.txtUmt.Size = New System.Drawing.Size(108, 22)
        Me.txtUmt.TabIndex = 14
        '
        'lblUmt
        '
        Me.lblUmt.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUmt.Location = New System.Drawing.Point(506, 86)
        Me.lblUmt.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblUmt.Name = "lblUmt"
        Me.lblUmt.Size = New System.Drawing.Size(45, 14)
        Me.lblUmt.TabIndex = 13
        Me.lblUmt.Text = "U.M.T. :"
        '
        'btnUmtRicerca
        '
        Me.btnUmtRicerca.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnUmtRicerca.Image = CType(resources.GetObject("btnUmtRicerca.Image"), System.Drawing.Image)
        Me.btnUmtRicerca.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnUmtRicerca.Location = New System.Drawing.Point(620, 102)
        Me.btnUmtRicerca.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnUmtRicerca.Name = "btnUmtRicerca"
        Me.btnUmtRicerca.Size = New System.Drawing.Size(23, 22)
        Me.btnUmtRicerca.TabIndex = 15
        Me.btnUmtRicerca.TabStop = False
        '
        'txtUmtDescrizione
        '
        Me.txtUmtDescrizione.Location = New System.Drawing.Point(649, 103)
        Me.txtUmtDescrizione.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtUmtDescrizione.Name = "txtUmtDescrizione"
        Me.txtUmtDescrizione.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.txtUmtDescrizione.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUmtDescrizione.Properties.Appearance.Options.UseBackColor = True
        Me.txtUmtDescrizione.Properties.Appearance.Options.UseFont = True
        Me.txtUmtDescrizione.Properties.ReadOnly = True
        Me.txtUmtDescrizione.Size = New System.Drawing.Size(110, 22)
        Me.txtUmtDescrizione.TabIndex = 16
        Me.txtUmtDescrizione.TabStop = False
        '
        'btnUmgRicerca
        '
        Me.btnUmgRicerca.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnUmgRicerca.Image = CType(resources.GetObject("btnUmgRicerca.Image"), System.Drawing.Image)
        Me.btnUmgRicerca.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnUmgRicerca.Location = New System.Drawing.Point(874, 103)
        Me.btnUmgRicerca.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnUmgRicerca.Name = "btnUmgRicerca"
        Me.btnUmgRicerca.Size = New System.Drawing.Size(23, 22)
        Me.btnUmgRicerca.TabIndex = 19
        Me.btnUmgRicerca.TabStop = False
        '
        'lblPagamentoTipo
        '
        Me.lblPagamentoTipo.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPagamentoTipo.Location = New System.Drawing.Point(765, 87)
        Me.lblPagamentoTipo.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblPagamentoTipo.Name = "lblPagamentoTipo"
        Me.lblPagamentoTipo.Size = New System.Drawing.Size(41, 14)
        Me.lblPagamentoTipo.TabIndex = 17
        Me.lblPagamentoTipo.Text = "U.M.G.:"
        '
        'txtUmg
        '
        Me.txtUmg.Location = New System.Drawing.Point(765, 103)
        Me.txtUmg.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtUmg.Name = "txtUmg"
        Me.txtUmg.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtUmg.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUmg.Properties.Appearance.Options.UseBackColor = True
        Me.txtUmg.Properties.Appearance.Options.UseFont = True
        Me.txtUmg.Size = New System.Drawing.Size(103, 22)
        Me.txtUmg.TabIndex = 18
        '
        'txtUmgDescrizione
        '
        Me.txtUmgDescrizione.Location = New System.Drawing.Point(903, 103)
        Me.txtUmgDescrizione.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtUmgDescrizione.Name = "txtUmgDescrizione"
        Me.txtUmgDescrizione.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.txtUmgDescrizione.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUmgDescrizione.Properties.Appearance.Options.UseBackColor = True
        Me.txtUmgDescrizione.Properties.Appearance.Options.UseFont = True
        Me.txtUmgDescrizione.Properties.ReadOnly = True
        Me.txtUmgDescrizione.Size = New System.Drawing.Size(113, 22)
        Me.txtUmgDescrizione.TabIndex = 20
        Me.txtUmgDescrizione.TabStop = False
        '
        'lblClientiListino
        '
        Me.lblClientiListino.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblClientiListino.Appearance.ForeColor = System.Drawing.Color.Maroon
        Me.lblClientiListino.Location = New System.Drawing.Point(15, 389)
        Me.lblClientiListino.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblClientiListino.Name = "lblClientiListino"
        Me.lblClientiListino.Size = New System.Drawing.Size(75, 14)
        Me.lblClientiListino.TabIndex = 74
        Me.lblClientiListino.Text = "Clienti/Listino:"
        '
        'txtId_sys
        '
        Me.txtId_sys.Location = New System.Drawing.Point(685, 5)
        Me.txtId_sys.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtId_sys.Name = "txtId_sys"
        Me.txtId_sys.Properties.Appearance.BackColor = System.Drawing.Color.Silver
        Me.txtId_sys.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtId_sys.Properties.Appearance.Options.UseBackColor = True
        Me.txtId_sys.Properties.Appearance.Options.UseFont = True
        Me.txtId_sys.Properties.ReadOnly = True
        Me.txtId_sys.Size = New System.Drawing.Size(79, 22)
        Me.txtId_sys.TabIndex = 56
        Me.txtId_sys.Visible = False
        '
        'lblDescrizione
        '
        Me.lblDescrizione.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDescrizione.Location = New System.Drawing.Point(12, 86)
        Me.lblDescrizione.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblDescrizione.Name = "lblDescrizione"
        Me.lblDescrizione.Size = New System.Drawing.Size(58, 14)
        Me.lblDescrizione.TabIndex = 11
        Me.lblDescrizione.Text = "Desrizione:"
        '
        'txtDescrizione
        '
        Me.txtDescrizione.Location = New System.Drawing.Point(12, 103)
        Me.txtDescrizione.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtDescrizione.Name = "txtDescrizione"
        Me.txtDescrizione.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescrizione.Properties.Appearance.Options.UseFont = True
        Me.txtDescrizione.Size = New System.Drawing.Size(489, 22)
        Me.txtDescrizione.TabIndex = 12
        '
        'lblCatPartnumber
        '
        Me.lblCatPartnumber.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCatPartnumber.Location = New System.Drawing.Point(507, 39)
        Me.lblCatPartnumber.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblCatPartnumber.Name = "lblCatPartnumber"
        Me.lblCatPartnumber.Size = New System.Drawing.Size(55, 14)
        Me.lblCatPartnumber.TabIndex = 5
        Me.lblCatPartnumber.Text = "Categoria:"
        '
        'txtCatPartNumberDescrizione
        '
        Me.txtCatPartNumberDescrizione.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCatPartNumberDescrizione.Location = New System.Drawing.Point(649, 55)
        Me.txtCatPartNumberDescrizione.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtCatPartNumberDescrizione.Name = "txtCatPartNumberDescrizione"
        Me.txtCatPartNumberDescrizione.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.txtCatPartNumberDescrizione.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCatPartNumberDescrizione.Properties.Appearance.Options.UseBackColor = True
        Me.txtCatPartNumberDescrizione.Properties.Appearance.Options.UseFont = True
        Me.txtCatPartNumberDescrizione.Properties.ReadOnly = True
        Me.txtCatPartNumberDescrizione.Size = New System.Drawing.Size(248, 22)
        Me.txtCatPartNumberDescrizione.TabIndex = 8
        Me.txtCatPartNumberDescrizione.TabStop = False
        '
        'btnCatPartNumberRicerca
        '
        Me.btnCatPartNumberRicerca.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnCatPartNumberRicerca.Image = CType(resources.GetObject("btnCatPartNumberRicerca.Image"), System.Drawing.Image)
        Me.btnCatPartNumberRicerca.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnCatPartNumberRicerca.Location = New System.Drawing.Point(620, 55)
        Me.btnCatPartNumberRicerca.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnCatPartNumberRicerca.Name = "btnCatPartNumberRicerca"
        Me.btnCatPartNumberRicerca.Size = New System.Drawing.Size(23, 22)
        Me.btnCatPartNumberRicerca.TabIndex = 7
        Me.btnCatPartNumberRicerca.TabStop = False
        '
        'txtCatPartNumber
        '
        Me.txtCatPartNumber.Location = New System.Drawing.Point(507, 56)
        Me.txtCatPartNumber.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtCatPartNumber.Name = "txtCatPartNumber"
        Me.txtCatPartNumber.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtCatPartNumber.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCatPartNumber.Properties.Appearance.Options.UseBackColor = True
        Me.txtCatPartNumber.Properties.Appearance.Options.UseFont = True
        Me.txtCatPartNumber.Size = New System.Drawing.Size(107, 22)
        Me.txtCatPartNumber.TabIndex = 6
        '
        'txtMinimoScorta
        '
        Me.txtMinimoScorta.Location = New System.Drawing.Point(12, 355)
        Me.txtMinimoScorta.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtMinimoScorta.Name = "txtMinimoScorta"
        Me.txtMinimoScorta.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMinimoScorta.Properties.Appearance.Options.UseFont = True
        Me.txtMinimoScorta.Properties.Appearance.Options.UseTextOptions = True
        Me.txtMinimoScorta.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtMinimoScorta.Properties.Mask.EditMask = "d"
        Me.txtMinimoScorta.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtMinimoScorta.Size = New System.Drawing.Size(107, 22)
        Me.txtMinimoScorta.TabIndex = 61
        '
        'lblMinimoScorta
        '
        Me.lblMinimoScorta.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMinimoScorta.Location = New System.Drawing.Point(12, 333)
        Me.lblMinimoScorta.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblMinimoScorta.Name = "lblMinimoScorta"
        Me.lblMinimoScorta.Size = New System.Drawing.Size(80, 14)
        Me.lblMinimoScorta.TabIndex = 60
        Me.lblMinimoScorta.Text = "Minimo Scorta:"
        '
        'txtLeadTime
        '
        Me.txtLeadTime.EditValue = ""
        Me.txtLeadTime.Location = New System.Drawing.Point(800, 355)
        Me.txtLeadTime.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtLeadTime.Name = "txtLeadTime"
        Me.txtLeadTime.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLeadTime.Properties.Appearance.Options.UseFont = True
        Me.txtLeadTime.Properties.Appearance.Options.UseTextOptions = True
        Me.txtLeadTime.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtLeadTime.Properties.Mask.EditMask = "d"
        Me.txtLeadTime.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtLeadTime.Size = New System.Drawing.Size(82, 22)
        Me.txtLeadTime.TabIndex = 71
        '
        'lblLeadTime
        '
        Me.lblLeadTime.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLeadTime.Location = New System.Drawing.Point(800, 334)
        Me.lblLeadTime.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblLeadTime.Name = "lblLeadTime"
        Me.lblLeadTime.Size = New System.Drawing.Size(61, 14)
        Me.lblLeadTime.TabIndex = 70
        Me.lblLeadTime.Text = "Lead Time:"
        '
        'txtUdmDimensione_A
        '
        Me.txtUdmDimensione_A.Location = New System.Drawing.Point(12, 150)
        Me.txtUdmDimensione_A.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtUdmDimensione_A.Name = "txtUdmDimensione_A"
        Me.txtUdmDimensione_A.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUdmDimensione_A.Properties.Appearance.Options.UseFont = True
        Me.txtUdmDimensione_A.Properties.Mask.EditMask = "n2"
        Me.txtUdmDimensione_A.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtUdmDimensione_A.Size = New System.Drawing.Size(107, 22)
        Me.txtUdmDimensione_A.TabIndex = 22
        '
        'lblUdmA
        '
        Me.lblUdmA.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUdmA.Location = New System.Drawing.Point(10, 133)
        Me.lblUdmA.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblUdmA.Name = "lblUdmA"
        Me.lblUdmA.Size = New System.Drawing.Size(103, 14)
        Me.lblUdmA.TabIndex = 21
        Me.lblUdmA.Text = "Unità di misura - A:"
        '
        'txtUdmDimensione_B
        '
        Me.txtUdmDimensione_B.Location = New System.Drawing.Point(12, 199)
        Me.txtUdmDimensione_B.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtUdmDimensione_B.Name = "txtUdmDimensione_B"
        Me.txtUdmDimensione_B.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUdmDimensione_B.Properties.Appearance.Options.UseFont = True
        Me.txtUdmDimensione_B.Properties.Mask.EditMask = "n2"
        Me.txtUdmDimensione_B.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtUdmDimensione_B.Size = New System.Drawing.Size(107, 22)
        Me.txtUdmDimensione_B.TabIndex = 33
        '
        'lblUdmB
        '
        Me.lblUdmB.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUdmB.Location = New System.Drawing.Point(12, 180)
        Me.lblUdmB.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblUdmB.Name = "lblUdmB"
        Me.lblUdmB.Size = New System.Drawing.Size(102, 14)
        Me.lblUdmB.TabIndex = 32
        Me.lblUdmB.Text = "Unità di misura - B:"
        '
        'txtUdmDimensione_C
        '
        Me.txtUdmDimensione_C.Location = New System.Drawing.Point(12, 251)
        Me.txtUdmDimensione_C.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtUdmDimensione_C.Name = "txtUdmDimensione_C"
        Me.txtUdmDimensione_C.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUdmDimensione_C.Properties.Appearance.Options.UseFont = True
        Me.txtUdmDimensione_C.Properties.Mask.EditMask = "n2"
        Me.txtUdmDimensione_C.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtUdmDimensione_C.Size = New System.Drawing.Size(107, 22)
        Me.txtUdmDimensione_C.TabIndex = 43
        '
        'lblUdmC
        '
        Me.lblUdmC.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUdmC.Location = New System.Drawing.Point(12, 229)
        Me.lblUdmC.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblUdmC.Name = "lblUdmC"
        Me.lblUdmC.Size = New System.Drawing.Size(102, 14)
        Me.lblUdmC.TabIndex = 42
        Me.lblUdmC.Text = "Unità di misura - C:"
        '
        'txtUdmCodice_C
        '
        Me.txtUdmCodice_C.Location = New System.Drawing.Point(125, 251)
        Me.txtUdmCodice_C.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtUdmCodice_C.Name = "txtUdmCodice_C"
        Me.txtUdmCodice_C.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtUdmCodice_C.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUdmCodice_C.Properties.Appearance.Options.UseBackColor = True
        Me.txtUdmCodice_C.Properties.Appearance.Options.UseFont = True
        Me.txtUdmCodice_C.Size = New System.Drawing.Size(79, 22)
        Me.txtUdmCodice_C.TabIndex = 44
        '
        'txtUdmCodice_B
        '
        Me.txtUdmCodice_B.Location = New System.Drawing.Point(125, 200)
        Me.txtUdmCodice_B.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtUdmCodice_B.Name = "txtUdmCodice_B"
        Me.txtUdmCodice_B.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtUdmCodice_B.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUdmCodice_B.Properties.Appearance.Options.UseBackColor = True
        Me.txtUdmCodice_B.Properties.Appearance.Options.UseFont = True
        Me.txtUdmCodice_B.Size = New System.Drawing.Size(79, 22)
        Me.txtUdmCodice_B.TabIndex = 34
        '
        'txtUdmCodice_A
        '
        Me.txtUdmCodice_A.Location = New System.Drawing.Point(125, 150)
        Me.txtUdmCodice_A.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtUdmCodice_A.Name = "txtUdmCodice_A"
        Me.txtUdmCodice_A.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtUdmCodice_A.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUdmCodice_A.Properties.Appearance.Options.UseBackColor = True
        Me.txtUdmCodice_A.Properties.Appearance.Options.UseFont = True
        Me.txtUdmCodice_A.Size = New System.Drawing.Size(79, 22)
        Me.txtUdmCodice_A.TabIndex = 23
        '
        'txtUdmDescrizione_A
        '
        Me.txtUdmDescrizione_A.Location = New System.Drawing.Point(239, 150)
        Me.txtUdmDescrizione_A.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtUdmDescrizione_A.Name = "txtUdmDescrizione_A"
        Me.txtUdmDescrizione_A.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.txtUdmDescrizione_A.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUdmDescrizione_A.Properties.Appearance.Options.UseBackColor = True
        Me.txtUdmDescrizione_A.Properties.Appearance.Options.UseFont = True
        Me.txtUdmDescrizione_A.Properties.ReadOnly = True
        Me.txtUdmDescrizione_A.Size = New System.Drawing.Size(262, 22)
        Me.txtUdmDescrizione_A.TabIndex = 25
        Me.txtUdmDescrizione_A.TabStop = False
        '
        'btnUdmRicerca_A
        '
        Me.btnUdmRicerca_A.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnUdmRicerca_A.Image = CType(resources.GetObject("btnUdmRicerca_A.Image"), System.Drawing.Image)
        Me.btnUdmRicerca_A.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnUdmRicerca_A.Location = New System.Drawing.Point(210, 150)
        Me.btnUdmRicerca_A.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnUdmRicerca_A.Name = "btnUdmRicerca_A"
        Me.btnUdmRicerca_A.Size = New System.Drawing.Size(23, 22)
        Me.btnUdmRicerca_A.TabIndex = 24
        Me.btnUdmRicerca_A.TabStop = False
        '
        'txtUdmDescrizione_B
        '
        Me.txtUdmDescrizione_B.Location = New System.Drawing.Point(239, 200)
        Me.txtUdmDescrizione_B.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtUdmDescrizione_B.Name = "txtUdmDescrizione_B"
        Me.txtUdmDescrizione_B.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.txtUdmDescrizione_B.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUdmDescrizione_B.Properties.Appearance.Options.UseBackColor = True
        Me.txtUdmDescrizione_B.Properties.Appearance.Options.UseFont = True
        Me.txtUdmDescrizione_B.Properties.ReadOnly = True
        Me.txtUdmDescrizione_B.Size = New System.Drawing.Size(262, 22)
        Me.txtUdmDescrizione_B.TabIndex = 36
        Me.txtUdmDescrizione_B.TabStop = False
        '
        'btnUdmRicerca_B
        '
        Me.btnUdmRicerca_B.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnUdmRicerca_B.Image = CType(resources.GetObject("btnUdmRicerca_B.Image"), System.Drawing.Image)
        Me.btnUdmRicerca_B.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnUdmRicerca_B.Location = New System.Drawing.Point(210, 199)
        Me.btnUdmRicerca_B.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnUdmRicerca_B.Name = "btnUdmRicerca_B"
        Me.btnUdmRicerca_B.Size = New System.Drawing.Size(23, 22)
        Me.btnUdmRicerca_B.TabIndex = 35
        Me.btnUdmRicerca_B.TabStop = False
        '
        'txtUdmDescrizione_C
        '
        Me.txtUdmDescrizione_C.Location = New System.Drawing.Point(239, 251)
        Me.txtUdmDescrizione_C.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtUdmDescrizione_C.Name = "txtUdmDescrizione_C"
        Me.txtUdmDescrizione_C.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.txtUdmDescrizione_C.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUdmDescrizione_C.Properties.Appearance.Options.UseBackColor = True
        Me.txtUdmDescrizione_C.Properties.Appearance.Options.UseFont = True
        Me.txtUdmDescrizione_C.Properties.ReadOnly = True
        Me.txtUdmDescrizione_C.Size = New System.Drawing.Size(261, 22)
        Me.txtUdmDescrizione_C.TabIndex = 46
        Me.txtUdmDescrizione_C.TabStop = False
        '
        'btnUdmRicerca_C
        '
        Me.btnUdmRicerca_C.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnUdmRicerca_C.Image = CType(resources.GetObject("btnUdmRicerca_C.Image"), System.Drawing.Image)
        Me.btnUdmRicerca_C.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnUdmRicerca_C.Location = New System.Drawing.Point(210, 251)
        Me.btnUdmRicerca_C.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnUdmRicerca_C.Name = "btnUdmRicerca_C"
        Me.btnUdmRicerca_C.Size = New System.Drawing.Size(23, 22)
        Me.btnUdmRicerca_C.TabIndex = 45
        Me.btnUdmRicerca_C.TabStop = False
        '
        'txtZone
        '
        Me.txtZone.EditValue = ""
        Me.txtZone.Location = New System.Drawing.Point(649, 149)
        Me.txtZone.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtZone.Name = "txtZone"
        Me.txtZone.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtZone.Properties.Appearance.Options.UseFont = True
        Me.txtZone.Properties.Appearance.Options.UseTextOptions = True
        Me.txtZone.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtZone.Properties.Mask.EditMask = "d"
        Me.txtZone.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtZone.Size = New System.Drawing.Size(125, 22)
        Me.txtZone.TabIndex = 29
        '
        'txtFori
        '
        Me.txtFori.EditValue = ""
        Me.txtFori.Location = New System.Drawing.Point(507, 150)
        Me.txtFori.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtFori.Name = "txtFori"
        Me.txtFori.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFori.Properties.Appearance.Options.UseFont = True
        Me.txtFori.Properties.Appearance.Options.UseTextOptions = True
        Me.txtFori.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtFori.Properties.Mask.EditMask = "d"
        Me.txtFori.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtFori.Size = New System.Drawing.Size(136, 22)
        Me.txtFori.TabIndex = 27
        '
        'txtNmc
        '
        Me.txtNmc.EditValue = ""
        Me.txtNmc.Location = New System.Drawing.Point(649, 200)
        Me.txtNmc.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtNmc.Name = "txtNmc"
        Me.txtNmc.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNmc.Properties.Appearance.Options.UseFont = True
        Me.txtNmc.Properties.Appearance.Options.UseTextOptions = True
        Me.txtNmc.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtNmc.Properties.Mask.AutoComplete = DevExpress.XtraEditors.Mask.AutoCompleteType.None
        Me.txtNmc.Properties.Mask.EditMask = "\d{1,9}(\R.\d{0,2})?"
        Me.txtNmc.Properties.Mask.IgnoreMaskBlank = False
        Me.txtNmc.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.txtNmc.Properties.Mask.ShowPlaceHolders = False
        Me.txtNmc.Size = New System.Drawing.Size(128, 22)
        Me.txtNmc.TabIndex = 40
        '
        'txtOma
        '
        Me.txtOma.EditValue = ""
        Me.txtOma.Location = New System.Drawing.Point(507, 200)
        Me.txtOma.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtOma.Name = "txtOma"
        Me.txtOma.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOma.Properties.Appearance.Options.UseFont = True
        Me.txtOma.Properties.Appearance.Options.UseTextOptions = True
        Me.txtOma.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtOma.Properties.Mask.AutoComplete = DevExpress.XtraEditors.Mask.AutoCompleteType.None
        Me.txtOma.Properties.Mask.EditMask = "\d{1,9}(\R.\d{0,2})?"
        Me.txtOma.Properties.Mask.IgnoreMaskBlank = False
        Me.txtOma.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.txtOma.Properties.Mask.ShowPlaceHolders = False
        Me.txtOma.Size = New System.Drawing.Size(136, 22)
        Me.txtOma.TabIndex = 38
        '
        'lblDifficolta
        '
        Me.lblDifficolta.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDifficolta.Location = New System.Drawing.Point(780, 132)
        Me.lblDifficolta.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblDifficolta.Name = "lblDifficolta"
        Me.lblDifficolta.Size = New System.Drawing.Size(112, 14)
        Me.lblDifficolta.TabIndex = 30
        Me.lblDifficolta.Text = "Protezione Difficoltà:"
        '
        'lblZone
        '
        Me.lblZone.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblZone.Location = New System.Drawing.Point(649, 132)
        Me.lblZone.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblZone.Name = "lblZone"
        Me.lblZone.Size = New System.Drawing.Size(94, 14)
        Me.lblZone.TabIndex = 28
        Me.lblZone.Text = "Protezione Zone:"
        '
        'lblFori
        '
        Me.lblFori.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFori.Location = New System.Drawing.Point(507, 133)
        Me.lblFori.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblFori.Name = "lblFori"
        Me.lblFori.Size = New System.Drawing.Size(85, 14)
        Me.lblFori.TabIndex = 26
        Me.lblFori.Text = "Protezione Fori:"
        '
        'lblNmc
        '
        Me.lblNmc.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNmc.Location = New System.Drawing.Point(652, 180)
        Me.lblNmc.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblNmc.Name = "lblNmc"
        Me.lblNmc.Size = New System.Drawing.Size(97, 14)
        Me.lblNmc.TabIndex = 39
        Me.lblNmc.Text = "Pallinatura € NMC:"
        '
        'lblOma
        '
        Me.lblOma.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOma.Location = New System.Drawing.Point(507, 180)
        Me.lblOma.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblOma.Name = "lblOma"
        Me.lblOma.Size = New System.Drawing.Size(99, 14)
        Me.lblOma.TabIndex = 37
        Me.lblOma.Text = "Pallinatura € OMA:"
        '
        'chekFuoriStandard
        '
        Me.chekFuoriStandard.Location = New System.Drawing.Point(783, 200)
        Me.chekFuoriStandard.MenuManager = Me.bmToolbar
        Me.chekFuoriStandard.Name = "chekFuoriStandard"
        Me.chekFuoriStandard.Properties.Caption = "Pallinatura Fuori Standard"
        Me.chekFuoriStandard.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chekFuoriStandard.Size = New System.Drawing.Size(156, 19)
        Me.chekFuoriStandard.TabIndex = 41
        '
        'txtTipoParteDescrizione
        '
        Me.txtTipoParteDescrizione.Location = New System.Drawing.Point(649, 250)
        Me.txtTipoParteDescrizione.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtTipoParteDescrizione.Name = "txtTipoParteDescrizione"
        Me.txtTipoParteDescrizione.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.txtTipoParteDescrizione.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTipoParteDescrizione.Properties.Appearance.Options.UseBackColor = True
        Me.txtTipoParteDescrizione.Properties.Appearance.Options.UseFont = True
        Me.txtTipoParteDescrizione.Properties.ReadOnly = True
        Me.txtTipoParteDescrizione.Size = New System.Drawing.Size(367, 22)
        Me.txtTipoParteDescrizione.TabIndex = 50
        Me.txtTipoParteDescrizione.TabStop = False
        '
        'txtTipoParte
        '
        Me.txtTipoParte.Location = New System.Drawing.Point(506, 250)
        Me.txtTipoParte.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtTipoParte.Name = "txtTipoParte"
        Me.txtTipoParte.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtTipoParte.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTipoParte.Properties.Appearance.Options.UseBackColor = True
        Me.txtTipoParte.Properties.Appearance.Options.UseFont = True
        Me.txtTipoParte.Size = New System.Drawing.Size(108, 22)
        Me.txtTipoParte.TabIndex = 48
        '
        'lblTipoParte
        '
        Me.lblTipoParte.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTipoParte.Location = New System.Drawing.Point(506, 233)
        Me.lblTipoParte.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblTipoParte.Name = "lblTipoParte"
        Me.lblTipoParte.Size = New System.Drawing.Size(61, 14)
        Me.lblTipoParte.TabIndex = 47
        Me.lblTipoParte.Text = "Tipo Parte:"
        '
        'btnTipoParteRicerca
        '
        Me.btnTipoParteRicerca.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnTipoParteRicerca.Image = CType(resources.GetObject("btnTipoParteRicerca.Image"), System.Drawing.Image)
        Me.btnTipoParteRicerca.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnTipoParteRicerca.Location = New System.Drawing.Point(620, 250)
        Me.btnTipoParteRicerca.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnTipoParteRicerca.Name = "btnTipoParteRicerca"
        Me.btnTipoParteRicerca.Size = New System.Drawing.Size(23, 22)
        Me.btnTipoParteRicerca.TabIndex = 49
        Me.btnTipoParteRicerca.TabStop = False
        '
        'txtProgrammaDescrizione
        '
        Me.txtProgrammaDescrizione.Location = New System.Drawing.Point(154, 303)
        Me.txtProgrammaDescrizione.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtProgrammaDescrizione.Name = "txtProgrammaDescrizione"
        Me.txtProgrammaDescrizione.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.txtProgrammaDescrizione.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProgrammaDescrizione.Properties.Appearance.Options.UseBackColor = True
        Me.txtProgrammaDescrizione.Properties.Appearance.Options.UseFont = True
        Me.txtProgrammaDescrizione.Properties.ReadOnly = True
        Me.txtProgrammaDescrizione.Size = New System.Drawing.Size(346, 22)
        Me.txtProgrammaDescrizione.TabIndex = 54
        Me.txtProgrammaDescrizione.TabStop = False
        '
        'txtProgramma
        '
        Me.txtProgramma.Location = New System.Drawing.Point(12, 303)
        Me.txtProgramma.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtProgramma.Name = "txtProgramma"
        Me.txtProgramma.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtProgramma.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProgramma.Properties.Appearance.Options.UseBackColor = True
        Me.txtProgramma.Properties.Appearance.Options.UseFont = True
        Me.txtProgramma.Size = New System.Drawing.Size(107, 22)
        Me.txtProgramma.TabIndex = 52
        '
        'lblProgramma
        '
        Me.lblProgramma.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProgramma.Location = New System.Drawing.Point(12, 281)
        Me.lblProgramma.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblProgramma.Name = "lblProgramma"
        Me.lblProgramma.Size = New System.Drawing.Size(65, 14)
        Me.lblProgramma.TabIndex = 51
        Me.lblProgramma.Text = "Programma:"
        '
        'btnProgrammaRicerca
        '
        Me.btnProgrammaRicerca.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnProgrammaRicerca.Image = CType(resources.GetObject("btnProgrammaRicerca.Image"), System.Drawing.Image)
        Me.btnProgrammaRicerca.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnProgrammaRicerca.Location = New System.Drawing.Point(125, 303)
        Me.btnProgrammaRicerca.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnProgrammaRicerca.Name = "btnProgrammaRicerca"
        Me.btnProgrammaRicerca.Size = New System.Drawing.Size(23, 22)
        Me.btnProgrammaRicerca.TabIndex = 53
        Me.btnProgrammaRicerca.TabStop = False
        '
        'txtMateriale
        '
        Me.txtMateriale.Location = New System.Drawing.Point(507, 355)
        Me.txtMateriale.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtMateriale.Name = "txtMateriale"
        Me.txtMateriale.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMateriale.Properties.Appearance.Options.UseFont = True
        Me.txtMateriale.Size = New System.Drawing.Size(191, 22)
        Me.txtMateriale.TabIndex = 67
        '
        'lblMateriale
        '
        Me.lblMateriale.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMateriale.Location = New System.Drawing.Point(507, 334)
        Me.lblMateriale.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblMateriale.Name = "lblMateriale"
        Me.lblMateriale.Size = New System.Drawing.Size(52, 14)
        Me.lblMateriale.TabIndex = 66
        Me.lblMateriale.Text = "Materiale:"
        '
        'txtSpecifica
        '
        Me.txtSpecifica.Location = New System.Drawing.Point(125, 355)
        Me.txtSpecifica.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtSpecifica.Name = "txtSpecifica"
        Me.txtSpecifica.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSpecifica.Properties.Appearance.Options.UseFont = True
        Me.txtSpecifica.Properties.Appearance.Options.UseTextOptions = True
        Me.txtSpecifica.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtSpecifica.Size = New System.Drawing.Size(107, 22)
        Me.txtSpecifica.TabIndex = 63
        '
        'lblSpecifica
        '
        Me.lblSpecifica.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSpecifica.Location = New System.Drawing.Point(125, 333)
        Me.lblSpecifica.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblSpecifica.Name = "lblSpecifica"
        Me.lblSpecifica.Size = New System.Drawing.Size(51, 14)
        Me.lblSpecifica.TabIndex = 62
        Me.lblSpecifica.Text = "Specifica:"
        '
        'txtDurezza
        '
        Me.txtDurezza.Location = New System.Drawing.Point(239, 355)
        Me.txtDurezza.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtDurezza.Name = "txtDurezza"
        Me.txtDurezza.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDurezza.Properties.Appearance.Options.UseFont = True
        Me.txtDurezza.Properties.Appearance.Options.UseTextOptions = True
        Me.txtDurezza.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtDurezza.Size = New System.Drawing.Size(261, 22)
        Me.txtDurezza.TabIndex = 65
        '
        'lblDurezza
        '
        Me.lblDurezza.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDurezza.Location = New System.Drawing.Point(239, 333)
        Me.lblDurezza.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblDurezza.Name = "lblDurezza"
        Me.lblDurezza.Size = New System.Drawing.Size(46, 14)
        Me.lblDurezza.TabIndex = 64
        Me.lblDurezza.Text = "Durezza:"
        '
        'txtNote
        '
        Me.txtNote.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNote.Location = New System.Drawing.Point(888, 355)
        Me.txtNote.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtNote.Name = "txtNote"
        Me.txtNote.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNote.Properties.Appearance.Options.UseFont = True
        Me.txtNote.Size = New System.Drawing.Size(128, 22)
        Me.txtNote.TabIndex = 73
        '
        'lblNote
        '
        Me.lblNote.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNote.Location = New System.Drawing.Point(888, 334)
        Me.lblNote.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblNote.Name = "lblNote"
        Me.lblNote.Size = New System.Drawing.Size(31, 14)
        Me.lblNote.TabIndex = 72
        Me.lblNote.Text = "Note:"
        '
        'txtTargetVelnetra
        '
        Me.txtTargetVelnetra.Location = New System.Drawing.Point(704, 355)
        Me.txtTargetVelnetra.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtTargetVelnetra.Name = "txtTargetVelnetra"
        Me.txtTargetVelnetra.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTargetVelnetra.Properties.Appearance.Options.UseFont = True
        Me.txtTargetVelnetra.Properties.Appearance.Options.UseTextOptions = True
        Me.txtTargetVelnetra.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtTargetVelnetra.Properties.Mask.EditMask = "\d{1,9}(\R.\d{0,2})?"
        Me.txtTargetVelnetra.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.txtTargetVelnetra.Size = New System.Drawing.Size(90, 22)
        Me.txtTargetVelnetra.TabIndex = 69
        '
        'lblTargetVelnetra
        '
        Me.lblTargetVelnetra.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTargetVelnetra.Location = New System.Drawing.Point(704, 334)
        Me.lblTargetVelnetra.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblTargetVelnetra.Name = "lblTargetVelnetra"
        Me.lblTargetVelnetra.Size = New System.Drawing.Size(77, 14)
        Me.lblTargetVelnetra.TabIndex = 68
        Me.lblTargetVelnetra.Text = "Target Velnetra:"
        '
        'txtClientePrincipaleDerscrizione
        '
        Me.txtClientePrincipaleDerscrizione.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtClientePrincipaleDerscrizione.Location = New System.Drawing.Point(652, 302)
        Me.txtClientePrincipaleDerscrizione.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtClientePrincipaleDerscrizione.Name = "txtClientePrincipaleDerscrizione"
        Me.txtClientePrincipaleDerscrizione.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.txtClientePrincipaleDerscrizione.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtClientePrincipaleDerscrizione.Properties.Appearance.Options.UseBackColor = True
        Me.txtClientePrincipaleDerscrizione.Properties.Appearance.Options.UseFont = True
        Me.txtClientePrincipaleDerscrizione.Properties.ReadOnly = True
        Me.txtClientePrincipaleDerscrizione.Size = New System.Drawing.Size(230, 22)
        Me.txtClientePrincipaleDerscrizione.TabIndex = 58
        Me.txtClientePrincipaleDerscrizione.TabStop = False
        '
        'txtClientePrincipale
        '
        Me.txtClientePrincipale.Location = New System.Drawing.Point(507, 303)
        Me.txtClientePrincipale.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtClientePrincipale.Name = "txtClientePrincipale"
        Me.txtClientePrincipale.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtClientePrincipale.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtClientePrincipale.Properties.Appearance.Options.UseBackColor = True
        Me.txtClientePrincipale.Properties.Appearance.Options.UseFont = True
        Me.txtClientePrincipale.Size = New System.Drawing.Size(107, 22)
        Me.txtClientePrincipale.TabIndex = 56
        '
        'lblClientePrincipale
        '
        Me.lblClientePrincipale.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblClientePrincipale.Location = New System.Drawing.Point(507, 281)
        Me.lblClientePrincipale.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblClientePrincipale.Name = "lblClientePrincipale"
        Me.lblClientePrincipale.Size = New System.Drawing.Size(95, 14)
        Me.lblClientePrincipale.TabIndex = 55
        Me.lblClientePrincipale.Text = "Cliente Principale:"
        '
        'btnClientePrincipaleRicerca
        '
        Me.btnClientePrincipaleRicerca.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnClientePrincipaleRicerca.Image = CType(resources.GetObject("btnClientePrincipaleRicerca.Image"), System.Drawing.Image)
        Me.btnClientePrincipaleRicerca.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnClientePrincipaleRicerca.Location = New System.Drawing.Point(620, 302)
        Me.btnClientePrincipaleRicerca.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnClientePrincipaleRicerca.Name = "btnClientePrincipaleRicerca"
        Me.btnClientePrincipaleRicerca.Size = New System.Drawing.Size(23, 22)
        Me.btnClientePrincipaleRicerca.TabIndex = 57
        Me.btnClientePrincipaleRicerca.TabStop = False
        '
        'chekCicloFuoriStandard
        '
        Me.chekCicloFuoriStandard.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chekCicloFuoriStandard.Location = New System.Drawing.Point(888, 304)
        Me.chekCicloFuoriStandard.MenuManager = Me.bmToolbar
        Me.chekCicloFuoriStandard.Name = "chekCicloFuoriStandard"
        Me.chekCicloFuoriStandard.Properties.Caption = "Ciclo Fuori Standard"
        Me.chekCicloFuoriStandard.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chekCicloFuoriStandard.Size = New System.Drawing.Size(129, 19)
        Me.chekCicloFuoriStandard.TabIndex = 59
        '
        'cmbDifficolta
        '
        Me.cmbDifficolta.Location = New System.Drawing.Point(780, 150)
        Me.cmbDifficolta.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cmbDifficolta.Name = "cmbDifficolta"
        Me.cmbDifficolta.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbDifficolta.Properties.Appearance.Options.UseFont = True
        Me.cmbDifficolta.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbDifficolta.Properties.Items.AddRange(New Object() {"0", "1", "2"})
        Me.cmbDifficolta.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbDifficolta.Size = New System.Drawing.Size(117, 22)
        Me.cmbDifficolta.TabIndex = 31
        '
        'devGridClientiListino
        '
        Me.devGridClientiListino.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.devGridClientiListino.Location = New System.Drawing.Point(15, 406)
        Me.devGridClientiListino.MainView = Me.devGridClientiListinoView
        Me.devGridClientiListino.Name = "devGridClientiListino"
        Me.devGridClientiListino.Size = New System.Drawing.Size(490, 318)
        Me.devGridClientiListino.TabIndex = 75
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
        'devGridNormative
        '
        Me.devGridNormative.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.devGridNormative.Location = New System.Drawing.Point(553, 406)
        Me.devGridNormative.MainView = Me.devGridNormativeView
        Me.devGridNormative.Name = "devGridNormative"
        Me.devGridNormative.Size = New System.Drawing.Size(461, 318)
        Me.devGridNormative.TabIndex = 77
        Me.devGridNormative.TabStop = False
        Me.devGridNormative.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.devGridNormativeView})
        '
        'devGridNormativeView
        '
        Me.devGridNormativeView.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.devGridNormativeView.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.devGridNormativeView.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.devGridNormativeView.Appearance.FilterPanel.Options.UseBackColor = True
        Me.devGridNormativeView.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.devGridNormativeView.Appearance.FixedLine.Options.UseBackColor = True
        Me.devGridNormativeView.Appearance.TopNewRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.devGridNormativeView.Appearance.TopNewRow.Options.UseBackColor = True
        Me.devGridNormativeView.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.None
        Me.devGridNormativeView.GridControl = Me.devGridNormative
        Me.devGridNormativeView.Name = "devGridNormativeView"
        Me.devGridNormativeView.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.devGridNormativeView.OptionsView.ShowGroupPanel = False
        '
        'lblNormative
        '
        Me.lblNormative.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNormative.Appearance.ForeColor = System.Drawing.Color.Maroon
        Me.lblNormative.Location = New System.Drawing.Point(555, 389)
        Me.lblNormative.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblNormative.Name = "lblNormative"
        Me.lblNormative.Size = New System.Drawing.Size(59, 14)
        Me.lblNormative.TabIndex = 76
        Me.lblNormative.Text = "Normative:"
        '
        'popUpMenuClienti
        '
        Me.popUpMenuClienti.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.barClientiAggiungi), New DevExpress.XtraBars.LinkPersistInfo(Me.barClientiElimina), New DevExpress.XtraBars.LinkPersistInfo(Me.btnStampaCiclo, True)})
        Me.popUpMenuClienti.Manager = Me.bmToolbar
        Me.popUpMenuClienti.Name = "popUpMenuClienti"
        '
        'popUpMenuNormative
        '
        Me.popUpMenuNormative.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.barAggiungiNormativa), New DevExpress.XtraBars.LinkPersistInfo(Me.barPortaSopraNormative), New DevExpress.XtraBars.LinkPersistInfo(Me.barPortaSottoNormative), New DevExpress.XtraBars.LinkPersistInfo(Me.barEliminaNormative, True), New DevExpress.XtraBars.LinkPersistInfo(Me.barCopiaNormative), New DevExpress.XtraBars.LinkPersistInfo(Me.barIncollaNormative), New DevExpress.XtraBars.LinkPersistInfo(Me.btnAssociaMateriale, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnEliminaMateriale)})
        Me.popUpMenuNormative.Manager = Me.bmToolbar
        Me.popUpMenuNormative.Name = "popUpMenuNormative"
        '
        'btnPortaSotto
        '
        Me.btnPortaSotto.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnPortaSotto.Image = CType(resources.GetObject("btnPortaSotto.Image"), System.Drawing.Image)
        Me.btnPortaSotto.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnPortaSotto.Location = New System.Drawing.Point(524, 437)
        Me.btnPortaSotto.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnPortaSotto.Name = "btnPortaSotto"
        Me.btnPortaSotto.Size = New System.Drawing.Size(23, 22)
        Me.btnPortaSotto.TabIndex = 89
        Me.btnPortaSotto.TabStop = False
        '
        'btnPortaSopra
        '
        Me.btnPortaSopra.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnPortaSopra.Image = CType(resources.GetObject("btnPortaSopra.Image"), System.Drawing.Image)
        Me.btnPortaSopra.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnPortaSopra.Location = New System.Drawing.Point(524, 407)
        Me.btnPortaSopra.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnPortaSopra.Name = "btnPortaSopra"
        Me.btnPortaSopra.Size = New System.Drawing.Size(23, 22)
        Me.btnPortaSopra.TabIndex = 90
        Me.btnPortaSopra.TabStop = False
        '
        'frmPartnumberAnagrafica
        '
        Me.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Appearance.Options.UseBackColor = True
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1027, 728)
        Me.Controls.Add(Me.btnPortaSotto)
        Me.Controls.Add(Me.btnPortaSopra)
        Me.Controls.Add(Me.txtOma)
        Me.Controls.Add(Me.txtNmc)
        Me.Controls.Add(Me.cmbDifficolta)
        Me.Controls.Add(Me.lblOma)
        Me.Controls.Add(Me.lblNmc)
        Me.Controls.Add(Me.txtFori)
        Me.Controls.Add(Me.chekFuoriStandard)
        Me.Controls.Add(Me.txtZone)
        Me.Controls.Add(Me.txtUdmDimensione_A)
        Me.Controls.Add(Me.lblFori)
        Me.Controls.Add(Me.lblZone)
        Me.Controls.Add(Me.devGridClientiListino)
        Me.Controls.Add(Me.lblDifficolta)
        Me.Controls.Add(Me.lblUdmA)
        Me.Controls.Add(Me.lblUdmB)
        Me.Controls.Add(Me.devGridNormative)
        Me.Controls.Add(Me.txtUdmDimensione_B)
        Me.Controls.Add(Me.lblNormative)
        Me.Controls.Add(Me.lblUdmC)
        Me.Controls.Add(Me.txtUdmDimensione_C)
        Me.Controls.Add(Me.txtUdmCodice_A)
        Me.Controls.Add(Me.txtUdmCodice_B)
        Me.Controls.Add(Me.chekCicloFuoriStandard)
        Me.Controls.Add(Me.txtUdmCodice_C)
        Me.Controls.Add(Me.txtNote)
        Me.Controls.Add(Me.btnUdmRicerca_A)
        Me.Controls.Add(Me.lblNote)
        Me.Controls.Add(Me.txtUdmDescrizione_A)
        Me.Controls.Add(Me.txtTargetVelnetra)
        Me.Controls.Add(Me.btnUdmRicerca_B)
        Me.Controls.Add(Me.lblTargetVelnetra)
        Me.Controls.Add(Me.txtUdmDescrizione_B)
        Me.Controls.Add(Me.txtClientePrincipaleDerscrizione)
        Me.Controls.Add(Me.btnUdmRicerca_C)
        Me.Controls.Add(Me.txtClientePrincipale)
        Me.Controls.Add(Me.txtUdmDescrizione_C)
        Me.Controls.Add(Me.lblClientePrincipale)
        Me.Controls.Add(Me.btnClientePrincipaleRicerca)
        Me.Controls.Add(Me.txtDurezza)
        Me.Controls.Add(Me.lblDurezza)
        Me.Controls.Add(Me.txtMateriale)
        Me.Controls.Add(Me.lblMateriale)
        Me.Controls.Add(Me.txtSpecifica)
        Me.Controls.Add(Me.lblSpecifica)
        Me.Controls.Add(Me.txtProgrammaDescrizione)
        Me.Controls.Add(Me.txtProgramma)
        Me.Controls.Add(Me.lblProgramma)
        Me.Controls.Add(Me.btnProgrammaRicerca)
        Me.Controls.Add(Me.txtTipoParteDescrizione)
        Me.Controls.Add(Me.txtTipoParte)
        Me.Controls.Add(Me.lblTipoParte)
        Me.Controls.Add(Me.btnTipoParteRicerca)
        Me.Controls.Add(Me.txtLeadTime)
        Me.Controls.Add(Me.lblLeadTime)
        Me.Controls.Add(Me.txtMinimoScorta)
        Me.Controls.Add(Me.lblMinimoScorta)
        Me.Controls.Add(Me.txtCatPartNumber)
        Me.Controls.Add(Me.txtCatPartNumberDescrizione)
        Me.Controls.Add(Me.btnCatPartNumberRicerca)
        Me.Controls.Add(Me.lblCatPartnumber)
        Me.Controls.Add(Me.txtUmgDescrizione)
        Me.Controls.Add(Me.txtUmtDescrizione)
        Me.Controls.Add(Me.txtUmg)
        Me.Controls.Add(Me.txtUmt)
        Me.Controls.Add(Me.lblClientiListino)
        Me.Controls.Add(Me.lblPagamentoTipo)
        Me.Controls.Add(Me.lblUmt)
        Me.Controls.Add(Me.txtDescrizione)
        Me.Controls.Add(Me.lblDescrizione)
        Me.Controls.Add(Me.txtRevisione)
        Me.Controls.Add(Me.lblRevisione)
        Me.Controls.Add(Me.txtDataCreazione)
        Me.Controls.Add(Me.lblDataCreazione)
        Me.Controls.Add(Me.txtPartNumber)
        Me.Controls.Add(Me.lblPartNumber)
        Me.Controls.Add(Me.btnUmgRicerca)
        Me.Controls.Add(Me.btnUmtRicerca)
        Me.Controls.Add(Me.lblTitle)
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
        Me.Name = "frmPartnumberAnagrafica"
        Me.Text = "Gestione PartNumber"
        CType(Me.txtCodice.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bmToolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPartNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDataCreazione.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRevisione.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUmt.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUmtDescrizione.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUmg.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUmgDescrizione.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtId_sys.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescrizione.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCatPartNumberDescrizione.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCatPartNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMinimoScorta.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLeadTime.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUdmDimensione_A.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUdmDimensione_B.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUdmDimensione_C.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUdmCodice_C.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUdmCodice_B.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUdmCodice_A.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUdmDescrizione_A.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUdmDescrizione_B.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUdmDescrizione_C.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtZone.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFori.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNmc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOma.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chekFuoriStandard.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTipoParteDescrizione.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTipoParte.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtProgrammaDescrizione.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtProgramma.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMateriale.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSpecifica.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDurezza.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNote.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTargetVelnetra.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtClientePrincipaleDerscrizione.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtClientePrincipale.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chekCicloFuoriStandard.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbDifficolta.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.devGridClientiListino, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.devGridClientiListinoView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.devGridNormative, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.devGridNormativeView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.popUpMenuClienti, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.popUpMenuNormative, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
