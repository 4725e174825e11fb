' Stand-in for the Excel host program (COM "Excel.Application"), which is not available here.
' CreateObject("Excel.Application") finds the class below by its ProgId (Mono's VB runtime looks
' for it in the assemblies beside the program). Only the members the program calls are here:
' Workbooks.Open, Worksheets by index or name, UsedRange.Rows.Count, Range("A1").Value get/set,
' Save, Close, Quit, DisplayAlerts. The .xlsx files are read and written with ClosedXML.
Imports System.Runtime.InteropServices
Imports ClosedXML.Excel

<ProgId("Excel.Application")>
Public Class Application
    Public ReadOnly Property Workbooks As New Workbooks

    ''' <summary>Stored only: Quit here never asks to save.</summary>
    Public Property DisplayAlerts As Boolean = True

    ''' <summary>Closes the workbooks still open (without saving them).</summary>
    Public Sub Quit()
        Workbooks.ChiudiTutti()
    End Sub
End Class

Public Class Workbooks
    Private ReadOnly m_Aperti As New List(Of Workbook)

    ''' <summary>Opens an .xlsx file (UpdateLinks and ReadOnly are accepted and not used).</summary>
    Public Function Open(Filename As String, Optional UpdateLinks As Object = Nothing, Optional [ReadOnly] As Object = Nothing) As Workbook
        Dim wb As New Workbook(Filename)
        m_Aperti.Add(wb)
        Return wb
    End Function

    Friend Sub ChiudiTutti()
        For Each wb In m_Aperti
            wb.Close()
        Next
        m_Aperti.Clear()
    End Sub
End Class

Public Class Workbook
    Private m_Book As XLWorkbook

    Friend Sub New(percorso As String)
        m_Book = New XLWorkbook(percorso)
    End Sub

    ''' <summary>A sheet by its 1-based position or by its name.</summary>
    Public Function Worksheets(Index As Object) As Worksheet
        If TypeOf Index Is String Then Return New Worksheet(m_Book.Worksheet(CStr(Index)))
        Return New Worksheet(m_Book.Worksheet(CInt(Index)))
    End Function

    Public Sub Save()
        m_Book.Save()
    End Sub

    Public Sub Close()
        If m_Book IsNot Nothing Then m_Book.Dispose()
        m_Book = Nothing
    End Sub
End Class

Public Class Worksheet
    Private ReadOnly m_Sheet As IXLWorksheet

    Friend Sub New(sheet As IXLWorksheet)
        m_Sheet = sheet
    End Sub

    ''' <summary>From the first used cell to the last one (the sheet's first cell when it is empty).</summary>
    Public ReadOnly Property UsedRange As Range
        Get
            Dim r = m_Sheet.RangeUsed()
            Return New Range(If(r, m_Sheet.Range("A1")))
        End Get
    End Property

    Public Function Range(Cell1 As String) As Range
        Return New Range(m_Sheet.Range(Cell1))
    End Function
End Class

Public Class Range
    Private ReadOnly m_Range As IXLRange

    Friend Sub New(r As IXLRange)
        m_Range = r
    End Sub

    Public ReadOnly Property Rows As Rows
        Get
            Return New Rows(m_Range)
        End Get
    End Property

    ''' <summary>The first cell's value as Excel gives it: Double, String, Date, Boolean, or Nothing when empty.
    ''' Setting writes the value into every cell of the range.</summary>
    Public Property Value As Object
        Get
            Dim v = m_Range.FirstCell().Value
            Select Case v.Type
                Case XLDataType.Blank : Return Nothing
                Case XLDataType.Number : Return v.GetNumber()
                Case XLDataType.Boolean : Return v.GetBoolean()
                Case XLDataType.DateTime : Return v.GetDateTime()
                Case Else : Return v.ToString()
            End Select
        End Get
        Set(valore As Object)
            m_Range.Value = XLCellValue.FromObject(valore)
        End Set
    End Property
End Class

Public Class Rows
    Private ReadOnly m_Range As IXLRange

    Friend Sub New(r As IXLRange)
        m_Range = r
    End Sub

    Public ReadOnly Property Count As Integer
        Get
            Return m_Range.RowCount()
        End Get
    End Property
End Class
