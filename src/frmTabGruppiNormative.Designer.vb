<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTabGruppiNormative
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTabGruppiNormative))
        Me.lblCodice = New DevExpress.XtraEditors.LabelControl()
        Me.txtCodice = New DevExpress.XtraEditors.TextEdit()
        Me.txtDescrizione = New DevExpress.XtraEditors.TextEdit()
        Me.lblDescrizione = New DevExpress.XtraEditors.LabelControl()
        Me.barForm = New DevExpress.XtraBars.Bar()
        Me.btnNuovo = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSalva = New DevExpress.XtraBars.BarButtonItem()
        Me.btnElimina = New DevExpress.XtraBars.BarButtonItem()
        Me.btnAggiornaNormative = New DevExpress.XtraBars.BarButtonItem()
        Me.btnStampaScheda = New DevExpress.XtraBars.BarButtonItem()
        Me.btnStampaRevisioni = New DevExpress.XtraBars.BarButtonItem()
        Me.bmToolbar = New DevExpress.XtraBars.BarManager(Me.components)
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.barControlliAggiungi = New DevExpress.XtraBars.BarButtonItem()
        Me.barControlliPortaSopra = New DevExpress.XtraBars.BarButtonItem()
        Me.barControlliPortaSotto = New DevExpress.XtraBars.BarButtonItem()
        Me.barControlliElimina = New DevExpress.XtraBars.BarButtonItem()
        Me.barControllElimina = New DevExpress.XtraBars.BarButtonItem()
        Me.barControlliEliminaNormative = New DevExpress.XtraBars.BarButtonItem()
        Me.barControlliVisualizza = New DevExpress.XtraBars.BarButtonItem()
        Me.lblTitle = New DevExpress.XtraEditors.LabelControl()
        Me.txtRevisione = New DevExpress.XtraEditors.TextEdit()
        Me.lblRevisione = New DevExpress.XtraEditors.LabelControl()
        Me.lblSigla = New DevExpress.XtraEditors.LabelControl()
        Me.txtSigla = New DevExpress.XtraEditors.TextEdit()
        Me.lblNoteRevisione = New DevExpress.XtraEditors.LabelControl()
        Me.txtNoteRevisione = New DevExpress.XtraEditors.TextEdit()
        Me.lblListaControlliAssociati = New DevExpress.XtraEditors.LabelControl()
        Me.txtId_sys = New DevExpress.XtraEditors.TextEdit()
        Me.devGridListaControlli = New DevExpress.XtraGrid.GridControl()
        Me.devGridListaControlliView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.popupMenuControlli = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.btnPortaSotto = New DevExpress.XtraEditors.SimpleButton()
        Me.btnPortaSopra = New DevExpress.XtraEditors.SimpleButton()
        Me.BarButtonItem1 = New DevExpress.XtraBars.BarButtonItem()
        CType(Me.txtCodice.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDescrizione.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bmToolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRevisione.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSigla.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNoteRevisione.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtId_sys.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.devGridListaControlli, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.devGridListaControlliView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.popupMenuControlli, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblCodice
        '
        Me.lblCodice.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodice.Location = New System.Drawing.Point(12, 43)
        Me.lblCodice.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblCodice.Name = "lblCodice"
        Me.lblCodice.Size = New System.Drawing.Size(40, 14)
        Me.lblCodice.TabIndex = 1
        Me.lblCodice.Text = "Codice:"
        '
        'txtCodice
        '
        Me.txtCodice.Location = New System.Drawing.Point(12, 60)
        Me.txtCodice.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtCodice.Name = "txtCodice"
        Me.txtCodice.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.txtCodice.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodice.Properties.Appearance.Options.UseBackColor = True
        Me.txtCodice.Properties.Appearance.Options.UseFont = True
        Me.txtCodice.Properties.ReadOnly = True
        Me.txtCodice.Size = New System.Drawing.Size(117, 22)
        Me.txtCodice.TabIndex = 2
        '
        'txtDescrizione
        '
        Me.txtDescrizione.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDescrizione.Location = New System.Drawing.Point(135, 60)
        Me.txtDescrizione.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtDescrizione.Name = "txtDescrizione"
        Me.txtDescrizione.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescrizione.Properties.Appearance.Options.UseFont = True
        Me.txtDescrizione.Size = New System.Drawing.Size(513, 22)
        Me.txtDescrizione.TabIndex = 4
        '
        'lblDescrizione
        '
        Me.lblDescrizione.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDescrizione.Location = New System.Drawing.Point(135, 43)
        Me.lblDescrizione.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblDescrizione.Name = "lblDescrizione"
        Me.lblDescrizione.Size = New System.Drawing.Size(64, 14)
        Me.lblDescrizione.TabIndex = 3
        Me.lblDescrizione.Text = "Descrizione:"
        '
        'barForm
        '
        Me.barForm.BarName = "Tools"
        Me.barForm.DockCol = 0
        Me.barForm.DockRow = 0
        Me.barForm.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.barForm.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnNuovo), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSalva), New DevExpress.XtraBars.LinkPersistInfo(Me.btnElimina), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnAggiornaNormative, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnStampaScheda, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnStampaRevisioni, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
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
        'btnAggiornaNormative
        '
        Me.btnAggiornaNormative.Caption = "&Aggiorna Normative"
        Me.btnAggiornaNormative.Glyph = CType(resources.GetObject("btnAggiornaNormative.Glyph"), System.Drawing.Image)
        Me.btnAggiornaNormative.Id = 13
        Me.btnAggiornaNormative.LargeGlyph = CType(resources.GetObject("btnAggiornaNormative.LargeGlyph"), System.Drawing.Image)
        Me.btnAggiornaNormative.Name = "btnAggiornaNormative"
        '
        'btnStampaScheda
        '
        Me.btnStampaScheda.Caption = "Stampa &Scheda"
        Me.btnStampaScheda.Glyph = CType(resources.GetObject("btnStampaScheda.Glyph"), System.Drawing.Image)
        Me.btnStampaScheda.Id = 4
        Me.btnStampaScheda.LargeGlyph = CType(resources.GetObject("btnStampaScheda.LargeGlyph"), System.Drawing.Image)
        Me.btnStampaScheda.Name = "btnStampaScheda"
        '
        'btnStampaRevisioni
        '
        Me.btnStampaRevisioni.Caption = "Stampa &Revisioni"
        Me.btnStampaRevisioni.Glyph = CType(resources.GetObject("btnStampaRevisioni.Glyph"), System.Drawing.Image)
        Me.btnStampaRevisioni.Id = 14
        Me.btnStampaRevisioni.LargeGlyph = CType(resources.GetObject("btnStampaRevisioni.LargeGlyph"), System.Drawing.Image)
        Me.btnStampaRevisioni.Name = "btnStampaRevisioni"
        '
        'bmToolbar
        '
        Me.bmToolbar.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.barForm})
        Me.bmToolbar.DockControls.Add(Me.barDockControlTop)
        Me.bmToolbar.DockControls.Add(Me.barDockControlBottom)
        Me.bmToolbar.DockControls.Add(Me.barDockControlLeft)
        Me.bmToolbar.DockControls.Add(Me.barDockControlRight)
        Me.bmToolbar.Form = Me
        Me.bmToolbar.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.btnNuovo, Me.btnSalva, Me.btnElimina, Me.btnStampaScheda, Me.barControlliAggiungi, Me.barControlliPortaSopra, Me.barControlliPortaSotto, Me.barControlliElimina, Me.barControllElimina, Me.barControlliEliminaNormative, Me.barControlliVisualizza, Me.btnAggiornaNormative, Me.btnStampaRevisioni})
        Me.bmToolbar.MaxItemId = 15
        '
        'barDockControlTop
        '
        Me.barDockControlTop.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.barDockControlTop.Appearance.Options.UseBackColor = True
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.barDockControlTop.Size = New System.Drawing.Size(784, 31)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 445)
        Me.barDockControlBottom.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.barDockControlBottom.Size = New System.Drawing.Size(784, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 31)
        Me.barDockControlLeft.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 414)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(784, 31)
        Me.barDockControlRight.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 414)
        '
        'barControlliAggiungi
        '
        Me.barControlliAggiungi.Caption = "Aggiungi Nuovo"
        Me.barControlliAggiungi.Glyph = CType(resources.GetObject("barControlliAggiungi.Glyph"), System.Drawing.Image)
        Me.barControlliAggiungi.Id = 5
        Me.barControlliAggiungi.LargeGlyph = CType(resources.GetObject("barControlliAggiungi.LargeGlyph"), System.Drawing.Image)
        Me.barControlliAggiungi.Name = "barControlliAggiungi"
        '
        'barControlliPortaSopra
        '
        Me.barControlliPortaSopra.Caption = "Porta Sopra"
        Me.barControlliPortaSopra.Glyph = CType(resources.GetObject("barControlliPortaSopra.Glyph"), System.Drawing.Image)
        Me.barControlliPortaSopra.Id = 6
        Me.barControlliPortaSopra.LargeGlyph = CType(resources.GetObject("barControlliPortaSopra.LargeGlyph"), System.Drawing.Image)
        Me.barControlliPortaSopra.Name = "barControlliPortaSopra"
        '
        'barControlliPortaSotto
        '
        Me.barControlliPortaSotto.Caption = "Porta Sotto"
        Me.barControlliPortaSotto.Glyph = CType(resources.GetObject("barControlliPortaSotto.Glyph"), System.Drawing.Image)
        Me.barControlliPortaSotto.Id = 7
        Me.barControlliPortaSotto.LargeGlyph = CType(resources.GetObject("barControlliPortaSotto.LargeGlyph"), System.Drawing.Image)
        Me.barControlliPortaSotto.Name = "barControlliPortaSotto"
        '
        'barControlliElimina
        '
        Me.barControlliElimina.Caption = "Elimina"
        Me.barControlliElimina.Glyph = CType(resources.GetObject("barControlliElimina.Glyph"), System.Drawing.Image)
        Me.barControlliElimina.Id = 8
        Me.barControlliElimina.LargeGlyph = CType(resources.GetObject("barControlliElimina.LargeGlyph"), System.Drawing.Image)
        Me.barControlliElimina.Name = "barControlliElimina"
        '
        'barControllElimina
        '
        Me.barControllElimina.Caption = "Elimina"
        Me.barControllElimina.Glyph = CType(resources.GetObject("barControllElimina.Glyph"), System.Drawing.Image)
        Me.barControllElimina.Id = 10
        Me.barControllElimina.LargeGlyph = CType(resources.GetObject("barControllElimina.LargeGlyph"), System.Drawing.Image)
        Me.barControllElimina.Name = "barControllElimina"
        '
        'barControlliEliminaNormative
        '
        Me.barControlliEliminaNormative.Caption = "Elimina da Normative"
        Me.barControlliEliminaNormative.Glyph = CType(resources.GetObject("barControlliEliminaNormative.Glyph"), System.Drawing.Image)
        Me.barControlliEliminaNormative.Id = 11
        Me.barControlliEliminaNormative.LargeGlyph = CType(resources.GetObject("barControlliEliminaNormative.LargeGlyph"), System.Drawing.Image)
        Me.barControlliEliminaNormative.Name = "barControlliEliminaNormative"
        '
        'barControlliVisualizza
        '
        Me.barControlliVisualizza.Caption = "Visualizza Controllo"
        Me.barControlliVisualizza.Glyph = CType(resources.GetObject("barControlliVisualizza.Glyph"), System.Drawing.Image)
        Me.barControlliVisualizza.Id = 12
        Me.barControlliVisualizza.LargeGlyph = CType(resources.GetObject("barControlliVisualizza.LargeGlyph"), System.Drawing.Image)
        Me.barControlliVisualizza.Name = "barControlliVisualizza"
        '
        'lblTitle
        '
        Me.lblTitle.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTitle.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.lblTitle.Appearance.Font = New System.Drawing.Font("Tahoma", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblTitle.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblTitle.Location = New System.Drawing.Point(616, 4)
        Me.lblTitle.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(156, 23)
        Me.lblTitle.TabIndex = 46
        Me.lblTitle.Text = "Gruppi Normative"
        '
        'txtRevisione
        '
        Me.txtRevisione.Location = New System.Drawing.Point(12, 107)
        Me.txtRevisione.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtRevisione.Name = "txtRevisione"
        Me.txtRevisione.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRevisione.Properties.Appearance.Options.UseFont = True
        Me.txtRevisione.Size = New System.Drawing.Size(117, 22)
        Me.txtRevisione.TabIndex = 8
        '
        'lblRevisione
        '
        Me.lblRevisione.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRevisione.Location = New System.Drawing.Point(12, 90)
        Me.lblRevisione.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblRevisione.Name = "lblRevisione"
        Me.lblRevisione.Size = New System.Drawing.Size(54, 14)
        Me.lblRevisione.TabIndex = 7
        Me.lblRevisione.Text = "Revisione:"
        '
        'lblSigla
        '
        Me.lblSigla.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSigla.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSigla.Location = New System.Drawing.Point(654, 43)
        Me.lblSigla.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblSigla.Name = "lblSigla"
        Me.lblSigla.Size = New System.Drawing.Size(28, 14)
        Me.lblSigla.TabIndex = 5
        Me.lblSigla.Text = "Sigla:"
        '
        'txtSigla
        '
        Me.txtSigla.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSigla.Location = New System.Drawing.Point(654, 60)
        Me.txtSigla.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtSigla.Name = "txtSigla"
        Me.txtSigla.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSigla.Properties.Appearance.Options.UseFont = True
        Me.txtSigla.Properties.Appearance.Options.UseTextOptions = True
        Me.txtSigla.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtSigla.Size = New System.Drawing.Size(117, 22)
        Me.txtSigla.TabIndex = 6
        '
        'lblNoteRevisione
        '
        Me.lblNoteRevisione.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNoteRevisione.Location = New System.Drawing.Point(135, 90)
        Me.lblNoteRevisione.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblNoteRevisione.Name = "lblNoteRevisione"
        Me.lblNoteRevisione.Size = New System.Drawing.Size(85, 14)
        Me.lblNoteRevisione.TabIndex = 9
        Me.lblNoteRevisione.Text = "Note Revisione:"
        '
        'txtNoteRevisione
        '
        Me.txtNoteRevisione.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNoteRevisione.Location = New System.Drawing.Point(135, 107)
        Me.txtNoteRevisione.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtNoteRevisione.Name = "txtNoteRevisione"
        Me.txtNoteRevisione.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNoteRevisione.Properties.Appearance.Options.UseFont = True
        Me.txtNoteRevisione.Size = New System.Drawing.Size(636, 22)
        Me.txtNoteRevisione.TabIndex = 10
        '
        'lblListaControlliAssociati
        '
        Me.lblListaControlliAssociati.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblListaControlliAssociati.Appearance.ForeColor = System.Drawing.Color.Maroon
        Me.lblListaControlliAssociati.Location = New System.Drawing.Point(12, 164)
        Me.lblListaControlliAssociati.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblListaControlliAssociati.Name = "lblListaControlliAssociati"
        Me.lblListaControlliAssociati.Size = New System.Drawing.Size(122, 14)
        Me.lblListaControlliAssociati.TabIndex = 14
        Me.lblListaControlliAssociati.Text = "Lista controlli associati:"
        '
        'txtId_sys
        '
        Me.txtId_sys.Location = New System.Drawing.Point(12, 137)
        Me.txtId_sys.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtId_sys.Name = "txtId_sys"
        Me.txtId_sys.Properties.Appearance.BackColor = System.Drawing.Color.Silver
        Me.txtId_sys.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtId_sys.Properties.Appearance.Options.UseBackColor = True
        Me.txtId_sys.Properties.Appearance.Options.UseFont = True
        Me.txtId_sys.Properties.ReadOnly = True
        Me.txtId_sys.Size = New System.Drawing.Size(117, 22)
        Me.txtId_sys.TabIndex = 0
        Me.txtId_sys.Visible = False
        '
        'devGridListaControlli
        '
        Me.devGridListaControlli.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.devGridListaControlli.Location = New System.Drawing.Point(41, 182)
        Me.devGridListaControlli.MainView = Me.devGridListaControlliView
        Me.devGridListaControlli.Name = "devGridListaControlli"
        Me.devGridListaControlli.Size = New System.Drawing.Size(730, 251)
        Me.devGridListaControlli.TabIndex = 15
        Me.devGridListaControlli.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.devGridListaControlliView})
        '
        'devGridListaControlliView
        '
        Me.devGridListaControlliView.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.devGridListaControlliView.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.devGridListaControlliView.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.devGridListaControlliView.Appearance.FilterPanel.Options.UseBackColor = True
        Me.devGridListaControlliView.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.devGridListaControlliView.Appearance.FixedLine.Options.UseBackColor = True
        Me.devGridListaControlliView.Appearance.TopNewRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.devGridListaControlliView.Appearance.TopNewRow.Options.UseBackColor = True
        Me.devGridListaControlliView.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.None
        Me.devGridListaControlliView.GridControl = Me.devGridListaControlli
        Me.devGridListaControlliView.Name = "devGridListaControlliView"
        Me.devGridListaControlliView.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.devGridListaControlliView.OptionsView.ShowGroupPanel = False
        '
        'popupMenuControlli
        '
        Me.popupMenuControlli.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.barControlliVisualizza), New DevExpress.XtraBars.LinkPersistInfo(Me.barControlliAggiungi), New DevExpress.XtraBars.LinkPersistInfo(Me.barControlliPortaSopra), New DevExpress.XtraBars.LinkPersistInfo(Me.barControlliPortaSotto), New DevExpress.XtraBars.LinkPersistInfo(Me.barControllElimina), New DevExpress.XtraBars.LinkPersistInfo(Me.barControlliEliminaNormative)})
        Me.popupMenuControlli.Manager = Me.bmToolbar
        Me.popupMenuControlli.Name = "popupMenuControlli"
        '
        'btnPortaSotto
        '
        Me.btnPortaSotto.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnPortaSotto.Image = CType(resources.GetObject("btnPortaSotto.Image"), System.Drawing.Image)
        Me.btnPortaSotto.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.btnPortaSotto.Location = New System.Drawing.Point(12, 212)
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
        Me.btnPortaSopra.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.btnPortaSopra.Location = New System.Drawing.Point(12, 182)
        Me.btnPortaSopra.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnPortaSopra.Name = "btnPortaSopra"
        Me.btnPortaSopra.Size = New System.Drawing.Size(23, 22)
        Me.btnPortaSopra.TabIndex = 90
        Me.btnPortaSopra.TabStop = False
        '
        'BarButtonItem1
        '
        Me.BarButtonItem1.Caption = "S&tampa"
        Me.BarButtonItem1.Glyph = CType(resources.GetObject("BarButtonItem1.Glyph"), System.Drawing.Image)
        Me.BarButtonItem1.Id = 4
        Me.BarButtonItem1.LargeGlyph = CType(resources.GetObject("BarButtonItem1.LargeGlyph"), System.Drawing.Image)
        Me.BarButtonItem1.Name = "BarButtonItem1"
        '
        'frmTabGruppiNormative
        '
        Me.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Appearance.Options.UseBackColor = True
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 445)
        Me.Controls.Add(Me.btnPortaSotto)
        Me.Controls.Add(Me.btnPortaSopra)
        Me.Controls.Add(Me.devGridListaControlli)
        Me.Controls.Add(Me.lblListaControlliAssociati)
        Me.Controls.Add(Me.txtSigla)
        Me.Controls.Add(Me.txtNoteRevisione)
        Me.Controls.Add(Me.txtRevisione)
        Me.Controls.Add(Me.lblNoteRevisione)
        Me.Controls.Add(Me.lblSigla)
        Me.Controls.Add(Me.lblRevisione)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.txtDescrizione)
        Me.Controls.Add(Me.lblDescrizione)
        Me.Controls.Add(Me.txtId_sys)
        Me.Controls.Add(Me.txtCodice)
        Me.Controls.Add(Me.lblCodice)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "frmTabGruppiNormative"
        Me.Text = "Gruppi Normative"
        CType(Me.txtCodice.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescrizione.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bmToolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRevisione.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSigla.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNoteRevisione.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtId_sys.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.devGridListaControlli, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.devGridListaControlliView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.popupMenuControlli, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblCodice As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtCodice As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtDescrizione As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblDescrizione As DevExpress.XtraEditors.LabelControl
    Friend WithEvents barForm As DevExpress.XtraBars.Bar
    Friend WithEvents btnNuovo As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnSalva As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnElimina As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnStampaScheda As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bmToolbar As DevExpress.XtraBars.BarManager
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents lblTitle As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtSigla As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtNoteRevisione As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtRevisione As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblNoteRevisione As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblSigla As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblRevisione As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblListaControlliAssociati As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtId_sys As DevExpress.XtraEditors.TextEdit
    Private WithEvents devGridListaControlli As DevExpress.XtraGrid.GridControl
    Private WithEvents devGridListaControlliView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents popupMenuControlli As DevExpress.XtraBars.PopupMenu
    Friend WithEvents barControlliAggiungi As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barControlliPortaSopra As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barControlliPortaSotto As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barControlliElimina As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barControllElimina As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barControlliEliminaNormative As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barControlliVisualizza As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnPortaSotto As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnPortaSopra As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnAggiornaNormative As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnStampaRevisioni As DevExpress.XtraBars.BarButtonItem
End Class
