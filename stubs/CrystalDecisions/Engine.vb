' Stand-in for CrystalDecisions.CrystalReports.Engine: a report document that keeps its name, data tables and parameter values (no report renderer).
Imports System.Collections.Specialized
Imports System.Data
Imports System.Drawing.Printing
Imports System.IO
Imports CrystalDecisions.Shared

Namespace CrystalDecisions.CrystalReports.Engine

    Public Class ReportDocument
        Friend ReportName As String = ""
        Friend ReadOnly ParameterValues As New OrderedDictionary(StringComparer.OrdinalIgnoreCase)
        Private _isLoaded As Boolean = False
        Private ReadOnly _database As New Database
        Private ReadOnly _subreports As New Subreports
        Private ReadOnly _printOptions As New PrintOptions
        Private ReadOnly _exportOptions As New ExportOptions

        ''' <summary>
        ''' The formula is stored but never applied, so printing, export and the viewer show every
        ''' row; Crystal filters the report's records by it.
        ''' </summary>
        Public Property RecordSelectionFormula As String

        Public ReadOnly Property IsLoaded As Boolean
            Get
                Return _isLoaded
            End Get
        End Property

        Public ReadOnly Property Database As Database
            Get
                Return _database
            End Get
        End Property

        Public ReadOnly Property Subreports As Subreports
            Get
                Return _subreports
            End Get
        End Property

        Public ReadOnly Property PrintOptions As PrintOptions
            Get
                Return _printOptions
            End Get
        End Property

        ''' <summary>
        ''' Nothing here reads these settings and there is no Export method to use them; only
        ''' ExportToDisk writes a file.
        ''' </summary>
        Public ReadOnly Property ExportOptions As ExportOptions
            Get
                Return _exportOptions
            End Get
        End Property

        ''' <summary>
        ''' The report file is not read (no renderer); the document only takes its name from it.
        ''' </summary>
        Public Sub Load(ByVal filename As String)
            If Not File.Exists(filename) Then
                Throw New FileNotFoundException("Report file not found: " & filename, filename)
            End If
            ReportName = Path.GetFileNameWithoutExtension(filename)
            _isLoaded = True
        End Sub

        ''' <summary>
        ''' Any name is stored, even one no report defines, and a repeated name replaces its value
        ''' in place; Crystal throws for a parameter that the loaded report does not have.
        ''' </summary>
        Public Sub SetParameterValue(ByVal name As String, ByVal val As Object)
            ParameterValues(name) = val
        End Sub

        ''' <summary>
        ''' Prints the report's lines (name, parameters, rows) on the named or default printer.
        ''' Page numbers 0 print every page.
        ''' </summary>
        Public Sub PrintToPrinter(ByVal nCopies As Integer, ByVal collated As Boolean, ByVal startPageN As Integer, ByVal endPageN As Integer)
            Dim lines As List(Of String) = ContentLines()
            Dim page As Integer = Math.Max(startPageN, 1)
            Using doc As New PrintDocument
                doc.DocumentName = ReportName
                If Not String.IsNullOrEmpty(_printOptions.PrinterName) Then
                    doc.PrinterSettings.PrinterName = _printOptions.PrinterName
                End If
                If Not doc.PrinterSettings.IsValid Then
                    Throw New InvalidPrinterException(doc.PrinterSettings)
                End If
                doc.PrinterSettings.Copies = CShort(Math.Max(nCopies, 1))
                doc.PrinterSettings.Collate = collated
                AddHandler doc.PrintPage, Sub(sender As Object, e As PrintPageEventArgs)
                                              Dim perPage As Integer = ReportPages.LinesPerPage(e.Graphics, e.MarginBounds.Height)
                                              ReportPages.DrawPage(e.Graphics, e.MarginBounds, lines, (page - 1) * perPage, perPage)
                                              page += 1
                                              e.HasMorePages = (page - 1) * perPage < lines.Count AndAlso (endPageN <= 0 OrElse page <= endPageN)
                                          End Sub
                doc.Print()
            End Using
        End Sub

        ''' <summary>
        ''' Writes the report's lines to the file: a PDF (page images plus their text) for
        ''' PortableDocFormat, plain text otherwise.
        ''' </summary>
        Public Sub ExportToDisk(ByVal formatType As ExportFormatType, ByVal fileName As String)
            If formatType = ExportFormatType.PortableDocFormat Then
                ReportPages.WritePdf(fileName, ContentLines())
            Else
                File.WriteAllLines(fileName, ContentLines())
            End If
        End Sub

        Friend Function ParameterLines() As List(Of String)
            Dim lines As New List(Of String)
            For Each p As DictionaryEntry In ParameterValues
                Dim text As String = p.Key & ": " & Convert.ToString(p.Value)
                lines.AddRange(text.Replace(vbCrLf, vbLf).Split(vbLf(0)))
            Next
            Return lines
        End Function

        ''' <summary>
        ''' The document's content: report name, parameters, then each table's header and rows.
        ''' </summary>
        Friend Function ContentLines() As List(Of String)
            Dim lines As New List(Of String)
            lines.Add(ReportName)
            lines.AddRange(ParameterLines())
            For Each view As DataView In _database.Tables.Views()
                lines.Add("")
                Dim names As New List(Of String)
                For Each c As DataColumn In view.Table.Columns
                    names.Add(c.ColumnName)
                Next
                lines.Add(String.Join(" | ", names))
                For Each r As DataRowView In view
                    Dim cells As New List(Of String)
                    For Each c As DataColumn In view.Table.Columns
                        cells.Add(Convert.ToString(r(c.ColumnName)).Replace(vbCrLf, " ").Replace(vbLf, " "))
                    Next
                    lines.Add(String.Join(" | ", cells))
                Next
            Next
            Return lines
        End Function
    End Class

    Public Class Database
        Private ReadOnly _tables As New Tables

        Public ReadOnly Property Tables As Tables
            Get
                Return _tables
            End Get
        End Property
    End Class

    ''' <summary>
    ''' The report file is not read, so tables are made on first use of their index.
    ''' </summary>
    Public Class Tables
        Private ReadOnly _items As New List(Of Table)

        Default Public ReadOnly Property Item(ByVal index As Integer) As Table
            Get
                While _items.Count <= index
                    _items.Add(New Table)
                End While
                Return _items(index)
            End Get
        End Property

        Friend Function Views() As List(Of DataView)
            Dim result As New List(Of DataView)
            For Each t As Table In _items
                If t.Data IsNot Nothing Then
                    result.Add(t.Data)
                End If
            Next
            Return result
        End Function
    End Class

    Public Class Table
        Friend Data As DataView

        Public Sub SetDataSource(ByVal val As DataTable)
            Data = New DataView(val)
        End Sub

        Public Sub SetDataSource(ByVal val As DataView)
            Data = val
        End Sub
    End Class

    ''' <summary>
    ''' The report file is not read, so a document has no subreports.
    ''' </summary>
    Public Class Subreports
        Private ReadOnly _items As New List(Of ReportDocument)

        Public ReadOnly Property Count As Integer
            Get
                Return _items.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As ReportDocument
            Get
                Return _items(index)
            End Get
        End Property
    End Class

    Public Class PrintOptions
        ''' <summary>
        ''' An empty name makes PrintToPrinter use the default printer; Crystal's PrintOptions also
        ''' hold paper size, orientation and margins, which this class lacks.
        ''' </summary>
        Public Property PrinterName As String = ""
    End Class

    Public Class ParameterFieldCurrentValueException
        Inherits Exception
    End Class

End Namespace
