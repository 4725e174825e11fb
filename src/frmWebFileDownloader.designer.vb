<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWebFileDownloader
    Inherits System.Windows.Forms.Form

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmWebFileDownloader))
        Me.lblProgress = New System.Windows.Forms.Label()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.cmdDownload = New System.Windows.Forms.Button()
        Me.ProgBar = New System.Windows.Forms.ProgressBar()
        Me.pbProcedura = New System.Windows.Forms.PictureBox()
        Me.lblProcedura = New System.Windows.Forms.Label()
        Me.tTimer = New System.Windows.Forms.Timer(Me.components)
        CType(Me.pbProcedura, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblProgress
        '
        Me.lblProgress.AutoSize = True
        Me.lblProgress.Location = New System.Drawing.Point(57, 57)
        Me.lblProgress.Name = "lblProgress"
        Me.lblProgress.Size = New System.Drawing.Size(66, 13)
        Me.lblProgress.TabIndex = 16
        Me.lblProgress.Text = "#Progress"
        '
        'cmdClose
        '
        Me.cmdClose.BackColor = System.Drawing.Color.White
        Me.cmdClose.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.cmdClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdClose.Location = New System.Drawing.Point(121, 74)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(84, 30)
        Me.cmdClose.TabIndex = 15
        Me.cmdClose.Text = "&Annulla"
        Me.cmdClose.UseVisualStyleBackColor = False
        '
        'cmdDownload
        '
        Me.cmdDownload.BackColor = System.Drawing.Color.White
        Me.cmdDownload.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.cmdDownload.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdDownload.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdDownload.Location = New System.Drawing.Point(211, 74)
        Me.cmdDownload.Name = "cmdDownload"
        Me.cmdDownload.Size = New System.Drawing.Size(163, 30)
        Me.cmdDownload.TabIndex = 14
        Me.cmdDownload.Text = "Controlla Aggiornamenti"
        Me.cmdDownload.UseVisualStyleBackColor = False
        '
        'ProgBar
        '
        Me.ProgBar.Location = New System.Drawing.Point(60, 33)
        Me.ProgBar.Name = "ProgBar"
        Me.ProgBar.Size = New System.Drawing.Size(314, 21)
        Me.ProgBar.TabIndex = 12
        '
        'pbProcedura
        '
        Me.pbProcedura.Image = CType(resources.GetObject("pbProcedura.Image"), System.Drawing.Image)
        Me.pbProcedura.Location = New System.Drawing.Point(6, 6)
        Me.pbProcedura.Name = "pbProcedura"
        Me.pbProcedura.Size = New System.Drawing.Size(48, 48)
        Me.pbProcedura.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pbProcedura.TabIndex = 17
        Me.pbProcedura.TabStop = False
        '
        'lblProcedura
        '
        Me.lblProcedura.AutoSize = True
        Me.lblProcedura.Location = New System.Drawing.Point(57, 17)
        Me.lblProcedura.Name = "lblProcedura"
        Me.lblProcedura.Size = New System.Drawing.Size(252, 13)
        Me.lblProcedura.TabIndex = 18
        Me.lblProcedura.Text = "Procedura ricerca aggiornamenti software:"
        '
        'tTimer
        '
        Me.tTimer.Enabled = True
        Me.tTimer.Interval = 250
        '
        'frmWebFileDownloader
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(207, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(386, 112)
        Me.Controls.Add(Me.lblProgress)
        Me.Controls.Add(Me.pbProcedura)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.cmdDownload)
        Me.Controls.Add(Me.ProgBar)
        Me.Controls.Add(Me.lblProcedura)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmWebFileDownloader"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Teleaggiornamento"
        Me.TopMost = True
        CType(Me.pbProcedura, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblProgress As System.Windows.Forms.Label
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents cmdDownload As System.Windows.Forms.Button
    Friend WithEvents ProgBar As System.Windows.Forms.ProgressBar
    Friend WithEvents pbProcedura As System.Windows.Forms.PictureBox
    Friend WithEvents lblProcedura As System.Windows.Forms.Label
    Friend WithEvents tTimer As System.Windows.Forms.Timer

End Class
