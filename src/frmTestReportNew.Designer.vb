<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTestReportNew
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTestReportNew))
        Me.txtData = New DevExpress.XtraEditors.TextEdit()
        Me.lblDescrizione = New DevExpress.XtraEditors.LabelControl()
        Me.pnLine = New System.Windows.Forms.Panel()
        Me.lbltitolo = New System.Windows.Forms.Label()
        Me.btnCreaReport = New DevExpress.XtraEditors.SimpleButton()
        Me.cmbTestReport = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.lblRepartoLavorazione = New DevExpress.XtraEditors.LabelControl()
        Me.txtAccettazione = New DevExpress.XtraEditors.TextEdit()
        Me.lblCliente = New DevExpress.XtraEditors.LabelControl()
        Me.btnClienteAccettazione = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.txtData.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbTestReport.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAccettazione.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtData
        '
        Me.txtData.Location = New System.Drawing.Point(23, 69)
        Me.txtData.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtData.Name = "txtData"
        Me.txtData.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.txtData.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtData.Properties.Appearance.Options.UseBackColor = True
        Me.txtData.Properties.Appearance.Options.UseFont = True
        Me.txtData.Properties.MaxLength = 100
        Me.txtData.Properties.ReadOnly = True
        Me.txtData.Size = New System.Drawing.Size(126, 22)
        Me.txtData.TabIndex = 5
        '
        'lblDescrizione
        '
        Me.lblDescrizione.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDescrizione.Location = New System.Drawing.Point(23, 52)
        Me.lblDescrizione.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblDescrizione.Name = "lblDescrizione"
        Me.lblDescrizione.Size = New System.Drawing.Size(29, 14)
        Me.lblDescrizione.TabIndex = 4
        Me.lblDescrizione.Text = "Data:"
        '
        'pnLine
        '
        Me.pnLine.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnLine.BackColor = System.Drawing.Color.LightGray
        Me.pnLine.Location = New System.Drawing.Point(19, 41)
        Me.pnLine.Name = "pnLine"
        Me.pnLine.Size = New System.Drawing.Size(303, 1)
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
        Me.lbltitolo.Size = New System.Drawing.Size(262, 29)
        Me.lbltitolo.TabIndex = 54
        Me.lbltitolo.Text = "Nuovo Test Report"
        Me.lbltitolo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnCreaReport
        '
        Me.btnCreaReport.Appearance.BorderColor = System.Drawing.Color.Silver
        Me.btnCreaReport.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCreaReport.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(82, Byte), Integer))
        Me.btnCreaReport.Appearance.Options.UseBorderColor = True
        Me.btnCreaReport.Appearance.Options.UseFont = True
        Me.btnCreaReport.Appearance.Options.UseForeColor = True
        Me.btnCreaReport.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnCreaReport.Location = New System.Drawing.Point(142, 202)
        Me.btnCreaReport.Name = "btnCreaReport"
        Me.btnCreaReport.Size = New System.Drawing.Size(174, 33)
        Me.btnCreaReport.TabIndex = 2
        Me.btnCreaReport.Text = "&Crea Test Report"
        '
        'cmbTestReport
        '
        Me.cmbTestReport.Location = New System.Drawing.Point(23, 116)
        Me.cmbTestReport.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cmbTestReport.Name = "cmbTestReport"
        Me.cmbTestReport.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTestReport.Properties.Appearance.Options.UseFont = True
        Me.cmbTestReport.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbTestReport.Properties.Items.AddRange(New Object() {"", "Applicazione Vernice", "Cadmiatura Elettrolitica", "Conversione di Cromatazione Leghe di Alluminio", "Durezza e Conducibilità", "Ispezione Liquidi Penetranti", "Ispezione Magnetica", "Ossidazione Anodica Cromica", "Passivazione"})
        Me.cmbTestReport.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbTestReport.Size = New System.Drawing.Size(293, 22)
        Me.cmbTestReport.TabIndex = 67
        '
        'lblRepartoLavorazione
        '
        Me.lblRepartoLavorazione.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRepartoLavorazione.Location = New System.Drawing.Point(23, 99)
        Me.lblRepartoLavorazione.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblRepartoLavorazione.Name = "lblRepartoLavorazione"
        Me.lblRepartoLavorazione.Size = New System.Drawing.Size(70, 14)
        Me.lblRepartoLavorazione.TabIndex = 66
        Me.lblRepartoLavorazione.Text = "Test Report:"
        '
        'txtAccettazione
        '
        Me.txtAccettazione.Location = New System.Drawing.Point(23, 164)
        Me.txtAccettazione.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtAccettazione.Name = "txtAccettazione"
        Me.txtAccettazione.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.txtAccettazione.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAccettazione.Properties.Appearance.Options.UseBackColor = True
        Me.txtAccettazione.Properties.Appearance.Options.UseFont = True
        Me.txtAccettazione.Size = New System.Drawing.Size(264, 22)
        Me.txtAccettazione.TabIndex = 69
        '
        'lblCliente
        '
        Me.lblCliente.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCliente.Location = New System.Drawing.Point(23, 146)
        Me.lblCliente.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblCliente.Name = "lblCliente"
        Me.lblCliente.Size = New System.Drawing.Size(75, 14)
        Me.lblCliente.TabIndex = 68
        Me.lblCliente.Text = "Accettazione:"
        '
        'btnClienteAccettazione
        '
        Me.btnClienteAccettazione.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnClienteAccettazione.Image = CType(resources.GetObject("btnClienteAccettazione.Image"), System.Drawing.Image)
        Me.btnClienteAccettazione.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.btnClienteAccettazione.Location = New System.Drawing.Point(293, 164)
        Me.btnClienteAccettazione.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnClienteAccettazione.Name = "btnClienteAccettazione"
        Me.btnClienteAccettazione.Size = New System.Drawing.Size(23, 22)
        Me.btnClienteAccettazione.TabIndex = 70
        Me.btnClienteAccettazione.TabStop = False
        '
        'frmTestReportNew
        '
        Me.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Appearance.Options.UseBackColor = True
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(339, 250)
        Me.Controls.Add(Me.txtAccettazione)
        Me.Controls.Add(Me.lblCliente)
        Me.Controls.Add(Me.btnClienteAccettazione)
        Me.Controls.Add(Me.cmbTestReport)
        Me.Controls.Add(Me.lblRepartoLavorazione)
        Me.Controls.Add(Me.btnCreaReport)
        Me.Controls.Add(Me.pnLine)
        Me.Controls.Add(Me.lbltitolo)
        Me.Controls.Add(Me.txtData)
        Me.Controls.Add(Me.lblDescrizione)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTestReportNew"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Nuovo Test Report"
        CType(Me.txtData.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbTestReport.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAccettazione.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtData As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblDescrizione As DevExpress.XtraEditors.LabelControl
    Friend WithEvents pnLine As System.Windows.Forms.Panel
    Friend WithEvents lbltitolo As System.Windows.Forms.Label
    Friend WithEvents btnCreaReport As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmbTestReport As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents lblRepartoLavorazione As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtAccettazione As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblCliente As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnClienteAccettazione As DevExpress.XtraEditors.SimpleButton
End Class
