' Designer half of a DevExpress XtraForm: it declares the form's buttons and three state fields,
' builds the controls in the constructor, and releases the designer's component container when the
' form is disposed.
Imports System.Data.Common
Imports DevExpress.XtraBars
Imports System.Data.SqlClient
Imports DevExpress.XtraGrid.Views.Grid
Imports Newtonsoft.Json
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraEditors
Imports EvdaDex.Utils
Imports EvdaDex.Anagrafiche
Imports Newtonsoft.Json.Linq
Imports EvdaDex.Anagrafiche.Core
Imports EvdaDex.DatiSessione
Imports System.Drawing.Printing
Imports DevExpress.XtraPrinting

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmPartnumberAnagrafica
    Inherits DevExpress.XtraEditors.XtraForm

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handler methods elsewhere in the class attach to these controls' events
    ''' through Handles clauses.
    ''' </summary>
    Friend WithEvents btnPortaSopra As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnAssociaMateriale As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnEliminaMateriale As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnStampaCiclo As DevExpress.XtraBars.BarButtonItem

    ''' <summary>
    ''' Public, so code outside the form can set or read it; starts at 0.
    ''' </summary>
    Public m_ID_Select As Long = 0
    Private m_sysID As Long = 0
    Private m_cliente As String = String.Empty

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on an explicit Dispose call, not from the finalizer, and
        ' only if the container was created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs on both paths, so the form's own resources are always released.
        MyBase.Dispose(disposing)
    End Sub

End Class
