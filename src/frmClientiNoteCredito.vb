' A DevExpress XtraForm whose fields hold the editors, labels, buttons, bar items and a combo box
' of the form, plus public selection fields and a private flag. The constructor calls
' InitializeComponent, and Dispose releases the components container before handing off to the
' base form.
Imports System.ComponentModel
Imports Newtonsoft.Json.Linq

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmClientiNoteCredito
    Inherits DevExpress.XtraEditors.XtraForm

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These fields are declared WithEvents, so methods of this class can attach to their events
    ''' with Handles clauses; having no initializer, each stays Nothing until it is assigned.
    ''' </summary>
    Friend WithEvents btnIvaRicerca As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtDicituraDescrizione As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtDicitura As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblDicitura As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnDicituraRicerca As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BarButtonItem2 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barAggiungiRiga As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents txtIvaAliquota As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblAliquota As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtNote As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtNotePrezzo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtNoteQnt As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblNotePrezzo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblNote As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblNoteQnt As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtCup As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtPartitaIva As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtCig As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblCup As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtCodiceFiscale As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblCig As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblPartitaIva As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblCodiceFiscale As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblPec As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtPec As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblCodiceNazione As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblCodiceDestinatario As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtCodiceNazione As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtCodiceDestinatario As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbSincronizzazioneSdi As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents barRigaDescrittiva As DevExpress.XtraBars.BarButtonItem

    ''' <summary>
    ''' m_TIPO starts as an empty string and m_ID_Select as 0; both are Public, so any code holding
    ''' the form can set or read them.
    ''' </summary>
    Public m_TIPO As String = String.Empty
    Public m_ID_Select As Long = 0
    ''' <summary>
    ''' This flag starts False and is visible only inside this form.
    ''' </summary>
    Private BoolSincronizzata As Boolean = False

    ''' <summary>
    ''' InitializeComponent runs before any other work, so the control fields are assigned before
    ''' the form is shown.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is disposed only on an explicit Dispose, where disposing is True, and only
        ' if it was ever created; a finalizer call skips managed objects.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs on both paths, so the form's own cleanup is never skipped.
        MyBase.Dispose(disposing)
    End Sub
End Class
