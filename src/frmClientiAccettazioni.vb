' Holds the public selection state, constructor, disposal and control references of a DevExpress
' XtraForm whose layout is built by InitializeComponent. The WithEvents control fields let
' handlers bind to control events through Handles clauses. InitializeComponent must run before any
' of these controls are used.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Xml.XPath
Imports DevExpress.XtraEditors
Imports DevExpress.XtraPrinting
Imports DevExpress.Data.Filtering.Helpers
Imports DevExpress.Printing
Imports DevExpress.XtraReports.UI
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraGrid.Columns
Imports System.Windows.Forms
Imports DevExpress.Utils.Drawing
Imports DevExpress.XtraEditors.StyleFormatConditions
Imports Newtonsoft.Json

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmClientiAccettazioni
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Variabili"

    ''' <summary>
    ''' Defaults to 0 until it is assigned.
    ''' </summary>
    Public m_ID_Select As Long = 0
    ''' <summary>
    ''' Stays Nothing until a row is assigned, so callers must check for Nothing before reading its
    ''' columns.
    ''' </summary>
    Public m_DataRowSelect As DataRow = Nothing
    ''' <summary>
    ''' Created empty with the form, so it is never Nothing, but it has no columns or rows until it
    ''' is filled.
    ''' </summary>
    Public oTable As New DataTable
    Dim sStatoBenestareQualita As Int32 = 0

#End Region

    ''' <summary>
    ''' InitializeComponent creates the controls behind the WithEvents fields; without it those
    ''' fields stay Nothing and any handler that touches them would throw.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is released only on an explicit Dispose call, not on the finalizer path,
        ' and only if it was created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Base disposal runs last, after the component container has been released.
        MyBase.Dispose(disposing)
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    Friend WithEvents txtData As DevExpress.XtraEditors.DateEdit
    Friend WithEvents btnPartnumberNew As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnPortaSotto As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnPortaSopra As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnStampa As DevExpress.XtraBars.BarSubItem
    Friend WithEvents btnStampaBarcode As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnStampaODL As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnRemoveRifOrdine As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtNote As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnStampaODLRidotto As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmbRepartoLavorazione As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents btnEditCiclo As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnHelp As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmbBenestareQualita As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents lblBenestareQualita As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtNormativeAperte As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblSigleNormativeAperte As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtNormativeAcc As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblNormativeAccettazione As DevExpress.XtraEditors.LabelControl
End Class
