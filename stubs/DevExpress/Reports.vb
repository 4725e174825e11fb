' Stand-in for DevExpress XtraReports / XtraPrinting / XtraPdfViewer (not served by any registry).
' XtraReport is a plain renderer: it loads a layout in the stand-in's own format (below), holds the
' DataSource / DataMember / Parameters the code sets, and renders them as text lines (GetLines) that
' the viewer (frmReportViewer), ShowPreview, Print and the PDF / XLS exports use. PdfViewer shows the
' text of the PDFs that the stand-ins write (StubExport.WritePdf). src/*.vb only imports
' DevExpress.XtraPrinting / XtraPrintingLinks and uses none of their types, so they have none here.
'
' ---------------------------------------------------------------------------------------------
' THE .repx LAYOUT FORMAT (the stand-in's own; plain XML, UTF-8; one file per layout mdlReport names)
'
'   <report title="Offerta Cliente">
'     <parameter name="Azienda"/>
'     <parameter name="Azienda_Indirizzo"/>
'     <parameter name="Utente"/>
'     <parameter name="Titolo" value="Statistica"/>
'     <table name="Offerte">
'       <field name="Numero" caption="Numero"/>
'       <field name="Data" caption="Data" format="{0:dd/MM/yyyy}"/>
'       <field name="Pagamento"/>
'     </table>
'     <table name="Clienti"/>
'   </report>
'
' report/@title     the report's title: first rendered line, and DisplayName.
' parameter/@name   one Parameter per element, in this order (LoadLayout replaces the old ones).
'                   @value is its starting value (else empty). Every layout should declare
'                   Azienda, Azienda_Indirizzo and Utente (set by ReportSetParamater) and whatever
'                   else its routine sets (repStatDelta: Titolo, Filtri, Tipo_Quantita).
'                   Parameters("X") of a name the layout does not declare does not fail: the
'                   parameter is created on first use (empty value) and is printed after the
'                   declared ones, so a missing declaration shows up in the output.
' table/@name       a DataTable of the DataSource, looked up as DataSet.Tables(name) (a DataTable
'                   DataSource serves the table of its own name). Tables print in layout order; a
'                   table the DataSource lacks prints its header with no rows.
' field/@name       a column of that table (a column the table lacks prints empty).
' field/@caption    the header text (default: the name).
' field/@format     optional .NET composite format for the value, e.g. "{0:dd/MM/yyyy}", "{0:N2}".
' A <table> with no <field>: every column of the table, captioned by column name.
' No <table> at all: every table of the DataSource (only the DataMember table when DataMember is
' set), every column. Other elements and attributes are ignored. A missing file makes LoadLayout
' throw FileNotFoundException; a file that is not well-formed XML throws XmlException.
'
' RENDERED LINES (GetLines):
'   <title>
'   <parameter name> = <value>            one line per parameter
'   then for each table: an empty line, "[<table name>]", a line of captions joined by " | ",
'   and one line per row with the values joined by " | " (line breaks in a value print as spaces).
' ExportToPdf writes these lines (StubExport.WritePdf). ExportToXls / ExportToXlsx write
' tab-separated text (StubExport.WriteTsv): for each table its captions then its rows, with an
' empty line between tables (no title, no parameters).
' ---------------------------------------------------------------------------------------------
Imports System.Drawing.Printing
Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Xml.Linq

