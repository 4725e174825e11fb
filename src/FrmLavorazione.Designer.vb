<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLavorazione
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLavorazione))
        Me.btnSalva = New DevExpress.XtraBars.BarButtonItem()
        Me.btnElimina = New DevExpress.XtraBars.BarButtonItem()
        Me.bmToolbar = New DevExpress.XtraBars.BarManager(Me.components)
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.lblDescrizione = New DevExpress.XtraEditors.LabelControl()
        Me.lblBarcode = New DevExpress.XtraEditors.LabelControl()
        Me.txtBarcode = New DevExpress.XtraEditors.TextEdit()
        Me.txtData = New DevExpress.XtraEditors.DateEdit()
        Me.btnAvanzaLavorazione = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.bmToolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBarcode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtData.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtData.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        'bmToolbar
        '
        Me.bmToolbar.DockControls.Add(Me.barDockControlTop)
        Me.bmToolbar.DockControls.Add(Me.barDockControlBottom)
        Me.bmToolbar.DockControls.Add(Me.barDockControlLeft)
        Me.bmToolbar.DockControls.Add(Me.barDockControlRight)
        Me.bmToolbar.Form = Me
        Me.bmToolbar.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.btnSalva, Me.btnElimina})
        Me.bmToolbar.MaxItemId = 5
        '
        'barDockControlTop
        '
        Me.barDockControlTop.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.barDockControlTop.Appearance.Options.UseBackColor = True
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.barDockControlTop.Size = New System.Drawing.Size(406, 0)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 111)
        Me.barDockControlBottom.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.barDockControlBottom.Size = New System.Drawing.Size(406, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlLeft.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 111)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(406, 0)
        Me.barDockControlRight.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 111)
        '
        'lblDescrizione
        '
        Me.lblDescrizione.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDescrizione.Location = New System.Drawing.Point(12, 13)
        Me.lblDescrizione.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblDescrizione.Name = "lblDescrizione"
        Me.lblDescrizione.Size = New System.Drawing.Size(29, 14)
        Me.lblDescrizione.TabIndex = 2
        Me.lblDescrizione.Text = "Data:"
        '
        'lblBarcode
        '
        Me.lblBarcode.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBarcode.Location = New System.Drawing.Point(155, 13)
        Me.lblBarcode.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblBarcode.Name = "lblBarcode"
        Me.lblBarcode.Size = New System.Drawing.Size(48, 14)
        Me.lblBarcode.TabIndex = 0
        Me.lblBarcode.Text = "Barcode:"
        '
        'txtBarcode
        '
        Me.txtBarcode.Location = New System.Drawing.Point(155, 35)
        Me.txtBarcode.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtBarcode.Name = "txtBarcode"
        Me.txtBarcode.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBarcode.Properties.Appearance.Options.UseFont = True
        Me.txtBarcode.Properties.MaxLength = 100
        Me.txtBarcode.Size = New System.Drawing.Size(239, 26)
        Me.txtBarcode.TabIndex = 1
        '
        'txtData
        '
        Me.txtData.EditValue = Nothing
        Me.txtData.Location = New System.Drawing.Point(12, 35)
        Me.txtData.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtData.Name = "txtData"
        Me.txtData.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtData.Properties.Appearance.Options.UseFont = True
        Me.txtData.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtData.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtData.Properties.MaxLength = 100
        Me.txtData.Size = New System.Drawing.Size(137, 26)
        Me.txtData.TabIndex = 3
        '
        'btnAvanzaLavorazione
        '
        Me.btnAvanzaLavorazione.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAvanzaLavorazione.Appearance.BorderColor = System.Drawing.Color.Silver
        Me.btnAvanzaLavorazione.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAvanzaLavorazione.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(82, Byte), Integer))
        Me.btnAvanzaLavorazione.Appearance.Options.UseBorderColor = True
        Me.btnAvanzaLavorazione.Appearance.Options.UseFont = True
        Me.btnAvanzaLavorazione.Appearance.Options.UseForeColor = True
        Me.btnAvanzaLavorazione.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnAvanzaLavorazione.Location = New System.Drawing.Point(227, 74)
        Me.btnAvanzaLavorazione.Name = "btnAvanzaLavorazione"
        Me.btnAvanzaLavorazione.Size = New System.Drawing.Size(167, 25)
        Me.btnAvanzaLavorazione.TabIndex = 10
        Me.btnAvanzaLavorazione.Text = "&Inizia Lavorazione"
        '
        'frmLavorazione
        '
        Me.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Appearance.Options.UseBackColor = True
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(406, 111)
        Me.Controls.Add(Me.btnAvanzaLavorazione)
        Me.Controls.Add(Me.txtBarcode)
        Me.Controls.Add(Me.lblBarcode)
        Me.Controls.Add(Me.lblDescrizione)
        Me.Controls.Add(Me.txtData)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLavorazione"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Inizio Lavorazione"
        CType(Me.bmToolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBarcode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtData.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtData.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnSalva As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnElimina As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bmToolbar As DevExpress.XtraBars.BarManager
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents lblDescrizione As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtBarcode As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblBarcode As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtData As DevExpress.XtraEditors.DateEdit
    Friend WithEvents btnAvanzaLavorazione As DevExpress.XtraEditors.SimpleButton
End Class
