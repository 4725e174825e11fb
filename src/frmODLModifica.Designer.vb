<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmODLModifica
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmODLModifica))
        Me.barForm = New DevExpress.XtraBars.Bar
        Me.btnSalva = New DevExpress.XtraBars.BarButtonItem
        Me.btnAggiorna = New DevExpress.XtraBars.BarButtonItem
        Me.btnStampa = New DevExpress.XtraBars.BarButtonItem
        Me.bmToolbar = New DevExpress.XtraBars.BarManager(Me.components)
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl
        Me.lblTitle = New DevExpress.XtraEditors.LabelControl
        Me.devGridNormative = New DevExpress.XtraGrid.GridControl
        Me.devGridNormativeView = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.tTimer = New System.Windows.Forms.Timer(Me.components)
        Me.pnLine = New System.Windows.Forms.Panel
        Me.lbltitolo = New System.Windows.Forms.Label
        Me.devGridControlli = New DevExpress.XtraGrid.GridControl
        Me.devGridControlliView = New DevExpress.XtraGrid.Views.Grid.GridView
        CType(Me.bmToolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.devGridNormative, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.devGridNormativeView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.devGridControlli, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.devGridControlliView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'barForm
        '
        Me.barForm.BarName = "Tools"
        Me.barForm.DockCol = 0
        Me.barForm.DockRow = 0
        Me.barForm.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.barForm.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnAggiorna, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnStampa, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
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
        Me.bmToolbar.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.btnSalva, Me.btnStampa, Me.btnAggiorna})
        Me.bmToolbar.MaxItemId = 6
        '
        'barDockControlTop
        '
        Me.barDockControlTop.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.barDockControlTop.Appearance.Options.UseBackColor = True
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.barDockControlTop.Size = New System.Drawing.Size(841, 31)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 467)
        Me.barDockControlBottom.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.barDockControlBottom.Size = New System.Drawing.Size(841, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 31)
        Me.barDockControlLeft.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 436)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(841, 31)
        Me.barDockControlRight.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 436)
        '
        'lblTitle
        '
        Me.lblTitle.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTitle.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.lblTitle.Appearance.Font = New System.Drawing.Font("Tahoma", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblTitle.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblTitle.Location = New System.Drawing.Point(639, 4)
        Me.lblTitle.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(190, 23)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = "Modifica ODL"
        '
        'devGridNormative
        '
        Me.devGridNormative.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.devGridNormative.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.devGridNormative.Location = New System.Drawing.Point(12, 84)
        Me.devGridNormative.MainView = Me.devGridNormativeView
        Me.devGridNormative.Name = "devGridNormative"
        Me.devGridNormative.Size = New System.Drawing.Size(449, 371)
        Me.devGridNormative.TabIndex = 5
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
        Me.devGridNormativeView.OptionsView.ShowAutoFilterRow = True
        Me.devGridNormativeView.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never
        Me.devGridNormativeView.OptionsView.ShowGroupPanel = False
        '
        'tTimer
        '
        Me.tTimer.Interval = 500
        '
        'pnLine
        '
        Me.pnLine.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnLine.BackColor = System.Drawing.Color.LightGray
        Me.pnLine.Location = New System.Drawing.Point(15, 67)
        Me.pnLine.Name = "pnLine"
        Me.pnLine.Size = New System.Drawing.Size(812, 1)
        Me.pnLine.TabIndex = 44
        '
        'lbltitolo
        '
        Me.lbltitolo.AutoSize = True
        Me.lbltitolo.BackColor = System.Drawing.Color.Transparent
        Me.lbltitolo.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbltitolo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(82, Byte), Integer))
        Me.lbltitolo.Location = New System.Drawing.Point(12, 35)
        Me.lbltitolo.Name = "lbltitolo"
        Me.lbltitolo.Size = New System.Drawing.Size(239, 29)
        Me.lbltitolo.TabIndex = 43
        Me.lbltitolo.Text = "Info Lavorazione"
        Me.lbltitolo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'devGridControlli
        '
        Me.devGridControlli.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.devGridControlli.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.devGridControlli.Location = New System.Drawing.Point(467, 84)
        Me.devGridControlli.MainView = Me.devGridControlliView
        Me.devGridControlli.Name = "devGridControlli"
        Me.devGridControlli.Size = New System.Drawing.Size(362, 371)
        Me.devGridControlli.TabIndex = 49
        Me.devGridControlli.TabStop = False
        Me.devGridControlli.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.devGridControlliView})
        '
        'devGridControlliView
        '
        Me.devGridControlliView.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.devGridControlliView.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.devGridControlliView.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.devGridControlliView.Appearance.FilterPanel.Options.UseBackColor = True
        Me.devGridControlliView.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.devGridControlliView.Appearance.FixedLine.Options.UseBackColor = True
        Me.devGridControlliView.Appearance.TopNewRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.devGridControlliView.Appearance.TopNewRow.Options.UseBackColor = True
        Me.devGridControlliView.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.None
        Me.devGridControlliView.GridControl = Me.devGridControlli
        Me.devGridControlliView.Name = "devGridControlliView"
        Me.devGridControlliView.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.devGridControlliView.OptionsView.ShowAutoFilterRow = True
        Me.devGridControlliView.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never
        Me.devGridControlliView.OptionsView.ShowGroupPanel = False
        '
        'frmODLModifica
        '
        Me.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Appearance.Options.UseBackColor = True
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(841, 467)
        Me.Controls.Add(Me.devGridControlli)
        Me.Controls.Add(Me.pnLine)
        Me.Controls.Add(Me.lbltitolo)
        Me.Controls.Add(Me.devGridNormative)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "frmODLModifica"
        Me.Text = "Modifica ODL"
        CType(Me.bmToolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.devGridNormative, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.devGridNormativeView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.devGridControlli, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.devGridControlliView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents barForm As DevExpress.XtraBars.Bar
    Friend WithEvents btnSalva As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnStampa As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bmToolbar As DevExpress.XtraBars.BarManager
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents lblTitle As DevExpress.XtraEditors.LabelControl
    Private WithEvents devGridNormative As DevExpress.XtraGrid.GridControl
    Private WithEvents devGridNormativeView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents tTimer As System.Windows.Forms.Timer
    Friend WithEvents pnLine As System.Windows.Forms.Panel
    Friend WithEvents lbltitolo As System.Windows.Forms.Label
    Private WithEvents devGridControlli As DevExpress.XtraGrid.GridControl
    Private WithEvents devGridControlliView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents btnAggiorna As DevExpress.XtraBars.BarButtonItem
End Class
