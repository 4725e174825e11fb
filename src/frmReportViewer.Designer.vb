<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReportViewer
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.pnlComandi = New System.Windows.Forms.Panel()
        Me.btnStampa = New DevExpress.XtraEditors.SimpleButton()
        Me.btnEsportaPdf = New DevExpress.XtraEditors.SimpleButton()
        Me.btnEsportaXls = New DevExpress.XtraEditors.SimpleButton()
        Me.txtDocumento = New DevExpress.XtraEditors.MemoEdit()
        CType(Me.txtDocumento.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlComandi.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlComandi
        '
        Me.pnlComandi.Controls.Add(Me.btnEsportaXls)
        Me.pnlComandi.Controls.Add(Me.btnEsportaPdf)
        Me.pnlComandi.Controls.Add(Me.btnStampa)
        Me.pnlComandi.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlComandi.Name = "pnlComandi"
        Me.pnlComandi.Size = New System.Drawing.Size(800, 36)
        Me.pnlComandi.TabIndex = 0
        '
        'btnStampa
        '
        Me.btnStampa.Location = New System.Drawing.Point(6, 5)
        Me.btnStampa.Name = "btnStampa"
        Me.btnStampa.Size = New System.Drawing.Size(100, 26)
        Me.btnStampa.TabIndex = 0
        Me.btnStampa.Text = "S&tampa"
        '
        'btnEsportaPdf
        '
        Me.btnEsportaPdf.Location = New System.Drawing.Point(112, 5)
        Me.btnEsportaPdf.Name = "btnEsportaPdf"
        Me.btnEsportaPdf.Size = New System.Drawing.Size(100, 26)
        Me.btnEsportaPdf.TabIndex = 1
        Me.btnEsportaPdf.Text = "Esporta &PDF"
        '
        'btnEsportaXls
        '
        Me.btnEsportaXls.Location = New System.Drawing.Point(218, 5)
        Me.btnEsportaXls.Name = "btnEsportaXls"
        Me.btnEsportaXls.Size = New System.Drawing.Size(100, 26)
        Me.btnEsportaXls.TabIndex = 2
        Me.btnEsportaXls.Text = "Esporta &XLS"
        '
        'txtDocumento
        '
        Me.txtDocumento.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtDocumento.Name = "txtDocumento"
        Me.txtDocumento.Properties.Appearance.Font = New System.Drawing.Font("Courier New", 9.0!)
        Me.txtDocumento.Properties.ReadOnly = True
        Me.txtDocumento.TabIndex = 1
        '
        'frmReportViewer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 600)
        Me.Controls.Add(Me.txtDocumento)
        Me.Controls.Add(Me.pnlComandi)
        Me.KeyPreview = True
        Me.Name = "frmReportViewer"
        Me.Text = "Anteprima di stampa"
        CType(Me.txtDocumento.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlComandi.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlComandi As System.Windows.Forms.Panel
    Friend WithEvents btnStampa As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnEsportaPdf As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnEsportaXls As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtDocumento As DevExpress.XtraEditors.MemoEdit
End Class
