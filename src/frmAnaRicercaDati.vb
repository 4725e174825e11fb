<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmAnaRicercaDati
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Public fields below are set and read outside InitializeComponent, which touches none of
    ''' them; the string options use String.Empty as their unset value.
    ''' </summary>
    Public m_TipoRicerca As String = String.Empty
    ''' <summary>
    ''' Stays Nothing until a row is chosen; readers must handle Nothing.
    ''' </summary>
    Public m_DataRowSelect As DataRow = Nothing
    Public m_FilterColumnName As String = String.Empty
    Public m_GroupColumnName As String = String.Empty
    Public m_OrderColumnName As String = String.Empty
    ''' <summary>
    ''' These four flags start False, so each option stays off unless a caller sets it.
    ''' </summary>
    Public m_BestFitColumns As Boolean = False
    Public m_ViewIniziaLavorazione As Boolean = False
    Public m_SelectionModeCheckBox As Boolean = False
    Public m_LoadAll As Boolean = False
    Public nIdRow As Long = 0
    ''' <summary>
    ''' These have no initializer, so both tables stay Nothing until they are assigned.
    ''' </summary>
    Public oTableAccettazioniAttive As DataTable
    Public oTableNormativeGruppi As DataTable
    ''' <summary>
    ''' Nothing on a Long is 0, so an unset value and an id of 0 cannot be told apart.
    ''' </summary>
    Public nIdVernice As Long = Nothing
    ''' <summary>
    ''' Same as above: starts at 0, not at an empty marker.
    ''' </summary>
    Public m_filter_vernice As Long = Nothing
    Public bolUpdateGrid As Boolean = False

    ''' <summary>
    ''' Every control field is Nothing until InitializeComponent runs here.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components is created only in InitializeComponent and owns bmToolbar and
        ' RibbonMiniToolbar1, so disposing it releases them; skipped when called with disposing
        ' False, where managed objects must not be touched.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Base disposal runs last so the form's child controls are torn down after the components
        ' they use.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAnaRicercaDati))
        Me.barForm = New DevExpress.XtraBars.Bar()
        Me.btnIniziaLavorazione = New DevExpress.XtraBars.BarButtonItem()
        Me.btnNuovo = New DevExpress.XtraBars.BarButtonItem()
        Me.btnModifica = New DevExpress.XtraBars.BarButtonItem()
        Me.btnAggiorna = New DevExpress.XtraBars.BarButtonItem()
        Me.btnStampa = New DevExpress.XtraBars.BarButtonItem()
        Me.btnEsporta = New DevExpress.XtraBars.BarButtonItem()
        Me.btnTutti = New DevExpress.XtraBars.BarCheckItem()
        Me.btnInvioReport = New DevExpress.XtraBars.BarButtonItem()
        Me.bmToolbar = New DevExpress.XtraBars.BarManager(Me.components)
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.BarButtonItem1 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem2 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem3 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem4 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem5 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem6 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem7 = New DevExpress.XtraBars.BarButtonItem()
        Me.RepositoryItemCheckEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.RepositoryItemComboBox1 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.lblTitle = New DevExpress.XtraEditors.LabelControl()
        Me.pnlStatus = New System.Windows.Forms.Panel()
        Me.lblRecordCount = New DevExpress.XtraEditors.LabelControl()
        Me.devGrid = New DevExpress.XtraGrid.GridControl()
        Me.devGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.RibbonMiniToolbar1 = New DevExpress.XtraBars.Ribbon.RibbonMiniToolbar(Me.components)
        Me.RadialMenu1 = New DevExpress.XtraBars.Ribbon.RadialMenu()
        CType(Me.bmToolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlStatus.SuspendLayout()
        CType(Me.devGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.devGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadialMenu1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'barForm
        '
        Me.barForm.BarName = "Tools"
        Me.barForm.DockCol = 0
        Me.barForm.DockRow = 0
        Me.barForm.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.barForm.FloatLocation = New System.Drawing.Point(15, 136)
        Me.barForm.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnIniziaLavorazione), New DevExpress.XtraBars.LinkPersistInfo(Me.btnNuovo), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnModifica, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnAggiorna, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(Me.btnStampa), New DevExpress.XtraBars.LinkPersistInfo(Me.btnEsporta), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnTutti, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(Me.btnInvioReport)})
        Me.barForm.OptionsBar.AllowCollapse = True
        Me.barForm.OptionsBar.AllowDelete = True
        Me.barForm.OptionsBar.AllowRename = True
        Me.barForm.OptionsBar.DisableClose = True
        Me.barForm.OptionsBar.DisableCustomization = True
        Me.barForm.Text = "Tools"
        '
        'btnIniziaLavorazione
        '
        Me.btnIniziaLavorazione.Caption = "&Inizia Lavorazione"
        Me.btnIniziaLavorazione.Glyph = CType(resources.GetObject("btnIniziaLavorazione.Glyph"), System.Drawing.Image)
        Me.btnIniziaLavorazione.Id = 10
        Me.btnIniziaLavorazione.LargeGlyph = CType(resources.GetObject("btnIniziaLavorazione.LargeGlyph"), System.Drawing.Image)
        Me.btnIniziaLavorazione.Name = "btnIniziaLavorazione"
        Me.btnIniziaLavorazione.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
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
        'btnModifica
        '
        Me.btnModifica.Caption = "&Modifica"
        Me.btnModifica.Glyph = CType(resources.GetObject("btnModifica.Glyph"), System.Drawing.Image)
        Me.btnModifica.Id = 4
        Me.btnModifica.LargeGlyph = CType(resources.GetObject("btnModifica.LargeGlyph"), System.Drawing.Image)
        Me.btnModifica.Name = "btnModifica"
        '
        'btnAggiorna
        '
        Me.btnAggiorna.Caption = "&Aggiorna"
        Me.btnAggiorna.Glyph = CType(resources.GetObject("btnAggiorna.Glyph"), System.Drawing.Image)
        Me.btnAggiorna.Id = 5
        Me.btnAggiorna.LargeGlyph = CType(resources.GetObject("btnAggiorna.LargeGlyph"), System.Drawing.Image)
        Me.btnAggiorna.Name = "btnAggiorna"
        '
        'btnStampa
        '
        Me.btnStampa.Caption = "&Stampa"
        Me.btnStampa.Glyph = CType(resources.GetObject("btnStampa.Glyph"), System.Drawing.Image)
        Me.btnStampa.Id = 1
        Me.btnStampa.LargeGlyph = CType(resources.GetObject("btnStampa.LargeGlyph"), System.Drawing.Image)
        Me.btnStampa.Name = "btnStampa"
        Me.btnStampa.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'btnEsporta
        '
        Me.btnEsporta.Caption = "&Esporta"
        Me.btnEsporta.Glyph = CType(resources.GetObject("btnEsporta.Glyph"), System.Drawing.Image)
        Me.btnEsporta.Id = 2
        Me.btnEsporta.LargeGlyph = CType(resources.GetObject("btnEsporta.LargeGlyph"), System.Drawing.Image)
        Me.btnEsporta.Name = "btnEsporta"
        Me.btnEsporta.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'btnTutti
        '
        Me.btnTutti.Caption = "&Tutti"
        Me.btnTutti.Glyph = CType(resources.GetObject("btnTutti.Glyph"), System.Drawing.Image)
        Me.btnTutti.Id = 13
        Me.btnTutti.LargeGlyph = CType(resources.GetObject("btnTutti.LargeGlyph"), System.Drawing.Image)
        Me.btnTutti.Name = "btnTutti"
        '
        'btnInvioReport
        '
        Me.btnInvioReport.Caption = "&Invio Report"
        Me.btnInvioReport.Enabled = False
        Me.btnInvioReport.Glyph = CType(resources.GetObject("btnInvioReport.Glyph"), System.Drawing.Image)
        Me.btnInvioReport.Id = 22
        Me.btnInvioReport.LargeGlyph = CType(resources.GetObject("btnInvioReport.LargeGlyph"), System.Drawing.Image)
        Me.btnInvioReport.Name = "btnInvioReport"
        Me.btnInvioReport.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'bmToolbar
        '
        Me.bmToolbar.AllowCustomization = False
        Me.bmToolbar.AllowMoveBarOnToolbar = False
        Me.bmToolbar.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.barForm})
        Me.bmToolbar.DockControls.Add(Me.barDockControlTop)
        Me.bmToolbar.DockControls.Add(Me.barDockControlBottom)
        Me.bmToolbar.DockControls.Add(Me.barDockControlLeft)
        Me.bmToolbar.DockControls.Add(Me.barDockControlRight)
        Me.bmToolbar.Form = Me
        Me.bmToolbar.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.btnNuovo, Me.btnStampa, Me.btnEsporta, Me.btnModifica, Me.btnAggiorna, Me.btnIniziaLavorazione, Me.btnTutti, Me.BarButtonItem1, Me.BarButtonItem2, Me.BarButtonItem3, Me.BarButtonItem4, Me.BarButtonItem5, Me.BarButtonItem6, Me.BarButtonItem7, Me.btnInvioReport})
        Me.bmToolbar.MaxItemId = 23
        Me.bmToolbar.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCheckEdit1, Me.RepositoryItemComboBox1})
        '
        'barDockControlTop
        '
        Me.barDockControlTop.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.barDockControlTop.Appearance.Options.UseBackColor = True
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Size = New System.Drawing.Size(834, 31)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 428)
        Me.barDockControlBottom.Size = New System.Drawing.Size(834, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 31)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 397)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(834, 31)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 397)
        '
        'BarButtonItem1
        '
        Me.BarButtonItem1.Caption = "BarButtonItem1"
        Me.BarButtonItem1.Id = 14
        Me.BarButtonItem1.Name = "BarButtonItem1"
        '
        'BarButtonItem2
        '
        Me.BarButtonItem2.Caption = "BarButtonItem2"
        Me.BarButtonItem2.Id = 15
        Me.BarButtonItem2.Name = "BarButtonItem2"
        '
        'BarButtonItem3
        '
        Me.BarButtonItem3.Caption = "BarButtonItem3"
        Me.BarButtonItem3.Id = 16
        Me.BarButtonItem3.Name = "BarButtonItem3"
        '
        'BarButtonItem4
        '
        Me.BarButtonItem4.Caption = "BarButtonItem4"
        Me.BarButtonItem4.Id = 17
        Me.BarButtonItem4.Name = "BarButtonItem4"
        '
        'BarButtonItem5
        '
        Me.BarButtonItem5.Caption = "BarButtonItem5"
        Me.BarButtonItem5.Id = 18
        Me.BarButtonItem5.Name = "BarButtonItem5"
        '
        'BarButtonItem6
        '
        Me.BarButtonItem6.Caption = "BarButtonItem6"
        Me.BarButtonItem6.Id = 19
        Me.BarButtonItem6.Name = "BarButtonItem6"
        '
        'BarButtonItem7
        '
        Me.BarButtonItem7.Caption = "BarButtonItem7"
        Me.BarButtonItem7.Id = 20
        Me.BarButtonItem7.Name = "BarButtonItem7"
        '
        'RepositoryItemCheckEdit1
        '
        Me.RepositoryItemCheckEdit1.AutoHeight = False
        Me.RepositoryItemCheckEdit1.Caption = "Check"
        Me.RepositoryItemCheckEdit1.Name = "RepositoryItemCheckEdit1"
        '
        'RepositoryItemComboBox1
        '
        Me.RepositoryItemComboBox1.AutoHeight = False
        Me.RepositoryItemComboBox1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox1.Items.AddRange(New Object() {"Primi 1000", "Tutti"})
        Me.RepositoryItemComboBox1.Name = "RepositoryItemComboBox1"
        Me.RepositoryItemComboBox1.ReadOnly = True
        '
        'lblTitle
        '
        Me.lblTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTitle.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.lblTitle.Appearance.Font = New System.Drawing.Font("Tahoma", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblTitle.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.lblTitle.Location = New System.Drawing.Point(709, 6)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(113, 19)
        Me.lblTitle.TabIndex = 2
        Me.lblTitle.Text = "Ricerca Dati"
        '
        'pnlStatus
        '
        Me.pnlStatus.Controls.Add(Me.lblRecordCount)
        Me.pnlStatus.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlStatus.Location = New System.Drawing.Point(0, 401)
        Me.pnlStatus.Name = "pnlStatus"
        Me.pnlStatus.Size = New System.Drawing.Size(834, 27)
        Me.pnlStatus.TabIndex = 1
        '
        'lblRecordCount
        '
        Me.lblRecordCount.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblRecordCount.Location = New System.Drawing.Point(10, 7)
        Me.lblRecordCount.Name = "lblRecordCount"
        Me.lblRecordCount.Size = New System.Drawing.Size(59, 13)
        Me.lblRecordCount.TabIndex = 0
        Me.lblRecordCount.Text = "N° Record:"
        '
        'devGrid
        '
        Me.devGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.devGrid.Location = New System.Drawing.Point(0, 31)
        Me.devGrid.MainView = Me.devGridView
        Me.devGrid.Name = "devGrid"
        Me.devGrid.Size = New System.Drawing.Size(834, 370)
        Me.devGrid.TabIndex = 0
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
        Me.devGridView.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.devGridView.OptionsView.ShowAutoFilterRow = True
        Me.devGridView.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never
        Me.devGridView.OptionsView.ShowGroupPanel = False
        '
        'RibbonMiniToolbar1
        '
        '
        'RadialMenu1
        '
        Me.RadialMenu1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem2), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem3), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem4), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem5), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem6), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem7)})
        Me.RadialMenu1.Manager = Me.bmToolbar
        Me.RadialMenu1.Name = "RadialMenu1"
        '
        'frmAnaRicercaDati
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(834, 428)
        Me.Controls.Add(Me.devGrid)
        Me.Controls.Add(Me.pnlStatus)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmAnaRicercaDati"
        Me.Text = "Ricerca Dati"
        CType(Me.bmToolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlStatus.ResumeLayout(False)
        Me.pnlStatus.PerformLayout()
        CType(Me.devGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.devGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadialMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    ''' <summary>
    ''' barForm is the only bar in bmToolbar, and its links set the toolbar order of eight buttons,
    ''' from btnIniziaLavorazione first to btnInvioReport last.
    ''' </summary>
    Friend WithEvents barForm As DevExpress.XtraBars.Bar
    Friend WithEvents btnNuovo As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnStampa As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnEsporta As DevExpress.XtraBars.BarButtonItem
    ''' <summary>
    ''' MaxItemId 23 is one more than the highest item Id, which is 22 on btnInvioReport. Ids do not
    ''' follow toolbar order: btnNuovo is 0 and btnIniziaLavorazione is 10.
    ''' </summary>
    Friend WithEvents bmToolbar As DevExpress.XtraBars.BarManager
    ''' <summary>
    ''' Only the top dock has height (31) because barForm, the only bar, docks Top; the bottom, left
    ''' and right docks are sized to zero.
    ''' </summary>
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    ''' <summary>
    ''' The label is drawn at y 6 inside the 31-pixel top dock area, with the same background colour
    ''' (210, 221, 235) as barDockControlTop.
    ''' </summary>
    Friend WithEvents lblTitle As DevExpress.XtraEditors.LabelControl
    Friend WithEvents pnlStatus As System.Windows.Forms.Panel
    ''' <summary>
    ''' devGrid is added to Controls first, so it docks last and fills what is left: 428 client
    ''' height minus 31 for the top dock and 27 for pnlStatus gives 370.
    ''' </summary>
    Private WithEvents devGrid As DevExpress.XtraGrid.GridControl
    ''' <summary>
    ''' The view shows the auto-filter row but never the filter panel, so an active filter is not
    ''' summarized below the rows.
    ''' </summary>
    Private WithEvents devGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents btnModifica As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnAggiorna As DevExpress.XtraBars.BarButtonItem
    ''' <summary>
    ''' The label sits inside pnlStatus at (10, 7), not directly on the form.
    ''' </summary>
    Friend WithEvents lblRecordCount As DevExpress.XtraEditors.LabelControl
    Friend WithEvents RibbonMiniToolbar1 As DevExpress.XtraBars.Ribbon.RibbonMiniToolbar
    Friend WithEvents btnIniziaLavorazione As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RepositoryItemComboBox1 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents RepositoryItemCheckEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    ''' <summary>
    ''' A check item, so it keeps a toggled state where the other buttons only click.
    ''' </summary>
    Friend WithEvents btnTutti As DevExpress.XtraBars.BarCheckItem
    ''' <summary>
    ''' These seven items have Ids 14 to 20 and are linked only to RadialMenu1, not to barForm.
    ''' </summary>
    Friend WithEvents BarButtonItem1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem2 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem3 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem4 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem5 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem6 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem7 As DevExpress.XtraBars.BarButtonItem
    ''' <summary>
    ''' RadialMenu1 is managed by bmToolbar, whose Items list holds the seven buttons it links.
    ''' </summary>
    Friend WithEvents RadialMenu1 As DevExpress.XtraBars.Ribbon.RadialMenu
    ''' <summary>
    ''' Starts disabled in the designer, unlike the other toolbar buttons.
    ''' </summary>
    Friend WithEvents btnInvioReport As DevExpress.XtraBars.BarButtonItem
End Class
