<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStatisticaDeltaConvalida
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmStatisticaDeltaConvalida))
        Me.txtDataDal = New DevExpress.XtraEditors.TextEdit()
        Me.lblDescrizione = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.txtDataAl = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.txtOperatore = New DevExpress.XtraEditors.TextEdit()
        Me.pnLine = New System.Windows.Forms.Panel()
        Me.lbltitolo = New System.Windows.Forms.Label()
        Me.btnConvalida = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.txtDataDal.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDataAl.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOperatore.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtDataDal
        '
        Me.txtDataDal.Location = New System.Drawing.Point(23, 66)
        Me.txtDataDal.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtDataDal.Name = "txtDataDal"
        Me.txtDataDal.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.txtDataDal.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDataDal.Properties.Appearance.Options.UseBackColor = True
        Me.txtDataDal.Properties.Appearance.Options.UseFont = True
        Me.txtDataDal.Properties.MaxLength = 100
        Me.txtDataDal.Properties.ReadOnly = True
        Me.txtDataDal.Size = New System.Drawing.Size(126, 22)
        Me.txtDataDal.TabIndex = 5
        '
        'lblDescrizione
        '
        Me.lblDescrizione.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDescrizione.Location = New System.Drawing.Point(23, 49)
        Me.lblDescrizione.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblDescrizione.Name = "lblDescrizione"
        Me.lblDescrizione.Size = New System.Drawing.Size(49, 14)
        Me.lblDescrizione.TabIndex = 4
        Me.lblDescrizione.Text = "Data Dal:"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.Location = New System.Drawing.Point(155, 49)
        Me.LabelControl1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(43, 14)
        Me.LabelControl1.TabIndex = 6
        Me.LabelControl1.Text = "Data Al:"
        '
        'txtDataAl
        '
        Me.txtDataAl.Location = New System.Drawing.Point(155, 66)
        Me.txtDataAl.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtDataAl.Name = "txtDataAl"
        Me.txtDataAl.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.txtDataAl.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDataAl.Properties.Appearance.Options.UseBackColor = True
        Me.txtDataAl.Properties.Appearance.Options.UseFont = True
        Me.txtDataAl.Properties.MaxLength = 100
        Me.txtDataAl.Properties.ReadOnly = True
        Me.txtDataAl.Size = New System.Drawing.Size(126, 22)
        Me.txtDataAl.TabIndex = 7
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl2.Location = New System.Drawing.Point(23, 96)
        Me.LabelControl2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(60, 14)
        Me.LabelControl2.TabIndex = 0
        Me.LabelControl2.Text = "Operatore:"
        '
        'txtOperatore
        '
        Me.txtOperatore.Location = New System.Drawing.Point(23, 113)
        Me.txtOperatore.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtOperatore.Name = "txtOperatore"
        Me.txtOperatore.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOperatore.Properties.Appearance.Options.UseFont = True
        Me.txtOperatore.Properties.MaxLength = 100
        Me.txtOperatore.Size = New System.Drawing.Size(444, 22)
        Me.txtOperatore.TabIndex = 1
        '
        'pnLine
        '
        Me.pnLine.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnLine.BackColor = System.Drawing.Color.LightGray
        Me.pnLine.Location = New System.Drawing.Point(19, 41)
        Me.pnLine.Name = "pnLine"
        Me.pnLine.Size = New System.Drawing.Size(448, 1)
        Me.pnLine.TabIndex = 3
        '
        'lbltitolo
        '
        Me.lbltitolo.AutoSize = True
        Me.lbltitolo.BackColor = System.Drawing.Color.Transparent
        Me.lbltitolo.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbltitolo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(82, Byte), Integer))
        Me.lbltitolo.Location = New System.Drawing.Point(12, 9)
        Me.lbltitolo.Name = "lbltitolo"
        Me.lbltitolo.Size = New System.Drawing.Size(357, 29)
        Me.lbltitolo.TabIndex = 54
        Me.lbltitolo.Text = "Convalida Statistica Delta"
        Me.lbltitolo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnConvalida
        '
        Me.btnConvalida.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnConvalida.Appearance.BorderColor = System.Drawing.Color.Silver
        Me.btnConvalida.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnConvalida.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(82, Byte), Integer))
        Me.btnConvalida.Appearance.Options.UseBorderColor = True
        Me.btnConvalida.Appearance.Options.UseFont = True
        Me.btnConvalida.Appearance.Options.UseForeColor = True
        Me.btnConvalida.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnConvalida.Location = New System.Drawing.Point(293, 142)
        Me.btnConvalida.Name = "btnConvalida"
        Me.btnConvalida.Size = New System.Drawing.Size(174, 33)
        Me.btnConvalida.TabIndex = 2
        Me.btnConvalida.Text = "&Convalida Statistica"
        '
        'frmStatisticaDeltaConvalida
        '
        Me.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Appearance.Options.UseBackColor = True
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(484, 183)
        Me.Controls.Add(Me.btnConvalida)
        Me.Controls.Add(Me.pnLine)
        Me.Controls.Add(Me.lbltitolo)
        Me.Controls.Add(Me.txtOperatore)
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.txtDataAl)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.txtDataDal)
        Me.Controls.Add(Me.lblDescrizione)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmStatisticaDeltaConvalida"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Convalida Statistica Delta"
        CType(Me.txtDataDal.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDataAl.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOperatore.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtDataDal As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblDescrizione As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtOperatore As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtDataAl As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents pnLine As System.Windows.Forms.Panel
    Friend WithEvents lbltitolo As System.Windows.Forms.Label
    Friend WithEvents btnConvalida As DevExpress.XtraEditors.SimpleButton
End Class
