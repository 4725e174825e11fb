' Partial DevExpress XtraForm that declares the form's editors, labels, search buttons and bar
' items and creates them through InitializeComponent in its constructor. The public m_ID_Select
' and the private BoolSincronizzata are per-instance state; both start at zero or False. Dispose
' releases the components container and then the base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmClientiFatture
    Inherits DevExpress.XtraEditors.XtraForm

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring the controls WithEvents lets handlers attach through Handles clauses. Several
    ''' fields form a set of editor, description, label and search button, such as txtIva,
    ''' txtIvaDescrizione, lblIva and btnIvaRicerca.
    ''' </summary>
    Friend WithEvents txtIvaDescrizione As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtIva As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblIva As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnIvaRicerca As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtDicituraDescrizione As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtDicitura As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblDicitura As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnDicituraRicerca As DevExpress.XtraEditors.SimpleButton
    ''' <summary>
    ''' These bar items are XtraBars buttons, so their clicks come through the bar manager rather
    ''' than as control Click events.
    ''' </summary>
    Friend WithEvents BarButtonItem2 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barAggiungiRiga As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents txtIvaAliquota As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblAliquota As DevExpress.XtraEditors.LabelControl
    ''' <summary>
    ''' txtData is a DateEdit, so its value is a date rather than free text.
    ''' </summary>
    Friend WithEvents txtData As DevExpress.XtraEditors.DateEdit
    Friend WithEvents btnListinoPN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem4 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents lblCodiceNazione As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblCodiceDestinatario As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtCodiceNazione As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtCodiceDestinatario As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblPec As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtPec As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtPartitaIva As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtCodiceFiscale As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblPartitaIva As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblCodiceFiscale As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtCup As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtCig As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblCup As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblCig As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtNote As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbSincronizzazioneSdi As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents lblTassoCambio As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblValuta As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbValuta As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents txtTassoCambio As DevExpress.XtraEditors.TextEdit

    'GENERALI

    'Proprietà principali
    Public m_ID_Select As Long = 0
    ''' <summary>
    ''' A class-level Dim is Private, so only this form's own code can read or change this flag.
    ''' </summary>
    Dim BoolSincronizzata As Boolean = False

    ''' <summary>
    ''' The control fields stay Nothing until InitializeComponent runs, so the constructor has to
    ''' call it before any code touches them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form sovrascrive il metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' When disposing is False the call comes from finalization, so managed components are left
        ' alone. The Nothing check covers a form that never created its container.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs on both paths, so the form's handle and child controls are released
        ' even when components is Nothing.
        MyBase.Dispose(disposing)
    End Sub

End Class
