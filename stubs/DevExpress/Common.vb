' Stand-in for DevExpress (not served by any registry): the shared appearance, format and data
' types, the repository item base, XtraForm, and the plain PDF / tab-separated writers that the
' grid and report stand-ins use for their exports, and the grid's .xlsx workbook (ClosedXML).
Imports System.IO
Imports System.Text

Namespace DevExpress.Utils

    ''' <summary>
    ''' Holds the appearance, format and enum types that designer code sets and the stubs only
    ''' store, plus StubExport, which writes exported files. WriteTsv and WriteXlsx take a header
    ''' row and then the rows. WriteXlsx indexes formats by column, so formats needs an entry for
    ''' every cell position of the widest row. WritePdf lays out plain text lines with no column
    ''' layout, unlike a DevExpress PDF export.
    ''' </summary>
    Public Class AppearanceObject
        Private _font As Font
        Public Property Font As Font
            Get
                If _font Is Nothing Then Return Control.DefaultFont
                Return _font
            End Get
            Set(value As Font)
                _font = value
            End Set
        End Property
        Public Property BackColor As Color = Color.Empty
        Public Property ForeColor As Color = Color.Empty
        Public Property BorderColor As Color = Color.Empty
        Public Property BackColor2 As Color = Color.Empty
        Public Property GradientMode As Drawing2D.LinearGradientMode
        Public ReadOnly Property Options As New AppearanceOptions
        Public ReadOnly Property TextOptions As New TextOptions
    End Class

    Public Class AppearanceOptions
        Public Property UseFont As Boolean
        Public Property UseBackColor As Boolean
        Public Property UseForeColor As Boolean
        Public Property UseBorderColor As Boolean
        Public Property UseTextOptions As Boolean
    End Class

    Public Class TextOptions
        Public Property HAlignment As HorzAlignment
        Public Property VAlignment As VertAlignment
        Public Property WordWrap As WordWrap
    End Class

    Public Class FormatInfo
        Public Property FormatType As FormatType
        Public Property FormatString As String = ""
    End Class

    Public Enum HorzAlignment
        [Default]
        Near
        Center
        Far
    End Enum

    Public Enum VertAlignment
        [Default]
        Top
        Center
        Bottom
    End Enum

    Public Enum WordWrap
        [Default]
        NoWrap
        Wrap
    End Enum

    Public Enum DefaultBoolean
        [True]
        [False]
        [Default]
    End Enum

    Public Enum FormatType
        None
        Numeric
        DateTime
        Custom
    End Enum

    ''' <summary>Plain file writers shared by the grid and report exports.</summary>
    Friend Module StubExport

        ''' <summary>Tab-separated text (what the grid and report "XLS" exports write).</summary>
        Public Sub WriteTsv(path As String, headers As IList(Of String), rows As IEnumerable(Of IList(Of String)))
            Dim sb As New StringBuilder
            sb.AppendLine(String.Join(vbTab, headers.Select(Function(h) Clean(h))))
            For Each r In rows
                sb.AppendLine(String.Join(vbTab, r.Select(Function(v) Clean(v))))
            Next
            File.WriteAllText(path, sb.ToString, Encoding.UTF8)
        End Sub

        ''' <summary>A workbook (ClosedXML) of one sheet: the captions, then the rows; a number or a
        ''' date is written as such, in its column's Excel number format where it has one.</summary>
        Public Sub WriteXlsx(path As String, headers As IList(Of String), rows As IEnumerable(Of IList(Of Object)), formats As IList(Of String))
            Using wb As New ClosedXML.Excel.XLWorkbook
                Dim ws = wb.Worksheets.Add("Dati")
                For c = 0 To headers.Count - 1
                    ws.Cell(1, c + 1).Value = If(headers(c), "")
                Next
                Dim r = 2
                For Each riga In rows
                    For c = 0 To riga.Count - 1
                        ws.Cell(r, c + 1).Value = ClosedXML.Excel.XLCellValue.FromObject(riga(c))
                        If formats(c) <> "" AndAlso Not TypeOf riga(c) Is String Then ws.Cell(r, c + 1).Style.NumberFormat.Format = formats(c)
                    Next
                    r += 1
                Next
                ' through a stream: the workbook is written whatever the file's extension
                Using fs = File.Create(path)
                    wb.SaveAs(fs)
                End Using
            End Using
        End Sub

        Private Function Clean(s As String) As String
            If s Is Nothing Then Return ""
            Return s.Replace(vbTab, " ").Replace(vbCr, " ").Replace(vbLf, " ")
        End Function

        ''' <summary>A minimal PDF: the lines in Courier, 60 lines a page; a line longer than 160
        ''' characters goes on, indented, over the next ones (broken after a " | " where there is one).</summary>
        Public Sub WritePdf(path As String, text As IList(Of String))
            Const perPage As Integer = 60
            Dim lines As New List(Of String)
            For Each l In text
                Dim t = If(l, "")
                Do While t.Length > 160
                    Dim cut = t.LastIndexOf(" | ", 159) + 3
                    If cut < 20 Then cut = 160
                    lines.Add(t.Substring(0, cut))
                    t = "    " & t.Substring(cut)
                Loop
                lines.Add(t)
            Next
            Dim pages As New List(Of List(Of String))
            For i = 0 To Math.Max(lines.Count - 1, 0) Step perPage
                pages.Add(lines.Skip(i).Take(perPage).ToList)
            Next
            Dim enc = Encoding.GetEncoding(1252)
            Dim objs As New List(Of Byte())
            Dim nPages = pages.Count
            ' 1 catalog, 2 pages, 3 font, then a page and its content for each page
            objs.Add(enc.GetBytes("<< /Type /Catalog /Pages 2 0 R >>"))
            Dim kids = String.Join(" ", Enumerable.Range(0, nPages).Select(Function(p) (4 + p * 2) & " 0 R"))
            objs.Add(enc.GetBytes("<< /Type /Pages /Kids [" & kids & "] /Count " & nPages & " >>"))
            objs.Add(enc.GetBytes("<< /Type /Font /Subtype /Type1 /BaseFont /Courier /Encoding /WinAnsiEncoding >>"))
            For p = 0 To nPages - 1
                objs.Add(enc.GetBytes("<< /Type /Page /Parent 2 0 R /MediaBox [0 0 842 595] /Resources << /Font << /F1 3 0 R >> >> /Contents " & (5 + p * 2) & " 0 R >>"))
                Dim content As New StringBuilder("BT /F1 8 Tf 30 565 Td 9 TL" & vbLf)
                For Each l In pages(p)
                    content.Append("(" & l.Replace("\", "\\").Replace("(", "\(").Replace(")", "\)") & ") Tj T*" & vbLf)
                Next
                content.Append("ET")
                Dim data = enc.GetBytes(content.ToString)
                Dim ms As New MemoryStream
                Dim head = enc.GetBytes("<< /Length " & data.Length & " >>" & vbLf & "stream" & vbLf)
                ms.Write(head, 0, head.Length)
                ms.Write(data, 0, data.Length)
                Dim tail = enc.GetBytes(vbLf & "endstream")
                ms.Write(tail, 0, tail.Length)
                objs.Add(ms.ToArray)
            Next
            Using fs As New FileStream(path, FileMode.Create)
                Dim w = Sub(s As String)
                            Dim b = enc.GetBytes(s)
                            fs.Write(b, 0, b.Length)
                        End Sub
                w("%PDF-1.4" & vbLf)
                Dim offsets As New List(Of Long)
                For i = 0 To objs.Count - 1
                    offsets.Add(fs.Position)
                    w((i + 1) & " 0 obj" & vbLf)
                    fs.Write(objs(i), 0, objs(i).Length)
                    w(vbLf & "endobj" & vbLf)
                Next
                Dim xref = fs.Position
                w("xref" & vbLf & "0 " & (objs.Count + 1) & vbLf & "0000000000 65535 f " & vbLf)
                For Each o In offsets
                    w(o.ToString("0000000000") & " 00000 n " & vbLf)
                Next
                w("trailer" & vbLf & "<< /Size " & (objs.Count + 1) & " /Root 1 0 R >>" & vbLf & "startxref" & vbLf & xref & vbLf & "%%EOF" & vbLf)
            End Using
        End Sub

    End Module

End Namespace

Namespace DevExpress.Data

    Public Enum SummaryItemType
        Sum
        Min
        Max
        Count
        Average
        Custom
        None
    End Enum

    Public Enum ColumnSortOrder
        None
        Ascending
        Descending
    End Enum

    Public Enum UnboundColumnType
        Bound
        [Integer]
        [Decimal]
        DateTime
        [String]
        [Boolean]
        [Object]
    End Enum

End Namespace

Namespace DevExpress.XtraEditors.Repository

    ''' <summary>Base of every repository item: editor settings shared by editors, grid columns and bar items.</summary>
    Public Class RepositoryItem
        Inherits Component
        Implements ISupportInitialize

        Public Property Name As String = ""
        Public ReadOnly Property Appearance As New DevExpress.Utils.AppearanceObject
        Public Property [ReadOnly] As Boolean
        Public Property AutoHeight As Boolean = True

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class RepositoryItemCollection
        Inherits List(Of RepositoryItem)
    End Class

End Namespace

Namespace DevExpress.XtraEditors

    ''' <summary>The base of the program's forms: a plain Form.</summary>
    Public Class XtraForm
        Inherits Form
        Public ReadOnly Property Appearance As New DevExpress.Utils.AppearanceObject
    End Class

End Namespace
