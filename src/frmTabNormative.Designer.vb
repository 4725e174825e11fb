Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTabNormative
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

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form.
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTabNormative))
        Me.lblCodice = New DevExpress.XtraEditors.LabelControl()
        Me.txtDescrizione = New DevExpress.XtraEditors.TextEdit()
        Me.lblDescrizione = New DevExpress.XtraEditors.LabelControl()
        Me.lblTitle = New DevExpress.XtraEditors.LabelControl()
        Me.txtRevisione = New DevExpress.XtraEditors.TextEdit()
        Me.lblRevisione = New DevExpress.XtraEditors.LabelControl()
        Me.lblSigla = New DevExpress.XtraEditors.LabelControl()
        Me.txtSigla = New DevExpress.XtraEditors.TextEdit()
        Me.lblLimitazioneNote = New DevExpress.XtraEditors.LabelControl()
        Me.txtLimitazioneNote = New DevExpress.XtraEditors.TextEdit()
        Me.lblListaControlliAssociati = New DevExpress.XtraEditors.LabelControl()
        Me.txtId_sys = New DevExpress.XtraEditors.TextEdit()
        Me.devGridListaControlli = New DevExpress.XtraGrid.GridControl()
        Me.devGridListaControlliView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.txtCodiceNormativa = New DevExpress.XtraEditors.TextEdit()
        Me.lblCodiceNormativa = New DevExpress.XtraEditors.LabelControl()
        Me.txtGruppoDescrizione = New DevExpress.XtraEditors.TextEdit()
        Me.txtGruppo = New DevExpress.XtraEditors.TextEdit()
        Me.btnGruppoRicerca = New DevExpress.XtraEditors.SimpleButton()
        Me.lblGruppo = New DevExpress.XtraEditors.LabelControl()
        Me.chekObsoleta = New System.Windows.Forms.CheckBox()
        Me.chekFlagModifica = New System.Windows.Forms.CheckBox()
        Me.devGridAttestatiClienti = New DevExpress.XtraGrid.GridControl()
        Me.devGridAttestatiClientiView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.lblAttestatiClienti = New DevExpress.XtraEditors.LabelControl()
        Me.gruopLavorazioneEsterna = New DevExpress.XtraEditors.GroupControl()
        Me.lblFornitore = New DevExpress.XtraEditors.LabelControl()
        Me.txtFornitoreDescrizione = New DevExpress.XtraEditors.TextEdit()
        Me.txtFornitore = New DevExpress.XtraEditors.TextEdit()
        Me.btnFornitoreRicerca = New DevExpress.XtraEditors.SimpleButton()
        Me.chekLavorazioneEsterna = New System.Windows.Forms.CheckBox()
        Me.lblDefaultLavorazione = New DevExpress.XtraEditors.LabelControl()
        Me.cmbDefaultLavorazione = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.chekCertificatoConformita = New System.Windows.Forms.CheckBox()
        Me.chekAttestatiClienti = New System.Windows.Forms.CheckBox()
        Me.popMenuControlli = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.barCollaudatoriAdd = New DevExpress.XtraBars.BarButtonItem()
        Me.barControlliPortaSopra = New DevExpress.XtraBars.BarButtonItem()
        Me.barControlliPortaSotto = New DevExpress.XtraBars.BarButtonItem()
        Me.barCollaudatoriDelete = New DevExpress.XtraBars.BarButtonItem()
        Me.barControlliAggiungi = New DevExpress.XtraBars.BarButtonItem()
        Me.barControlliElimina = New DevExpress.XtraBars.BarButtonItem()
        Me.bmToolbar = New DevExpress.XtraBars.BarManager(Me.components)
        Me.barForm = New DevExpress.XtraBars.Bar()
        Me.btnNuovo = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSalva = New DevExpress.XtraBars.BarButtonItem()
        Me.btnElimina = New DevExpress.XtraBars.BarButtonItem()
        Me.btnStampa = New DevExpress.XtraBars.BarButtonItem()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.BarButtonItem1 = New DevExpress.XtraBars.BarButtonItem()
        Me.barAttestatiAggiungi = New DevExpress.XtraBars.BarButtonItem()
        Me.barAttestatiElimina = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem2 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem3 = New DevExpress.XtraBars.BarButtonItem()
        Me.popMenuAttestati = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.lblCollaudatoriAutorizzati = New DevExpress.XtraEditors.LabelControl()
        Me.devGridCollaudatori = New DevExpress.XtraGrid.GridControl()
        Me.devGridCollaudatoriView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.popMenuCollaudatori = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.chekPrevistoConsumoMateriale = New System.Windows.Forms.CheckBox()
        CType(Me.txtDescrizione.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRevisione.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSigla.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLimitazioneNote.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtId_sys.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.devGridListaControlli, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.devGridListaControlliView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCodiceNormativa.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGruppoDescrizione.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGruppo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.devGridAttestatiClienti, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.devGridAttestatiClientiView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gruopLavorazioneEsterna, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gruopLavorazioneEsterna.SuspendLayout()
        CType(Me.txtFornitoreDescrizione.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFornitore.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbDefaultLavorazione.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.popMenuControlli, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bmToolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.popMenuAttestati, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.devGridCollaudatori, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.devGridCollaudatoriView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.popMenuCollaudatori, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblCodice
        '
        Me.lblCodice.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodice.Location = New System.Drawing.Point(91, 52)
        Me.lblCodice.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblCodice.Name = "lblCodice"
        Me.lblCodice.Size = New System.Drawing.Size(16, 14)
        Me.lblCodice.TabIndex = 0
        Me.lblCodice.Text = "ID:"
        '
        'txtDescrizione
        '
        Me.txtDescrizione.Location = New System.Drawing.Point(115, 80)
        Me.txtDescrizione.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtDescrizione.Name = "txtDescrizione"
        Me.txtDescrizione.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescrizione.Properties.Appearance.Options.UseFont = True
        Me.txtDescrizione.Properties.MaxLength = 45
        Me.txtDescrizione.Size = New System.Drawing.Size(557, 22)
        Me.txtDescrizione.TabIndex = 5
        '
        'lblDescrizione
        '
        Me.lblDescrizione.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDescrizione.Location = New System.Drawing.Point(42, 83)
        Me.lblDescrizione.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblDescrizione.Name = "lblDescrizione"
        Me.lblDescrizione.Size = New System.Drawing.Size(64, 14)
        Me.lblDescrizione.TabIndex = 4
        Me.lblDescrizione.Text = "Descrizione:"
        '
        'lblTitle
        '
        Me.lblTitle.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTitle.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.lblTitle.Appearance.Font = New System.Drawing.Font("Tahoma", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblTitle.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblTitle.Location = New System.Drawing.Point(608, 4)
        Me.lblTitle.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(228, 23)
        Me.lblTitle.TabIndex = 29
        Me.lblTitle.Text = "Tabella Normative"
        '
        'txtRevisione
        '
        Me.txtRevisione.Location = New System.Drawing.Point(115, 113)
        Me.txtRevisione.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtRevisione.Name = "txtRevisione"
        Me.txtRevisione.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRevisione.Properties.Appearance.Options.UseFont = True
        Me.txtRevisione.Properties.MaxLength = 10
        Me.txtRevisione.Size = New System.Drawing.Size(117, 22)
        Me.txtRevisione.TabIndex = 7
        '
        'lblRevisione
        '
        Me.lblRevisione.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRevisione.Location = New System.Drawing.Point(52, 116)
        Me.lblRevisione.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblRevisione.Name = "lblRevisione"
        Me.lblRevisione.Size = New System.Drawing.Size(54, 14)
        Me.lblRevisione.TabIndex = 6
        Me.lblRevisione.Text = "Revisione:"
        '
        'lblSigla
        '
        Me.lblSigla.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSigla.Location = New System.Drawing.Point(253, 117)
        Me.lblSigla.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblSigla.Name = "lblSigla"
        Me.lblSigla.Size = New System.Drawing.Size(28, 14)
        Me.lblSigla.TabIndex = 8
        Me.lblSigla.Text = "Sigla:"
        '
        'txtSigla
        '
        Me.txtSigla.Location = New System.Drawing.Point(287, 113)
        Me.txtSigla.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtSigla.Name = "txtSigla"
        Me.txtSigla.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSigla.Properties.Appearance.Options.UseFont = True
        Me.txtSigla.Properties.MaxLength = 50
        Me.txtSigla.Size = New System.Drawing.Size(385, 22)
        Me.txtSigla.TabIndex = 9
        '
        'lblLimitazioneNote
        '
        Me.lblLimitazioneNote.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLimitazioneNote.Location = New System.Drawing.Point(14, 147)
        Me.lblLimitazioneNote.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblLimitazioneNote.Name = "lblLimitazioneNote"
        Me.lblLimitazioneNote.Size = New System.Drawing.Size(95, 14)
        Me.lblLimitazioneNote.TabIndex = 10
        Me.lblLimitazioneNote.Text = "Limitazione/Note:"
        '
        'txtLimitazioneNote
        '
        Me.txtLimitazioneNote.Location = New System.Drawing.Point(115, 143)
        Me.txtLimitazioneNote.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtLimitazioneNote.Name = "txtLimitazioneNote"
        Me.txtLimitazioneNote.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLimitazioneNote.Properties.Appearance.Options.UseFont = True
        Me.txtLimitazioneNote.Properties.MaxLength = 50
        Me.txtLimitazioneNote.Size = New System.Drawing.Size(117, 22)
        Me.txtLimitazioneNote.TabIndex = 11
        '
        'lblListaControlliAssociati
        '
        Me.lblListaControlliAssociati.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblListaControlliAssociati.Appearance.ForeColor = System.Drawing.Color.Maroon
        Me.lblListaControlliAssociati.Location = New System.Drawing.Point(14, 394)
        Me.lblListaControlliAssociati.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblListaControlliAssociati.Name = "lblListaControlliAssociati"
        Me.lblListaControlliAssociati.Size = New System.Drawing.Size(75, 14)
        Me.lblListaControlliAssociati.TabIndex = 26
        Me.lblListaControlliAssociati.Text = "Lista Controlli:"
        '
        'txtId_sys
        '
        Me.txtId_sys.Location = New System.Drawing.Point(115, 50)
        Me.txtId_sys.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtId_sys.Name = "txtId_sys"
        Me.txtId_sys.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.txtId_sys.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtId_sys.Properties.Appearance.Options.UseBackColor = True
        Me.txtId_sys.Properties.Appearance.Options.UseFont = True
        Me.txtId_sys.Properties.ReadOnly = True
        Me.txtId_sys.Size = New System.Drawing.Size(117, 22)
        Me.txtId_sys.TabIndex = 1
        Me.txtId_sys.TabStop = False
        '
        'devGridListaControlli
        '
        Me.devGridListaControlli.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.devGridListaControlli.Location = New System.Drawing.Point(14, 410)
        Me.devGridListaControlli.MainView = Me.devGridListaControlliView
        Me.devGridListaControlli.Name = "devGridListaControlli"
        Me.devGridListaControlli.Size = New System.Drawing.Size(512, 192)
        Me.devGridListaControlli.TabIndex = 27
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
        'txtCodiceNormativa
        '
        Me.txtCodiceNormativa.Location = New System.Drawing.Point(287, 50)
        Me.txtCodiceNormativa.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtCodiceNormativa.Name = "txtCodiceNormativa"
        Me.txtCodiceNormativa.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodiceNormativa.Properties.Appearance.Options.UseFont = True
        Me.txtCodiceNormativa.Properties.MaxLength = 20
        Me.txtCodiceNormativa.Size = New System.Drawing.Size(385, 22)
        Me.txtCodiceNormativa.TabIndex = 3
        '
        'lblCodiceNormativa
        '
        Me.lblCodiceNormativa.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodiceNormativa.Location = New System.Drawing.Point(241, 52)
        Me.lblCodiceNormativa.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblCodiceNormativa.Name = "lblCodiceNormativa"
        Me.lblCodiceNormativa.Size = New System.Drawing.Size(40, 14)
        Me.lblCodiceNormativa.TabIndex = 2
        Me.lblCodiceNormativa.Text = "Codice:"
        '
        'txtGruppoDescrizione
        '
        Me.txtGruppoDescrizione.Location = New System.Drawing.Point(402, 143)
        Me.txtGruppoDescrizione.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtGruppoDescrizione.Name = "txtGruppoDescrizione"
        Me.txtGruppoDescrizione.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.txtGruppoDescrizione.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGruppoDescrizione.Properties.Appearance.Options.UseBackColor = True
        Me.txtGruppoDescrizione.Properties.Appearance.Options.UseFont = True
        Me.txtGruppoDescrizione.Properties.ReadOnly = True
        Me.txtGruppoDescrizione.Size = New System.Drawing.Size(270, 22)
        Me.txtGruppoDescrizione.TabIndex = 15
        Me.txtGruppoDescrizione.TabStop = False
        '
        'txtGruppo
        '
        Me.txtGruppo.Location = New System.Drawing.Point(287, 143)
        Me.txtGruppo.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtGruppo.Name = "txtGruppo"
        Me.txtGruppo.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtGruppo.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGruppo.Properties.Appearance.Options.UseBackColor = True
        Me.txtGruppo.Properties.Appearance.Options.UseFont = True
        Me.txtGruppo.Properties.MaxLength = 12
        Me.txtGruppo.Size = New System.Drawing.Size(79, 22)
        Me.txtGruppo.TabIndex = 13
        '
        'btnGruppoRicerca
        '
        Me.btnGruppoRicerca.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnGruppoRicerca.Image = CType(resources.GetObject("btnGruppoRicerca.Image"), System.Drawing.Image)
        Me.btnGruppoRicerca.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnGruppoRicerca.Location = New System.Drawing.Point(373, 143)
        Me.btnGruppoRicerca.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnGruppoRicerca.Name = "btnGruppoRicerca"
        Me.btnGruppoRicerca.Size = New System.Drawing.Size(23, 22)
        Me.btnGruppoRicerca.TabIndex = 14
        '
        'lblGruppo
        '
        Me.lblGruppo.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGruppo.Location = New System.Drawing.Point(237, 146)
        Me.lblGruppo.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblGruppo.Name = "lblGruppo"
        Me.lblGruppo.Size = New System.Drawing.Size(44, 14)
        Me.lblGruppo.TabIndex = 12
        Me.lblGruppo.Text = "Gruppo:"
        '
        'chekObsoleta
        '
        Me.chekObsoleta.AutoSize = True
        Me.chekObsoleta.Location = New System.Drawing.Point(760, 49)
        Me.chekObsoleta.Name = "chekObsoleta"
        Me.chekObsoleta.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chekObsoleta.Size = New System.Drawing.Size(77, 20)
        Me.chekObsoleta.TabIndex = 16
        Me.chekObsoleta.Text = "Obsoleta"
        Me.chekObsoleta.UseVisualStyleBackColor = True
        '
        'chekFlagModifica
        '
        Me.chekFlagModifica.AutoSize = True
        Me.chekFlagModifica.Location = New System.Drawing.Point(735, 75)
        Me.chekFlagModifica.Name = "chekFlagModifica"
        Me.chekFlagModifica.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chekFlagModifica.Size = New System.Drawing.Size(102, 20)
        Me.chekFlagModifica.TabIndex = 17
        Me.chekFlagModifica.Text = "Flag Modifica"
        Me.chekFlagModifica.UseVisualStyleBackColor = True
        '
        'devGridAttestatiClienti
        '
        Me.devGridAttestatiClienti.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.devGridAttestatiClienti.Location = New System.Drawing.Point(12, 205)
        Me.devGridAttestatiClienti.MainView = Me.devGridAttestatiClientiView
        Me.devGridAttestatiClienti.Name = "devGridAttestatiClienti"
        Me.devGridAttestatiClienti.Size = New System.Drawing.Size(823, 92)
        Me.devGridAttestatiClienti.TabIndex = 21
        Me.devGridAttestatiClienti.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.devGridAttestatiClientiView})
        '
        'devGridAttestatiClientiView
        '
        Me.devGridAttestatiClientiView.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.devGridAttestatiClientiView.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.devGridAttestatiClientiView.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.devGridAttestatiClientiView.Appearance.FilterPanel.Options.UseBackColor = True
        Me.devGridAttestatiClientiView.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.devGridAttestatiClientiView.Appearance.FixedLine.Options.UseBackColor = True
        Me.devGridAttestatiClientiView.Appearance.TopNewRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.devGridAttestatiClientiView.Appearance.TopNewRow.Options.UseBackColor = True
        Me.devGridAttestatiClientiView.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.None
        Me.devGridAttestatiClientiView.GridControl = Me.devGridAttestatiClienti
        Me.devGridAttestatiClientiView.Name = "devGridAttestatiClientiView"
        Me.devGridAttestatiClientiView.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.devGridAttestatiClientiView.OptionsView.ShowGroupPanel = False
        '
        'lblAttestatiClienti
        '
        Me.lblAttestatiClienti.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAttestatiClienti.Appearance.ForeColor = System.Drawing.Color.Maroon
        Me.lblAttestatiClienti.Location = New System.Drawing.Point(12, 184)
        Me.lblAttestatiClienti.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblAttestatiClienti.Name = "lblAttestatiClienti"
        Me.lblAttestatiClienti.Size = New System.Drawing.Size(88, 14)
        Me.lblAttestatiClienti.TabIndex = 20
        Me.lblAttestatiClienti.Text = "Attestati Clienti:"
        '
        'gruopLavorazioneEsterna
        '
        Me.gruopLavorazioneEsterna.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gruopLavorazioneEsterna.Controls.Add(Me.lblFornitore)
        Me.gruopLavorazioneEsterna.Controls.Add(Me.txtFornitoreDescrizione)
        Me.gruopLavorazioneEsterna.Controls.Add(Me.txtFornitore)
        Me.gruopLavorazioneEsterna.Controls.Add(Me.btnFornitoreRicerca)
        Me.gruopLavorazioneEsterna.Location = New System.Drawing.Point(253, 311)
        Me.gruopLavorazioneEsterna.Name = "gruopLavorazioneEsterna"
        Me.gruopLavorazioneEsterna.Size = New System.Drawing.Size(582, 78)
        Me.gruopLavorazioneEsterna.TabIndex = 25
        Me.gruopLavorazioneEsterna.Text = "Scelta Fornitore"
        '
        'lblFornitore
        '
        Me.lblFornitore.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFornitore.Location = New System.Drawing.Point(10, 40)
        Me.lblFornitore.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblFornitore.Name = "lblFornitore"
        Me.lblFornitore.Size = New System.Drawing.Size(53, 14)
        Me.lblFornitore.TabIndex = 0
        Me.lblFornitore.Text = "Fornitore:"
        '
        'txtFornitoreDescrizione
        '
        Me.txtFornitoreDescrizione.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFornitoreDescrizione.Location = New System.Drawing.Point(184, 37)
        Me.txtFornitoreDescrizione.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtFornitoreDescrizione.Name = "txtFornitoreDescrizione"
        Me.txtFornitoreDescrizione.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.txtFornitoreDescrizione.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFornitoreDescrizione.Properties.Appearance.Options.UseBackColor = True
        Me.txtFornitoreDescrizione.Properties.Appearance.Options.UseFont = True
        Me.txtFornitoreDescrizione.Properties.ReadOnly = True
        Me.txtFornitoreDescrizione.Size = New System.Drawing.Size(383, 22)
        Me.txtFornitoreDescrizione.TabIndex = 3
        Me.txtFornitoreDescrizione.TabStop = False
        '
        'txtFornitore
        '
        Me.txtFornitore.Location = New System.Drawing.Point(69, 37)
        Me.txtFornitore.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtFornitore.Name = "txtFornitore"
        Me.txtFornitore.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtFornitore.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFornitore.Properties.Appearance.Options.UseBackColor = True
        Me.txtFornitore.Properties.Appearance.Options.UseFont = True
        Me.txtFornitore.Size = New System.Drawing.Size(79, 22)
        Me.txtFornitore.TabIndex = 1
        '
        'btnFornitoreRicerca
        '
        Me.btnFornitoreRicerca.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnFornitoreRicerca.Image = CType(resources.GetObject("btnFornitoreRicerca.Image"), System.Drawing.Image)
        Me.btnFornitoreRicerca.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnFornitoreRicerca.Location = New System.Drawing.Point(155, 37)
        Me.btnFornitoreRicerca.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnFornitoreRicerca.Name = "btnFornitoreRicerca"
        Me.btnFornitoreRicerca.Size = New System.Drawing.Size(23, 22)
        Me.btnFornitoreRicerca.TabIndex = 2
        '
        'chekLavorazioneEsterna
        '
        Me.chekLavorazioneEsterna.AutoSize = True
        Me.chekLavorazioneEsterna.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chekLavorazioneEsterna.Location = New System.Drawing.Point(90, 346)
        Me.chekLavorazioneEsterna.Name = "chekLavorazioneEsterna"
        Me.chekLavorazioneEsterna.Size = New System.Drawing.Size(142, 20)
        Me.chekLavorazioneEsterna.TabIndex = 24
        Me.chekLavorazioneEsterna.Text = "Lavorazione Esterna"
        Me.chekLavorazioneEsterna.UseVisualStyleBackColor = True
        '
        'lblDefaultLavorazione
        '
        Me.lblDefaultLavorazione.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDefaultLavorazione.Location = New System.Drawing.Point(19, 316)
        Me.lblDefaultLavorazione.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblDefaultLavorazione.Name = "lblDefaultLavorazione"
        Me.lblDefaultLavorazione.Size = New System.Drawing.Size(67, 14)
        Me.lblDefaultLavorazione.TabIndex = 22
        Me.lblDefaultLavorazione.Text = "Lavorazione:"
        '
        'cmbDefaultLavorazione
        '
        Me.cmbDefaultLavorazione.Location = New System.Drawing.Point(90, 312)
        Me.cmbDefaultLavorazione.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cmbDefaultLavorazione.Name = "cmbDefaultLavorazione"
        Me.cmbDefaultLavorazione.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbDefaultLavorazione.Properties.Appearance.Options.UseFont = True
        Me.cmbDefaultLavorazione.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbDefaultLavorazione.Properties.Items.AddRange(New Object() {"-", "Prima Lavorazione", "Ultima Lavorazione"})
        Me.cmbDefaultLavorazione.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbDefaultLavorazione.Size = New System.Drawing.Size(142, 22)
        Me.cmbDefaultLavorazione.TabIndex = 23
        '
        'chekCertificatoConformita
        '
        Me.chekCertificatoConformita.AutoSize = True
        Me.chekCertificatoConformita.Location = New System.Drawing.Point(685, 101)
        Me.chekCertificatoConformita.Name = "chekCertificatoConformita"
        Me.chekCertificatoConformita.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chekCertificatoConformita.Size = New System.Drawing.Size(152, 20)
        Me.chekCertificatoConformita.TabIndex = 18
        Me.chekCertificatoConformita.Text = "Certificato Conformità"
        Me.chekCertificatoConformita.UseVisualStyleBackColor = True
        '
        'chekAttestatiClienti
        '
        Me.chekAttestatiClienti.AutoSize = True
        Me.chekAttestatiClienti.Location = New System.Drawing.Point(724, 127)
        Me.chekAttestatiClienti.Name = "chekAttestatiClienti"
        Me.chekAttestatiClienti.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chekAttestatiClienti.Size = New System.Drawing.Size(113, 20)
        Me.chekAttestatiClienti.TabIndex = 19
        Me.chekAttestatiClienti.Text = "Attestati Clienti"
        Me.chekAttestatiClienti.UseVisualStyleBackColor = True
        '
        'popMenuControlli
        '
        Me.popMenuControlli.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.barControlliAggiungi), New DevExpress.XtraBars.LinkPersistInfo(Me.barControlliPortaSopra), New DevExpress.XtraBars.LinkPersistInfo(Me.barControlliPortaSotto), New DevExpress.XtraBars.LinkPersistInfo(Me.barControlliElimina)})
        Me.popMenuControlli.Manager = Me.bmToolbar
        Me.popMenuControlli.Name = "popMenuControlli"
        '
        'barCollaudatoriAdd
        '
        Me.barCollaudatoriAdd.Caption = "Aggiungi"
        Me.barCollaudatoriAdd.Glyph = CType(resources.GetObject("barCollaudatoriAdd.Glyph"), System.Drawing.Image)
        Me.barCollaudatoriAdd.Id = 6
        Me.barCollaudatoriAdd.LargeGlyph = CType(resources.GetObject("barCollaudatoriAdd.LargeGlyph"), System.Drawing.Image)
        Me.barCollaudatoriAdd.Name = "barCollaudatoriAdd"
        '
        'barControlliPortaSopra
        '
        Me.barControlliPortaSopra.Caption = "Porta Sopra"
        Me.barControlliPortaSopra.Glyph = CType(resources.GetObject("barControlliPortaSopra.Glyph"), System.Drawing.Image)
        Me.barControlliPortaSopra.Id = 8
        Me.barControlliPortaSopra.LargeGlyph = CType(resources.GetObject("barControlliPortaSopra.LargeGlyph"), System.Drawing.Image)
        Me.barControlliPortaSopra.Name = "barControlliPortaSopra"
        '
        'barControlliPortaSotto
        '
        Me.barControlliPortaSotto.Caption = "Porta Sotto"
        Me.barControlliPortaSotto.Glyph = CType(resources.GetObject("barControlliPortaSotto.Glyph"), System.Drawing.Image)
        Me.barControlliPortaSotto.Id = 9
        Me.barControlliPortaSotto.LargeGlyph = CType(resources.GetObject("barControlliPortaSotto.LargeGlyph"), System.Drawing.Image)
        Me.barControlliPortaSotto.Name = "barControlliPortaSotto"
        '
        'barCollaudatoriDelete
        '
        Me.barCollaudatoriDelete.Caption = "Elimina"
        Me.barCollaudatoriDelete.Glyph = CType(resources.GetObject("barCollaudatoriDelete.Glyph"), System.Drawing.Image)
        Me.barCollaudatoriDelete.Id = 10
        Me.barCollaudatoriDelete.LargeGlyph = CType(resources.GetObject("barCollaudatoriDelete.LargeGlyph"), System.Drawing.Image)
        Me.barCollaudatoriDelete.Name = "barCollaudatoriDelete"
        '
        'barControlliAggiungi
        '
        Me.barControlliAggiungi.Caption = "Aggiungi"
        Me.barControlliAggiungi.Id = 14
        Me.barControlliAggiungi.Name = "barControlliAggiungi"
        '
        'barControlliElimina
        '
        Me.barControlliElimina.Caption = "Elimina"
        Me.barControlliElimina.Id = 15
        Me.barControlliElimina.Name = "barControlliElimina"
        '
        'bmToolbar
        '
        Me.bmToolbar.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.barForm})
        Me.bmToolbar.DockControls.Add(Me.barDockControlTop)
        Me.bmToolbar.DockControls.Add(Me.barDockControlBottom)
        Me.bmToolbar.DockControls.Add(Me.barDockControlLeft)
        Me.bmToolbar.DockControls.Add(Me.barDockControlRight)
        Me.bmToolbar.Form = Me
        Me.bmToolbar.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.btnNuovo, Me.btnSalva, Me.btnElimina, Me.btnStampa, Me.BarButtonItem1, Me.barCollaudatoriAdd, Me.barAttestatiAggiungi, Me.barControlliPortaSopra, Me.barControlliPortaSotto, Me.barCollaudatoriDelete, Me.barAttestatiElimina, Me.BarButtonItem2, Me.BarButtonItem3, Me.barControlliAggiungi, Me.barControlliElimina})
        Me.bmToolbar.MaxItemId = 16
        '
        'barForm
        '
        Me.barForm.BarName = "Tools"
        Me.barForm.DockCol = 0
        Me.barForm.DockRow = 0
        Me.barForm.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.barForm.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnNuovo), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSalva), New DevExpress.XtraBars.LinkPersistInfo(Me.btnElimina), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnStampa, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu)})
        Me.barForm.Text = "Tools"
        '
        'btnNuovo
        '
        Me.btnNuovo.Caption = "&Nuovo"
        Me.btnNuovo.Glyph = CType(resources.GetObject("btnNuovo.Glyph"), System.Drawing.Image)
        Me.btnNuovo.Id = 0
        Me.btnNuovo.LargeGlyph = CType(resources.GetObject("btnNuovo.LargeGlyph"), System.Drawing.Image)
        Me.btnNuovo.Name = "btnNuovo"
        Me.btnNuovo.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu
        '
        'btnSalva
        '
        Me.btnSalva.Caption = "&Salva"
        Me.btnSalva.Glyph = CType(resources.GetObject("btnSalva.Glyph"), System.Drawing.Image)
        Me.btnSalva.Id = 1
        Me.btnSalva.LargeGlyph = CType(resources.GetObject("btnSalva.LargeGlyph"), System.Drawing.Image)
        Me.btnSalva.Name = "btnSalva"
        Me.btnSalva.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu
        '
        'btnElimina
        '
        Me.btnElimina.Caption = "&Elimina"
        Me.btnElimina.Glyph = CType(resources.GetObject("btnElimina.Glyph"), System.Drawing.Image)
        Me.btnElimina.Id = 2
        Me.btnElimina.LargeGlyph = CType(resources.GetObject("btnElimina.LargeGlyph"), System.Drawing.Image)
        Me.btnElimina.Name = "btnElimina"
        Me.btnElimina.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu
        '
        'btnStampa
        '
        Me.btnStampa.Caption = "S&tampa"
        Me.btnStampa.Glyph = CType(resources.GetObject("btnStampa.Glyph"), System.Drawing.Image)
        Me.btnStampa.Id = 4
        Me.btnStampa.LargeGlyph = CType(resources.GetObject("btnStampa.LargeGlyph"), System.Drawing.Image)
        Me.btnStampa.Name = "btnStampa"
        '
        'barDockControlTop
        '
        Me.barDockControlTop.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.barDockControlTop.Appearance.Options.UseBackColor = True
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.barDockControlTop.Size = New System.Drawing.Size(848, 31)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 614)
        Me.barDockControlBottom.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.barDockControlBottom.Size = New System.Drawing.Size(848, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 31)
        Me.barDockControlLeft.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 583)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(848, 31)
        Me.barDockControlRight.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 583)
        '
        'BarButtonItem1
        '
        Me.BarButtonItem1.Caption = "BarButtonItem1"
        Me.BarButtonItem1.Id = 5
        Me.BarButtonItem1.Name = "BarButtonItem1"
        '
        'barAttestatiAggiungi
        '
        Me.barAttestatiAggiungi.Caption = "Aggiungi"
        Me.barAttestatiAggiungi.Glyph = CType(resources.GetObject("barAttestatiAggiungi.Glyph"), System.Drawing.Image)
        Me.barAttestatiAggiungi.Id = 7
        Me.barAttestatiAggiungi.LargeGlyph = CType(resources.GetObject("barAttestatiAggiungi.LargeGlyph"), System.Drawing.Image)
        Me.barAttestatiAggiungi.Name = "barAttestatiAggiungi"
        '
        'barAttestatiElimina
        '
        Me.barAttestatiElimina.Caption = "Elimina"
        Me.barAttestatiElimina.Glyph = CType(resources.GetObject("barAttestatiElimina.Glyph"), System.Drawing.Image)
        Me.barAttestatiElimina.Id = 11
        Me.barAttestatiElimina.LargeGlyph = CType(resources.GetObject("barAttestatiElimina.LargeGlyph"), System.Drawing.Image)
        Me.barAttestatiElimina.Name = "barAttestatiElimina"
        '
        'BarButtonItem2
        '
        Me.BarButtonItem2.Caption = "BarButtonItem2"
        Me.BarButtonItem2.Id = 12
        Me.BarButtonItem2.Name = "BarButtonItem2"
        '
        'BarButtonItem3
        '
        Me.BarButtonItem3.Caption = "BarButtonItem3"
        Me.BarButtonItem3.Id = 13
        Me.BarButtonItem3.Name = "BarButtonItem3"
        '
        'popMenuAttestati
        '
        Me.popMenuAttestati.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.barAttestatiAggiungi), New DevExpress.XtraBars.LinkPersistInfo(Me.barAttestatiElimina)})
        Me.popMenuAttestati.Manager = Me.bmToolbar
        Me.popMenuAttestati.Name = "popMenuAttestati"
        '
        'lblCollaudatoriAutorizzati
        '
        Me.lblCollaudatoriAutorizzati.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCollaudatoriAutorizzati.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCollaudatoriAutorizzati.Appearance.ForeColor = System.Drawing.Color.Maroon
        Me.lblCollaudatoriAutorizzati.Location = New System.Drawing.Point(537, 394)
        Me.lblCollaudatoriAutorizzati.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblCollaudatoriAutorizzati.Name = "lblCollaudatoriAutorizzati"
        Me.lblCollaudatoriAutorizzati.Size = New System.Drawing.Size(126, 14)
        Me.lblCollaudatoriAutorizzati.TabIndex = 26
        Me.lblCollaudatoriAutorizzati.Text = "Collaudatori Autorizzati:"
        '
        'devGridCollaudatori
        '
        Me.devGridCollaudatori.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.devGridCollaudatori.Location = New System.Drawing.Point(537, 410)
        Me.devGridCollaudatori.MainView = Me.devGridCollaudatoriView
        Me.devGridCollaudatori.Name = "devGridCollaudatori"
        Me.devGridCollaudatori.Size = New System.Drawing.Size(300, 192)
        Me.devGridCollaudatori.TabIndex = 27
        Me.devGridCollaudatori.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.devGridCollaudatoriView})
        '
        'devGridCollaudatoriView
        '
        Me.devGridCollaudatoriView.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.devGridCollaudatoriView.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.devGridCollaudatoriView.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.devGridCollaudatoriView.Appearance.FilterPanel.Options.UseBackColor = True
        Me.devGridCollaudatoriView.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.devGridCollaudatoriView.Appearance.FixedLine.Options.UseBackColor = True
        Me.devGridCollaudatoriView.Appearance.TopNewRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.devGridCollaudatoriView.Appearance.TopNewRow.Options.UseBackColor = True
        Me.devGridCollaudatoriView.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.None
        Me.devGridCollaudatoriView.GridControl = Me.devGridCollaudatori
        Me.devGridCollaudatoriView.Name = "devGridCollaudatoriView"
        Me.devGridCollaudatoriView.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.devGridCollaudatoriView.OptionsView.ShowGroupPanel = False
        '
        'popMenuCollaudatori
        '
        Me.popMenuCollaudatori.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.barCollaudatoriAdd), New DevExpress.XtraBars.LinkPersistInfo(Me.barCollaudatoriDelete)})
        Me.popMenuCollaudatori.Manager = Me.bmToolbar
        Me.popMenuCollaudatori.Name = "popMenuCollaudatori"
        '
        'chekPrevistoConsumoMateriale
        '
        Me.chekPrevistoConsumoMateriale.AutoSize = True
        Me.chekPrevistoConsumoMateriale.Location = New System.Drawing.Point(687, 153)
        Me.chekPrevistoConsumoMateriale.Name = "chekPrevistoConsumoMateriale"
        Me.chekPrevistoConsumoMateriale.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chekPrevistoConsumoMateriale.Size = New System.Drawing.Size(149, 20)
        Me.chekPrevistoConsumoMateriale.TabIndex = 19
        Me.chekPrevistoConsumoMateriale.Text = "Prev. Cons. Materiale"
        Me.chekPrevistoConsumoMateriale.UseVisualStyleBackColor = True
        '
        'frmTabNormative
        '
        Me.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Appearance.Options.UseBackColor = True
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(848, 614)
        Me.Controls.Add(Me.devGridListaControlli)
        Me.Controls.Add(Me.devGridCollaudatori)
        Me.Controls.Add(Me.chekPrevistoConsumoMateriale)
        Me.Controls.Add(Me.chekAttestatiClienti)
        Me.Controls.Add(Me.chekCertificatoConformita)
        Me.Controls.Add(Me.lblDefaultLavorazione)
        Me.Controls.Add(Me.cmbDefaultLavorazione)
        Me.Controls.Add(Me.chekLavorazioneEsterna)
        Me.Controls.Add(Me.gruopLavorazioneEsterna)
        Me.Controls.Add(Me.devGridAttestatiClienti)
        Me.Controls.Add(Me.lblAttestatiClienti)
        Me.Controls.Add(Me.chekFlagModifica)
        Me.Controls.Add(Me.chekObsoleta)
        Me.Controls.Add(Me.lblGruppo)
        Me.Controls.Add(Me.txtGruppoDescrizione)
        Me.Controls.Add(Me.txtGruppo)
        Me.Controls.Add(Me.btnGruppoRicerca)
        Me.Controls.Add(Me.txtCodiceNormativa)
        Me.Controls.Add(Me.lblCollaudatoriAutorizzati)
        Me.Controls.Add(Me.lblCodiceNormativa)
        Me.Controls.Add(Me.lblListaControlliAssociati)
        Me.Controls.Add(Me.txtSigla)
        Me.Controls.Add(Me.txtLimitazioneNote)
        Me.Controls.Add(Me.txtRevisione)
        Me.Controls.Add(Me.lblLimitazioneNote)
        Me.Controls.Add(Me.lblSigla)
        Me.Controls.Add(Me.lblRevisione)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.txtDescrizione)
        Me.Controls.Add(Me.lblDescrizione)
        Me.Controls.Add(Me.txtId_sys)
        Me.Controls.Add(Me.lblCodice)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "frmTabNormative"
        Me.Text = "Tabella Normative"
        CType(Me.txtDescrizione.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRevisione.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSigla.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLimitazioneNote.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtId_sys.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.devGridListaControlli, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.devGridListaControlliView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCodiceNormativa.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGruppoDescrizione.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGruppo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.devGridAttestatiClienti, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.devGridAttestatiClientiView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gruopLavorazioneEsterna, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gruopLavorazioneEsterna.ResumeLayout(False)
        Me.gruopLavorazioneEsterna.PerformLayout()
        CType(Me.txtFornitoreDescrizione.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFornitore.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbDefaultLavorazione.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.popMenuControlli, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bmToolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.popMenuAttestati, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.devGridCollaudatori, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.devGridCollaudatoriView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.popMenuCollaudatori, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblCodice As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtDescrizione As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblDescrizione As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblTitle As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtSigla As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtLimitazioneNote As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtRevisione As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblLimitazioneNote As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblSigla As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblRevisione As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblListaControlliAssociati As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtId_sys As DevExpress.XtraEditors.TextEdit
    Private WithEvents devGridListaControlli As DevExpress.XtraGrid.GridControl
    Private WithEvents devGridListaControlliView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents txtCodiceNormativa As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblCodiceNormativa As DevExpress.XtraEditors.LabelControl
    Friend WithEvents chekFlagModifica As CheckBox
    Friend WithEvents chekObsoleta As CheckBox
    Friend WithEvents lblGruppo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtGruppoDescrizione As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtGruppo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents btnGruppoRicerca As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents gruopLavorazioneEsterna As DevExpress.XtraEditors.GroupControl
    Friend WithEvents chekLavorazioneEsterna As CheckBox
    Friend WithEvents lblFornitore As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtFornitoreDescrizione As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtFornitore As DevExpress.XtraEditors.TextEdit
    Friend WithEvents btnFornitoreRicerca As DevExpress.XtraEditors.SimpleButton
    Private WithEvents devGridAttestatiClienti As DevExpress.XtraGrid.GridControl
    Private WithEvents devGridAttestatiClientiView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents lblAttestatiClienti As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblDefaultLavorazione As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbDefaultLavorazione As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents chekCertificatoConformita As CheckBox
    Friend WithEvents chekAttestatiClienti As CheckBox
    Friend WithEvents popMenuControlli As DevExpress.XtraBars.PopupMenu
    Friend WithEvents popMenuAttestati As DevExpress.XtraBars.PopupMenu
    Friend WithEvents bmToolbar As DevExpress.XtraBars.BarManager
    Friend WithEvents barForm As DevExpress.XtraBars.Bar
    Friend WithEvents btnNuovo As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnSalva As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnElimina As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnStampa As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarButtonItem1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barCollaudatoriAdd As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barAttestatiAggiungi As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barControlliPortaSopra As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barControlliPortaSotto As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barCollaudatoriDelete As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barAttestatiElimina As DevExpress.XtraBars.BarButtonItem
    Private WithEvents devGridCollaudatori As DevExpress.XtraGrid.GridControl
    Private WithEvents devGridCollaudatoriView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents lblCollaudatoriAutorizzati As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BarButtonItem2 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem3 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents popMenuCollaudatori As DevExpress.XtraBars.PopupMenu
    Friend WithEvents barControlliAggiungi As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barControlliElimina As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents chekPrevistoConsumoMateriale As CheckBox
End Class
