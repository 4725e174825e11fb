<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmClientiPN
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmClientiPN))
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.BarDockControl1 = New DevExpress.XtraBars.BarDockControl()
        Me.BarDockControl2 = New DevExpress.XtraBars.BarDockControl()
        Me.lblNormativa = New System.Windows.Forms.Label()
        Me.pnLine = New System.Windows.Forms.Panel()
        Me.devGrid = New DevExpress.XtraGrid.GridControl()
        Me.devGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.pnlStatus = New System.Windows.Forms.Panel()
        Me.lblControlli = New System.Windows.Forms.Label()
        CType(Me.devGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.devGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 437)
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Size = New System.Drawing.Size(717, 0)
        '
        'BarDockControl1
        '
        Me.BarDockControl1.CausesValidation = False
        Me.BarDockControl1.Dock = System.Windows.Forms.DockStyle.Left
        Me.BarDockControl1.Location = New System.Drawing.Point(0, 0)
        Me.BarDockControl1.Size = New System.Drawing.Size(0, 437)
        '
        'BarDockControl2
        '
        Me.BarDockControl2.CausesValidation = False
        Me.BarDockControl2.Dock = System.Windows.Forms.DockStyle.Top
        Me.BarDockControl2.Location = New System.Drawing.Point(0, 0)
        Me.BarDockControl2.Size = New System.Drawing.Size(717, 0)
        '
        'lblNormativa
        '
        Me.lblNormativa.AutoSize = True
        Me.lblNormativa.BackColor = System.Drawing.Color.Transparent
        Me.lblNormativa.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNormativa.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(82, Byte), Integer))
        Me.lblNormativa.Location = New System.Drawing.Point(12, 13)
        Me.lblNormativa.Name = "lblNormativa"
        Me.lblNormativa.Size = New System.Drawing.Size(172, 18)
        Me.lblNormativa.TabIndex = 41
        Me.lblNormativa.Text = "Clienti Partnumber"
        Me.lblNormativa.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnLine
        '
        Me.pnLine.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnLine.BackColor = System.Drawing.Color.LightGray
        Me.pnLine.Location = New System.Drawing.Point(15, 41)
        Me.pnLine.Name = "pnLine"
        Me.pnLine.Size = New System.Drawing.Size(693, 1)
        Me.pnLine.TabIndex = 42
        '
        'devGrid
        '
        Me.devGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.devGrid.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.devGrid.Location = New System.Drawing.Point(15, 72)
        Me.devGrid.MainView = Me.devGridView
        Me.devGrid.Name = "devGrid"
        Me.devGrid.Size = New System.Drawing.Size(690, 348)
        Me.devGrid.TabIndex = 2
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
        Me.devGridView.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.devGridView.OptionsView.ShowAutoFilterRow = True
        Me.devGridView.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never
        Me.devGridView.OptionsView.ShowGroupPanel = False
        '
        'pnlStatus
        '
        Me.pnlStatus.BackColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(82, Byte), Integer))
        Me.pnlStatus.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlStatus.Location = New System.Drawing.Point(0, 429)
        Me.pnlStatus.Name = "pnlStatus"
        Me.pnlStatus.Size = New System.Drawing.Size(717, 8)
        Me.pnlStatus.TabIndex = 61
        '
        'lblControlli
        '
        Me.lblControlli.AutoSize = True
        Me.lblControlli.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblControlli.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(82, Byte), Integer))
        Me.lblControlli.Location = New System.Drawing.Point(12, 50)
        Me.lblControlli.Name = "lblControlli"
        Me.lblControlli.Size = New System.Drawing.Size(184, 16)
        Me.lblControlli.TabIndex = 56
        Me.lblControlli.Text = "Partnumber / Clienti Particolari"
        '
        'frmClientiPN
        '
        Me.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.Appearance.Options.UseBackColor = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(717, 437)
        Me.Controls.Add(Me.pnlStatus)
        Me.Controls.Add(Me.devGrid)
        Me.Controls.Add(Me.lblControlli)
        Me.Controls.Add(Me.pnLine)
        Me.Controls.Add(Me.lblNormativa)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Controls.Add(Me.BarDockControl1)
        Me.Controls.Add(Me.BarDockControl2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmClientiPN"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Clienti Partnumber"
        CType(Me.devGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.devGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarDockControl1 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarDockControl2 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents lblNormativa As System.Windows.Forms.Label
    Friend WithEvents pnLine As System.Windows.Forms.Panel
    Private WithEvents devGrid As DevExpress.XtraGrid.GridControl
    Private WithEvents devGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents pnlStatus As System.Windows.Forms.Panel
    Friend WithEvents lblControlli As System.Windows.Forms.Label
End Class
