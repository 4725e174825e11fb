<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSdiStato
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSdiStato))
        Me.lblText = New System.Windows.Forms.Label()
        Me.pnlTitolo = New System.Windows.Forms.Panel()
        Me.btnAnnulla = New System.Windows.Forms.Button()
        Me.lblTitolo = New System.Windows.Forms.Label()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.picLogoNetBar = New System.Windows.Forms.PictureBox()
        Me.tTimer = New System.Windows.Forms.Timer(Me.components)
        Me.pnlBottom = New System.Windows.Forms.Panel()
        Me.PicStatoFattura = New System.Windows.Forms.PictureBox()
        Me.txtLog = New System.Windows.Forms.TextBox()
        Me.btnSDI = New System.Windows.Forms.Button()
        Me.pnlTitolo.SuspendLayout()
        CType(Me.picLogoNetBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicStatoFattura, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblText
        '
        Me.lblText.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblText.BackColor = System.Drawing.Color.Transparent
        Me.lblText.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblText.ForeColor = System.Drawing.Color.Black
        Me.lblText.Location = New System.Drawing.Point(115, 43)
        Me.lblText.Name = "lblText"
        Me.lblText.Size = New System.Drawing.Size(516, 77)
        Me.lblText.TabIndex = 2
        Me.lblText.Text = "ERROR"
        Me.lblText.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlTitolo
        '
        Me.pnlTitolo.BackColor = System.Drawing.Color.White
        Me.pnlTitolo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlTitolo.Controls.Add(Me.btnAnnulla)
        Me.pnlTitolo.Controls.Add(Me.lblTitolo)
        Me.pnlTitolo.Controls.Add(Me.lblTitle)
        Me.pnlTitolo.Controls.Add(Me.picLogoNetBar)
        Me.pnlTitolo.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTitolo.Location = New System.Drawing.Point(0, 0)
        Me.pnlTitolo.Name = "pnlTitolo"
        Me.pnlTitolo.Size = New System.Drawing.Size(638, 40)
        Me.pnlTitolo.TabIndex = 1
        '
        'btnAnnulla
        '
        Me.btnAnnulla.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.btnAnnulla.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnAnnulla.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAnnulla.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnAnnulla.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(67, Byte), Integer))
        Me.btnAnnulla.FlatAppearance.BorderSize = 0
        Me.btnAnnulla.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(67, Byte), Integer))
        Me.btnAnnulla.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(67, Byte), Integer))
        Me.btnAnnulla.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAnnulla.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAnnulla.Image = CType(resources.GetObject("btnAnnulla.Image"), System.Drawing.Image)
        Me.btnAnnulla.Location = New System.Drawing.Point(594, 0)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(44, 40)
        Me.btnAnnulla.TabIndex = 27
        Me.btnAnnulla.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAnnulla.UseVisualStyleBackColor = False
        '
        'lblTitolo
        '
        Me.lblTitolo.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.lblTitolo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblTitolo.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitolo.ForeColor = System.Drawing.Color.Black
        Me.lblTitolo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblTitolo.Location = New System.Drawing.Point(44, 0)
        Me.lblTitolo.Name = "lblTitolo"
        Me.lblTitolo.Size = New System.Drawing.Size(594, 40)
        Me.lblTitolo.TabIndex = 21
        Me.lblTitolo.Text = "NOTIFICA FATTURA SDI"
        Me.lblTitolo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.lblTitle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblTitle.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(172, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblTitle.Location = New System.Drawing.Point(44, 0)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(594, 40)
        Me.lblTitle.TabIndex = 15
        Me.lblTitle.Text = "Info - NetFood"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picLogoNetBar
        '
        Me.picLogoNetBar.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.picLogoNetBar.BackgroundImage = CType(resources.GetObject("picLogoNetBar.BackgroundImage"), System.Drawing.Image)
        Me.picLogoNetBar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picLogoNetBar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picLogoNetBar.Dock = System.Windows.Forms.DockStyle.Left
        Me.picLogoNetBar.Location = New System.Drawing.Point(0, 0)
        Me.picLogoNetBar.Name = "picLogoNetBar"
        Me.picLogoNetBar.Size = New System.Drawing.Size(44, 40)
        Me.picLogoNetBar.TabIndex = 14
        Me.picLogoNetBar.TabStop = False
        '
        'tTimer
        '
        Me.tTimer.Interval = 2500
        '
        'pnlBottom
        '
        Me.pnlBottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.pnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottom.ForeColor = System.Drawing.Color.Black
        Me.pnlBottom.Location = New System.Drawing.Point(0, 413)
        Me.pnlBottom.Name = "pnlBottom"
        Me.pnlBottom.Size = New System.Drawing.Size(638, 5)
        Me.pnlBottom.TabIndex = 27
        '
        'PicStatoFattura
        '
        Me.PicStatoFattura.BackgroundImage = CType(resources.GetObject("PicStatoFattura.BackgroundImage"), System.Drawing.Image)
        Me.PicStatoFattura.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PicStatoFattura.Location = New System.Drawing.Point(8, 46)
        Me.PicStatoFattura.Name = "PicStatoFattura"
        Me.PicStatoFattura.Size = New System.Drawing.Size(101, 74)
        Me.PicStatoFattura.TabIndex = 28
        Me.PicStatoFattura.TabStop = False
        '
        'txtLog
        '
        Me.txtLog.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLog.BackColor = System.Drawing.Color.White
        Me.txtLog.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtLog.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLog.Location = New System.Drawing.Point(8, 124)
        Me.txtLog.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtLog.MaxLength = 0
        Me.txtLog.Multiline = True
        Me.txtLog.Name = "txtLog"
        Me.txtLog.ReadOnly = True
        Me.txtLog.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtLog.Size = New System.Drawing.Size(623, 240)
        Me.txtLog.TabIndex = 46
        '
        'btnSDI
        '
        Me.btnSDI.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSDI.BackColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(82, Byte), Integer))
        Me.btnSDI.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnSDI.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSDI.FlatAppearance.BorderSize = 0
        Me.btnSDI.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSDI.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSDI.ForeColor = System.Drawing.Color.White
        Me.btnSDI.Location = New System.Drawing.Point(119, 371)
        Me.btnSDI.Name = "btnSDI"
        Me.btnSDI.Size = New System.Drawing.Size(390, 40)
        Me.btnSDI.TabIndex = 47
        Me.btnSDI.Text = "&RIAPRI FATTURA PER NUOVO INVIO SDI"
        Me.btnSDI.UseVisualStyleBackColor = False
        Me.btnSDI.Visible = False
        '
        'frmSdiStato
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(638, 418)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnSDI)
        Me.Controls.Add(Me.txtLog)
        Me.Controls.Add(Me.PicStatoFattura)
        Me.Controls.Add(Me.pnlBottom)
        Me.Controls.Add(Me.pnlTitolo)
        Me.Controls.Add(Me.lblText)
        Me.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(520, 280)
        Me.Name = "frmSdiStato"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TopMost = True
        Me.pnlTitolo.ResumeLayout(False)
        CType(Me.picLogoNetBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicStatoFattura, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblText As System.Windows.Forms.Label
    Friend WithEvents pnlTitolo As System.Windows.Forms.Panel
    Friend WithEvents picLogoNetBar As System.Windows.Forms.PictureBox
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents tTimer As System.Windows.Forms.Timer
    Friend WithEvents lblTitolo As System.Windows.Forms.Label
    Friend WithEvents pnlBottom As System.Windows.Forms.Panel
    Friend WithEvents PicStatoFattura As System.Windows.Forms.PictureBox
    Friend WithEvents btnAnnulla As System.Windows.Forms.Button
    Friend WithEvents txtLog As System.Windows.Forms.TextBox
    Friend WithEvents btnSDI As System.Windows.Forms.Button
End Class
