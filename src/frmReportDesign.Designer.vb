<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReportDesign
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
        Me.lstReport = New System.Windows.Forms.ListBox()
        Me.btnModifica = New DevExpress.XtraEditors.SimpleButton()
        Me.btnChiudi = New DevExpress.XtraEditors.SimpleButton()
        Me.SuspendLayout()
        '
        'lstReport
        '
        Me.lstReport.Location = New System.Drawing.Point(12, 12)
        Me.lstReport.Name = "lstReport"
        Me.lstReport.Size = New System.Drawing.Size(300, 290)
        Me.lstReport.TabIndex = 0
        '
        'btnModifica
        '
        Me.btnModifica.Location = New System.Drawing.Point(122, 312)
        Me.btnModifica.Name = "btnModifica"
        Me.btnModifica.Size = New System.Drawing.Size(90, 26)
        Me.btnModifica.TabIndex = 1
        Me.btnModifica.Text = "&Modifica"
        '
        'btnChiudi
        '
        Me.btnChiudi.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnChiudi.Location = New System.Drawing.Point(222, 312)
        Me.btnChiudi.Name = "btnChiudi"
        Me.btnChiudi.Size = New System.Drawing.Size(90, 26)
        Me.btnChiudi.TabIndex = 2
        Me.btnChiudi.Text = "&Chiudi"
        '
        'frmReportDesign
        '
        Me.CancelButton = Me.btnChiudi
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(324, 350)
        Me.Controls.Add(Me.btnChiudi)
        Me.Controls.Add(Me.btnModifica)
        Me.Controls.Add(Me.lstReport)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmReportDesign"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Gestione Stampe"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lstReport As System.Windows.Forms.ListBox
    Friend WithEvents btnModifica As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnChiudi As DevExpress.XtraEditors.SimpleButton
End Class
