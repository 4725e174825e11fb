<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSegnalazioneAnomalia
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSegnalazioneAnomalia))
        Me.txtSerialNumber = New DevExpress.XtraEditors.TextEdit()
        Me.pnlStatus = New System.Windows.Forms.Panel()
        Me.btnRiattiva = New DevExpress.XtraEditors.SimpleButton()
        Me.btnElimina = New DevExpress.XtraEditors.SimpleButton()
        Me.btnOk = New DevExpress.XtraEditors.SimpleButton()
        Me.txtDataCompilazione = New DevExpress.XtraEditors.TextEdit()
        Me.lblSerialNumber = New System.Windows.Forms.Label()
        Me.pnLine = New System.Windows.Forms.Panel()
        Me.lblCausa = New System.Windows.Forms.Label()
        Me.lbltitolo = New System.Windows.Forms.Label()
        Me.lblDescrizione = New System.Windows.Forms.Label()
        Me.lblDataCompilazione = New System.Windows.Forms.Label()
        Me.txtCausale = New DevExpress.XtraEditors.MemoEdit()
        Me.txtDescrizione = New DevExpress.XtraEditors.MemoEdit()
        Me.txtCorrezione = New DevExpress.XtraEditors.MemoEdit()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtAzione = New DevExpress.XtraEditors.MemoEdit()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtProgressivo = New DevExpress.XtraEditors.TextEdit()
        CType(Me.txtSerialNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlStatus.SuspendLayout()
        CType(Me.txtDataCompilazione.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCausale.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDescrizione.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCorrezione.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAzione.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtProgressivo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtSerialNumber
        '
        Me.txtSerialNumber.Location = New System.Drawing.Point(435, 65)
        Me.txtSerialNumber.Name = "txtSerialNumber"
        Me.txtSerialNumber.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.txtSerialNumber.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSerialNumber.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtSerialNumber.Properties.Appearance.Options.UseBackColor = True
        Me.txtSerialNumber.Properties.Appearance.Options.UseFont = True
        Me.txtSerialNumber.Properties.Appearance.Options.UseForeColor = True
        Me.txtSerialNumber.Properties.MaxLength = 20
        Me.txtSerialNumber.Size = New System.Drawing.Size(333, 24)
        Me.txtSerialNumber.TabIndex = 8
        Me.txtSerialNumber.TabStop = False
        '
        'pnlStatus
        '
        Me.pnlStatus.BackColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(82, Byte), Integer))
        Me.pnlStatus.Controls.Add(Me.btnRiattiva)
        Me.pnlStatus.Controls.Add(Me.btnElimina)
        Me.pnlStatus.Controls.Add(Me.btnOk)
        Me.pnlStatus.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlStatus.Location = New System.Drawing.Point(0, 470)
        Me.pnlStatus.Name = "pnlStatus"
        Me.pnlStatus.Size = New System.Drawing.Size(784, 62)
        Me.pnlStatus.TabIndex = 13
        '
        'btnRiattiva
        '
        Me.btnRiattiva.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRiattiva.Appearance.BorderColor = System.Drawing.Color.Silver
        Me.btnRiattiva.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRiattiva.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(82, Byte), Integer))
        Me.btnRiattiva.Appearance.Options.UseBorderColor = True
        Me.btnRiattiva.Appearance.Options.UseFont = True
        Me.btnRiattiva.Appearance.Options.UseForeColor = True
        Me.btnRiattiva.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnRiattiva.Location = New System.Drawing.Point(15, 17)
        Me.btnRiattiva.Name = "btnRiattiva"
        Me.btnRiattiva.Size = New System.Drawing.Size(277, 33)
        Me.btnRiattiva.TabIndex = 1
        Me.btnRiattiva.Text = "&Riattiva quantità per la spedizione (F4)"
        '
        'btnElimina
        '
        Me.btnElimina.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnElimina.Appearance.BorderColor = System.Drawing.Color.Silver
        Me.btnElimina.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnElimina.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(82, Byte), Integer))
        Me.btnElimina.Appearance.Options.UseBorderColor = True
        Me.btnElimina.Appearance.Options.UseFont = True
        Me.btnElimina.Appearance.Options.UseForeColor = True
        Me.btnElimina.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnElimina.Location = New System.Drawing.Point(496, 17)
        Me.btnElimina.Name = "btnElimina"
        Me.btnElimina.Size = New System.Drawing.Size(91, 33)
        Me.btnElimina.TabIndex = 0
        Me.btnElimina.Text = "&Elimina (F3)"
        '
        'btnOk
        '
        Me.btnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOk.Appearance.BorderColor = System.Drawing.Color.Silver
        Me.btnOk.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOk.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(82, Byte), Integer))
        Me.btnOk.Appearance.Options.UseBorderColor = True
        Me.btnOk.Appearance.Options.UseFont = True
        Me.btnOk.Appearance.Options.UseForeColor = True
        Me.btnOk.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnOk.Location = New System.Drawing.Point(598, 17)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(174, 33)
        Me.btnOk.TabIndex = 0
        Me.btnOk.Text = "&Salva e Stampa  (F2)"
        '
        'txtDataCompilazione
        '
        Me.txtDataCompilazione.Location = New System.Drawing.Point(15, 65)
        Me.txtDataCompilazione.Name = "txtDataCompilazione"
        Me.txtDataCompilazione.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.txtDataCompilazione.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDataCompilazione.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtDataCompilazione.Properties.Appearance.Options.UseBackColor = True
        Me.txtDataCompilazione.Properties.Appearance.Options.UseFont = True
        Me.txtDataCompilazione.Properties.Appearance.Options.UseForeColor = True
        Me.txtDataCompilazione.Properties.Mask.EditMask = "d"
        Me.txtDataCompilazione.Properties.MaxLength = 20
        Me.txtDataCompilazione.Properties.ReadOnly = True
        Me.txtDataCompilazione.Size = New System.Drawing.Size(309, 24)
        Me.txtDataCompilazione.TabIndex = 6
        Me.txtDataCompilazione.TabStop = False
        '
        'lblSerialNumber
        '
        Me.lblSerialNumber.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSerialNumber.AutoSize = True
        Me.lblSerialNumber.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSerialNumber.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(82, Byte), Integer))
        Me.lblSerialNumber.Location = New System.Drawing.Point(432, 46)
        Me.lblSerialNumber.Name = "lblSerialNumber"
        Me.lblSerialNumber.Size = New System.Drawing.Size(86, 16)
        Me.lblSerialNumber.TabIndex = 7
        Me.lblSerialNumber.Text = "SerialNumber"
        '
        'pnLine
        '
        Me.pnLine.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnLine.BackColor = System.Drawing.Color.LightGray
        Me.pnLine.Location = New System.Drawing.Point(12, 37)
        Me.pnLine.Name = "pnLine"
        Me.pnLine.Size = New System.Drawing.Size(756, 1)
        Me.pnLine.TabIndex = 4
        '
        'lblCausa
        '
        Me.lblCausa.AutoSize = True
        Me.lblCausa.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCausa.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(82, Byte), Integer))
        Me.lblCausa.Location = New System.Drawing.Point(13, 194)
        Me.lblCausa.Name = "lblCausa"
        Me.lblCausa.Size = New System.Drawing.Size(316, 16)
        Me.lblCausa.TabIndex = 11
        Me.lblCausa.Text = "Causa della non Conformità / Cause of her confomity:"
        '
        'lbltitolo
        '
        Me.lbltitolo.AutoSize = True
        Me.lbltitolo.BackColor = System.Drawing.Color.Transparent
        Me.lbltitolo.Font = New System.Drawing.Font("Verdana", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbltitolo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(82, Byte), Integer))
        Me.lbltitolo.Location = New System.Drawing.Point(5, 5)
        Me.lbltitolo.Name = "lbltitolo"
        Me.lbltitolo.Size = New System.Drawing.Size(587, 25)
        Me.lbltitolo.TabIndex = 52
        Me.lbltitolo.Text = "Segnalazione di anomalia / Signaling of anomaly"
        Me.lbltitolo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDescrizione
        '
        Me.lblDescrizione.AutoSize = True
        Me.lblDescrizione.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDescrizione.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(82, Byte), Integer))
        Me.lblDescrizione.Location = New System.Drawing.Point(13, 102)
        Me.lblDescrizione.Name = "lblDescrizione"
        Me.lblDescrizione.Size = New System.Drawing.Size(390, 16)
        Me.lblDescrizione.TabIndex = 9
        Me.lblDescrizione.Text = "Descrizione della non Confomità / Description of her not conformit:"
        '
        'lblDataCompilazione
        '
        Me.lblDataCompilazione.AutoSize = True
        Me.lblDataCompilazione.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDataCompilazione.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(82, Byte), Integer))
        Me.lblDataCompilazione.Location = New System.Drawing.Point(13, 46)
        Me.lblDataCompilazione.Name = "lblDataCompilazione"
        Me.lblDataCompilazione.Size = New System.Drawing.Size(225, 16)
        Me.lblDataCompilazione.TabIndex = 5
        Me.lblDataCompilazione.Text = "Data compilazione / Date compilation:"
        '
        'txtCausale
        '
        Me.txtCausale.Location = New System.Drawing.Point(15, 213)
        Me.txtCausale.Name = "txtCausale"
        Me.txtCausale.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.txtCausale.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCausale.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtCausale.Properties.Appearance.Options.UseBackColor = True
        Me.txtCausale.Properties.Appearance.Options.UseFont = True
        Me.txtCausale.Properties.Appearance.Options.UseForeColor = True
        Me.txtCausale.Size = New System.Drawing.Size(753, 60)
        Me.txtCausale.TabIndex = 12
        Me.txtCausale.TabStop = False
        Me.txtCausale.UseOptimizedRendering = True
        '
        'txtDescrizione
        '
        Me.txtDescrizione.Location = New System.Drawing.Point(15, 121)
        Me.txtDescrizione.Name = "txtDescrizione"
        Me.txtDescrizione.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.txtDescrizione.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescrizione.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtDescrizione.Properties.Appearance.Options.UseBackColor = True
        Me.txtDescrizione.Properties.Appearance.Options.UseFont = True
        Me.txtDescrizione.Properties.Appearance.Options.UseForeColor = True
        Me.txtDescrizione.Size = New System.Drawing.Size(753, 60)
        Me.txtDescrizione.TabIndex = 10
        Me.txtDescrizione.TabStop = False
        Me.txtDescrizione.UseOptimizedRendering = True
        '
        'txtCorrezione
        '
        Me.txtCorrezione.Location = New System.Drawing.Point(15, 305)
        Me.txtCorrezione.Name = "txtCorrezione"
        Me.txtCorrezione.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtCorrezione.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCorrezione.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtCorrezione.Properties.Appearance.Options.UseBackColor = True
        Me.txtCorrezione.Properties.Appearance.Options.UseFont = True
        Me.txtCorrezione.Properties.Appearance.Options.UseForeColor = True
        Me.txtCorrezione.Size = New System.Drawing.Size(753, 60)
        Me.txtCorrezione.TabIndex = 1
        Me.txtCorrezione.UseOptimizedRendering = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(82, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(13, 286)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(313, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Correzione o Trattamento / Correction or Treatment:"
        '
        'txtAzione
        '
        Me.txtAzione.Location = New System.Drawing.Point(16, 397)
        Me.txtAzione.Name = "txtAzione"
        Me.txtAzione.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtAzione.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAzione.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtAzione.Properties.Appearance.Options.UseBackColor = True
        Me.txtAzione.Properties.Appearance.Options.UseFont = True
        Me.txtAzione.Properties.Appearance.Options.UseForeColor = True
        Me.txtAzione.Size = New System.Drawing.Size(752, 60)
        Me.txtAzione.TabIndex = 3
        Me.txtAzione.UseOptimizedRendering = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(82, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(13, 378)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(221, 16)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Azione Correttiva / Corrective Action:"
        '
        'txtProgressivo
        '
        Me.txtProgressivo.Enabled = False
        Me.txtProgressivo.Location = New System.Drawing.Point(644, 6)
        Me.txtProgressivo.Name = "txtProgressivo"
        Me.txtProgressivo.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtProgressivo.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProgressivo.Properties.Appearance.ForeColor = System.Drawing.Color.Red
        Me.txtProgressivo.Properties.Appearance.Options.UseBackColor = True
        Me.txtProgressivo.Properties.Appearance.Options.UseFont = True
        Me.txtProgressivo.Properties.Appearance.Options.UseForeColor = True
        Me.txtProgressivo.Properties.Appearance.Options.UseTextOptions = True
        Me.txtProgressivo.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtProgressivo.Properties.MaxLength = 20
        Me.txtProgressivo.Size = New System.Drawing.Size(124, 24)
        Me.txtProgressivo.TabIndex = 53
        Me.txtProgressivo.TabStop = False
        '
        'frmSegnalazioneAnomalia
        '
        Me.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Appearance.Options.UseBackColor = True
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 532)
        Me.Controls.Add(Me.txtProgressivo)
        Me.Controls.Add(Me.txtSerialNumber)
        Me.Controls.Add(Me.pnlStatus)
        Me.Controls.Add(Me.txtDataCompilazione)
        Me.Controls.Add(Me.lblSerialNumber)
        Me.Controls.Add(Me.pnLine)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblCausa)
        Me.Controls.Add(Me.lbltitolo)
        Me.Controls.Add(Me.txtAzione)
        Me.Controls.Add(Me.lblDescrizione)
        Me.Controls.Add(Me.txtCorrezione)
        Me.Controls.Add(Me.lblDataCompilazione)
        Me.Controls.Add(Me.txtCausale)
        Me.Controls.Add(Me.txtDescrizione)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSegnalazioneAnomalia"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Segnalazione di anomalia / Signaling of anomaly"
        CType(Me.txtSerialNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlStatus.ResumeLayout(False)
        CType(Me.txtDataCompilazione.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCausale.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescrizione.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCorrezione.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAzione.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtProgressivo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtSerialNumber As DevExpress.XtraEditors.TextEdit
    Friend WithEvents pnlStatus As System.Windows.Forms.Panel
    Friend WithEvents btnOk As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtDataCompilazione As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblSerialNumber As System.Windows.Forms.Label
    Friend WithEvents pnLine As System.Windows.Forms.Panel
    Friend WithEvents lblCausa As System.Windows.Forms.Label
    Friend WithEvents lbltitolo As System.Windows.Forms.Label
    Friend WithEvents lblDescrizione As System.Windows.Forms.Label
    Friend WithEvents lblDataCompilazione As System.Windows.Forms.Label
    Friend WithEvents txtCausale As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents txtDescrizione As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtAzione As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents txtCorrezione As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents btnRiattiva As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnElimina As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtProgressivo As DevExpress.XtraEditors.TextEdit
End Class