Namespace DevExpress.XtraReports.UI

    ''' <summary>A report: layout (title, parameters, tables and fields) + the data the code binds.</summary>
    Public Class XtraReport
        Inherits Component

        Private _layoutPath As String = ""
        ' each table of the layout: its name and its fields as {name, caption, format}
        Private ReadOnly _tables As New List(Of KeyValuePair(Of String, List(Of String())))

        Public Property DisplayName As String = ""
        Public Property DataSource As Object
        Public Property DataMember As String = ""
        Public Property RequestParameters As Boolean = True
        Public ReadOnly Property Parameters As New ParameterCollection

        ''' <summary>Reads the layout file; replaces title, parameters and tables.</summary>
        Public Sub LoadLayout(fileName As String)
            If Not File.Exists(fileName) Then Throw New FileNotFoundException("Report layout not found: " & fileName, fileName)
            Dim root = XDocument.Parse(File.ReadAllText(fileName)).Root
            DisplayName = If(root.Attribute("title")?.Value, "")
            Parameters.Clear()
            For Each p In root.Elements("parameter")
                Parameters.Add(New Parameter With {.Name = If(p.Attribute("name")?.Value, ""), .Value = If(p.Attribute("value")?.Value, "")})
            Next
            _tables.Clear()
            For Each t In root.Elements("table")
                Dim fields = t.Elements("field").Select(Function(f) New String() {
                    If(f.Attribute("name")?.Value, ""),
                    If(f.Attribute("caption")?.Value, If(f.Attribute("name")?.Value, "")),
                    If(f.Attribute("format")?.Value, "")}).ToList
                _tables.Add(New KeyValuePair(Of String, List(Of String()))(If(t.Attribute("name")?.Value, ""), fields))
            Next
            _layoutPath = fileName
        End Sub

        ''' <summary>Renders the report (the stand-in builds its lines on demand; see GetLines).</summary>
        Public Sub CreateDocument()
            GetLines()
        End Sub

        ''' <summary>The rendered report: title, "name = value" per parameter, then each table.</summary>
        Public Function GetLines() As List(Of String)
            Dim lines As New List(Of String) From {DisplayName}
            For Each p In Parameters
                lines.Add(p.Name & " = " & Convert.ToString(p.Value))
            Next
            For Each b In GetBlocks()
                lines.Add("")
                lines.Add("[" & b.Key & "]")
                lines.AddRange(b.Value.Select(Function(r) String.Join(" | ", r)))
            Next
            Return lines
        End Function

        ''' <summary>For each table shown: its name and its lines (captions first, then one per row).</summary>
        Private Function GetBlocks() As List(Of KeyValuePair(Of String, List(Of String())))
            Dim sources As New List(Of DataTable)
            If TypeOf DataSource Is DataSet Then
                sources.AddRange(CType(DataSource, DataSet).Tables.Cast(Of DataTable))
            ElseIf TypeOf DataSource Is DataTable Then
                sources.Add(DataSource)
            End If
            Dim find = Function(name As String) sources.FirstOrDefault(Function(t) String.Equals(t.TableName, name, StringComparison.OrdinalIgnoreCase))
            Dim layout = _tables
            If layout.Count = 0 Then
                Dim shown = If(DataMember <> "", sources.Where(Function(t) String.Equals(t.TableName, DataMember, StringComparison.OrdinalIgnoreCase)), sources)
                layout = shown.Select(Function(t) New KeyValuePair(Of String, List(Of String()))(t.TableName, New List(Of String()))).ToList
            End If
            Dim blocks As New List(Of KeyValuePair(Of String, List(Of String())))
            For Each lt In layout
                Dim table As DataTable = find(lt.Key)
                Dim fields = lt.Value
                If fields.Count = 0 AndAlso table IsNot Nothing Then
                    fields = table.Columns.Cast(Of DataColumn).Select(Function(c) New String() {c.ColumnName, c.ColumnName, ""}).ToList
                End If
                Dim rows As New List(Of String()) From {fields.Select(Function(f) f(1)).ToArray}
                If table IsNot Nothing Then
                    For Each row As DataRow In table.Rows
                        If row.RowState = DataRowState.Deleted Then Continue For
                        rows.Add(fields.Select(Function(f) FormatValue(row, f)).ToArray)
                    Next
                End If
                blocks.Add(New KeyValuePair(Of String, List(Of String()))(lt.Key, rows))
            Next
            Return blocks
        End Function

        Private Shared Function FormatValue(row As DataRow, field As String()) As String
            If Not row.Table.Columns.Contains(field(0)) Then Return ""
            Dim v = row(field(0))
            If v Is DBNull.Value OrElse v Is Nothing Then Return ""
            Dim s = If(field(2) <> "", String.Format(field(2), v), Convert.ToString(v))
            Return s.Trim.Replace(vbCrLf, " ").Replace(vbCr, " ").Replace(vbLf, " ")
        End Function

        Public Sub ExportToPdf(path As String)
            DevExpress.Utils.StubExport.WritePdf(path, GetLines())
        End Sub

        ''' <summary>Tab-separated text: each table's captions and rows, an empty line between tables.</summary>
        Public Sub ExportToXls(path As String)
            Dim all As New List(Of IList(Of String))
            For Each b In GetBlocks()
                If all.Count > 0 Then all.Add(New String() {})
                all.AddRange(b.Value)
            Next
            If all.Count = 0 Then all.Add(New String() {})
            DevExpress.Utils.StubExport.WriteTsv(path, all(0), all.Skip(1))
        End Sub

        Public Sub ExportToXlsx(path As String)
            ExportToXls(path)
        End Sub

        ''' <summary>Prints the lines on the default (or named) printer, without dialogs. Throws
        ''' InvalidPrinterException when there is no such printer.</summary>
        Public Sub Print(Optional printerName As String = "")
            Dim lines = GetLines()
            Using doc As New PrintDocument, f As New Font(FontFamily.GenericMonospace, 9)
                If printerName <> "" Then doc.PrinterSettings.PrinterName = printerName
                If PrinterSettings.InstalledPrinters.Count = 0 OrElse Not doc.PrinterSettings.IsValid Then
                    Throw New InvalidPrinterException(doc.PrinterSettings)
                End If
                doc.DocumentName = DisplayName
                doc.PrintController = New StandardPrintController
                Dim i = 0
                AddHandler doc.PrintPage,
                    Sub(s, e)
                        Dim y As Single = e.MarginBounds.Top
                        Dim h = f.GetHeight(e.Graphics)
                        While i < lines.Count AndAlso y + h <= e.MarginBounds.Bottom
                            e.Graphics.DrawString(lines(i), f, Brushes.Black, e.MarginBounds.Left, y)
                            y += h
                            i += 1
                        End While
                        e.HasMorePages = i < lines.Count
                    End Sub
                doc.Print()
            End Using
        End Sub

        ''' <summary>A modal window with the rendered lines, read-only.</summary>
        Public Sub ShowPreview()
            Using f = TextForm(DisplayName, String.Join(vbCrLf, GetLines()), True)
                f.ShowDialog()
            End Using
        End Sub

        ''' <summary>Modal layout editor: the layout XML; Salva writes it back and reloads it.</summary>
        Public Sub ShowDesignerDialog()
            Using f = DesignerForm()
                f.ShowDialog()
            End Using
        End Sub

        ''' <summary>The same layout editor, not modal.</summary>
        Public Sub ShowDesigner()
            DesignerForm().Show()
        End Sub

        Private Function DesignerForm() As Form
            Dim f = TextForm("Layout - " & _layoutPath, If(File.Exists(_layoutPath), File.ReadAllText(_layoutPath), ""), False)
            Dim txt = f.Controls(0)
            Dim btn As New Button With {.Name = "btnSalva", .Text = "Salva", .Dock = DockStyle.Bottom, .Enabled = _layoutPath <> ""}
            AddHandler btn.Click,
                Sub()
                    Try
                        SaveLayout(txt.Text)
                    Catch ex As Exception
                        MessageBox.Show(ex.Message, "Layout", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                End Sub
            f.Controls.Add(btn)
            Return f
        End Function

        ''' <summary>Writes the layout text back to its file and reloads it, keeping the values of
        ''' parameters that are still declared. Text that is not XML is refused before writing.</summary>
        Private Sub SaveLayout(text As String)
            XDocument.Parse(text)
            Dim values As New Dictionary(Of String, Object)
            For Each p In Parameters
                values(p.Name) = p.Value
            Next
            File.WriteAllText(_layoutPath, text)
            LoadLayout(_layoutPath)
            For Each p In Parameters
                If values.ContainsKey(p.Name) Then p.Value = values(p.Name)
            Next
        End Sub

        Private Shared Function TextForm(caption As String, text As String, readOnlyText As Boolean) As Form
            Dim f As New Form With {.Text = caption, .Size = New Size(900, 600), .StartPosition = FormStartPosition.CenterScreen}
            f.Controls.Add(New TextBox With {.Name = "txtText", .Multiline = True, .ReadOnly = readOnlyText, .AcceptsReturn = True,
                .AcceptsTab = True, .ScrollBars = ScrollBars.Both, .WordWrap = False, .Dock = DockStyle.Fill,
                .Font = New Font(FontFamily.GenericMonospace, 9), .Text = text})
            Return f
        End Function

    End Class

    ''' <summary>The report's parameters. Item(name) returns the declared one, or creates it on
    ''' first use when the layout does not declare it (see the format notes above).</summary>
    Public Class ParameterCollection
        Inherits System.Collections.ObjectModel.Collection(Of Parameter)

        Default Public Overloads ReadOnly Property Item(name As String) As Parameter
            Get
                For Each p In Me
                    If p.Name = name Then Return p
                Next
                Dim created As New Parameter With {.Name = name, .Value = ""}
                Add(created)
                Return created
            End Get
        End Property
    End Class

    Public Class Parameter
        Public Property Name As String = ""
        Public Property Value As Object
    End Class

End Namespace

Namespace DevExpress.XtraPdfViewer

    ''' <summary>Shows a PDF as its file path and the text it holds (the text-drawing operators of
    ''' an uncompressed PDF, as StubExport.WritePdf writes). There is no PDF renderer here.</summary>
    Public Class PdfViewer
        Inherits Control

        Private ReadOnly _text As New TextBox With {.Name = "txtPdf", .Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Both,
            .WordWrap = False, .Dock = DockStyle.Fill, .Font = New Font(FontFamily.GenericMonospace, 9)}
        Private _path As String = ""

        Public Sub New()
            Controls.Add(_text)
        End Sub

        Public Property ZoomMode As PdfZoomMode = PdfZoomMode.Custom

        Public Property DocumentFilePath As String
            Get
                Return _path
            End Get
            Set(value As String)
                _path = If(value, "")
                Dim lines As New List(Of String) From {_path, ""}
                If File.Exists(_path) Then
                    Dim raw = Encoding.GetEncoding(1252).GetString(File.ReadAllBytes(_path))
                    For Each m As Match In Regex.Matches(raw, "\(((?:\\.|[^\\)])*)\)\s*Tj")
                        lines.Add(Regex.Replace(m.Groups(1).Value, "\\(.)", "$1"))
                    Next
                ElseIf _path <> "" Then
                    lines.Add("(file non trovato)")
                End If
                _text.Text = String.Join(vbCrLf, lines)
            End Set
        End Property
    End Class

    Public Enum PdfZoomMode
        Custom
        FitToWidth
        FitToVisible
    End Enum

End Namespace

Namespace DevExpress.XtraPdfViewer.Bars

    ''' <summary>The viewer's toolbar controller: holds its viewer, nothing more.</summary>
    Public Class PdfBarController
        Inherits Component
        Implements ISupportInitialize

        Public Property Control As PdfViewer

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
