' Loads a Crystal Reports layout from a zipped design archive, feeds it data and parameters, then
' prints it, exports it to PDF, or opens it in a child window of the main MDI form. A caller
' constructs it with a report name, sets selected_firm, calls Parameters or SubReportParameters
' and any SetParameterValue calls, then calls ShowView last. ShowView writes firm details and a
' rendered header image into fixed report parameters before output. Two settings read at
' construction decide whether output always goes to the printer and whether the screen view is a
' PDF in a web view or the Crystal viewer.
Imports System.IO.Compression
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.Windows.Forms
Imports galrelin.helper.common
Imports galrelin.helper.http

Namespace Viewer
Public Class Report
    ''' <summary>
    ''' Its firm, tag, address, contact and tm values feed both the header image and the company
    ''' parameters, so it must be set before ShowView.
    ''' </summary>
    Public selected_firm As New Objects.Firm
    ReadOnly title As String = Nothing
    Dim rpt_file_name As String = Nothing
    Dim rpt_document As New ReportDocument
    ''' <summary>
    ''' Only a stored setting that Val reads as exactly 1 turns direct printing on. It is read once
    ''' per instance, when field initializers run.
    ''' </summary>
    Dim ReportDirectPrint As Boolean = IIf(Val(common.Common.DefaultRefValue("ReportDirectPrint", "")) = 1, True, False)
    ''' <summary>
    ''' Same rule: a value of 1 makes the screen view a generated PDF instead of the Crystal viewer.
    ''' </summary>
    Dim ReportViewTypePDF As Boolean = IIf(Val(common.Common.DefaultRefValue("ReportViewTypePDF", "")) = 1, True, False)

    ''' <summary>
    ''' Leaves rpt_document unloaded; only the other two constructors load a layout.
    ''' </summary>
    Public Sub New()
    End Sub
    ''' <summary>
    ''' Looks up the layout in the per-user archive user.rptdesign, read as a zip. Any entry whose
    ''' full name ends with rpt_file_name plus ".rpt", ignoring case, is loaded, so "sales" matches
    ''' "reports/Sales.rpt" and also "monthlysales.rpt". If several entries match, each is loaded in
    ''' turn and the last one stays.
    ''' </summary>
    Public Sub New(ByVal rpt_file_name As String, ByVal title As String)
        Me.title = title
        Me.rpt_file_name = rpt_file_name

        Try
            Using zip As ZipArchive = ZipFile.OpenRead(common.Common.user_path_id & "\user.rptdesign")
                For Each entry In zip.Entries
                    If entry.FullName.EndsWith(rpt_file_name & ".rpt", StringComparison.OrdinalIgnoreCase) Then
                        Dim extractPath = IO.Path.Combine(common.Common.AppData, entry.FullName)

                        ' ExtractToFile without the overwrite flag throws when the target exists,
                        ' so a leftover copy is removed first.
                        If IO.File.Exists(extractPath) Then
                            IO.File.Delete(extractPath)
                        End If
                        entry.ExtractToFile(extractPath)

                        ' The extracted file is only a staging copy: it is deleted once the engine
                        ' reports it loaded, and stays on disk otherwise.
                        rpt_document.Load(extractPath)
                        If rpt_document.IsLoaded = True Then
                            IO.File.Delete(extractPath)
                        End If
                    End If
                Next
            End Using
        Catch ex As Exception
            ' Any failure, including a missing archive, is only logged. The constructor then
            ' returns normally with rpt_document unloaded.
            log.log.WriteError("Unable to extract file:" & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Works like the two-argument constructor, but reads reports\&lt;project&gt;.rptdesign beside
    ''' the executable, with project trimmed. Note the argument order: the file name comes last
    ''' here.
    ''' </summary>
    Public Sub New(ByVal project As String, ByVal title As String, ByVal rpt_file_name As String)
        Me.title = title
        Me.rpt_file_name = rpt_file_name

        Try
            Using zip As ZipArchive = ZipFile.OpenRead(My.Application.Info.DirectoryPath & "\reports\" & Trim(project) & ".rptdesign")
                For Each entry In zip.Entries
                    If entry.FullName.EndsWith(rpt_file_name & ".rpt", StringComparison.OrdinalIgnoreCase) Then
                        Dim extractPath = IO.Path.Combine(common.Common.AppData, entry.FullName)

                        If IO.File.Exists(extractPath) Then
                            IO.File.Delete(extractPath)
                        End If
                        entry.ExtractToFile(extractPath)

                        rpt_document.Load(extractPath)
                        If rpt_document.IsLoaded = True Then
                            IO.File.Delete(extractPath)
                        End If
                    End If
                Next
            End Using
        Catch ex As Exception
            log.log.WriteError("Unable to extract file:" & ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Binds data and the selection formula only to the first table of the first subreport. A
    ''' report without subreports is left untouched.
    ''' </summary>
    Public Sub SubReportParameters(DataSource As DataTable, RecordSelectionFormula As String)
        If rpt_document.Subreports.Count > 0 Then
            rpt_document.Subreports(0).Database.Tables(0).SetDataSource(DataSource)
            rpt_document.Subreports(0).RecordSelectionFormula = RecordSelectionFormula
        End If
    End Sub
    ''' <summary>
    ''' Binds only the main report's first table. The selection formula replaces the one stored in
    ''' the layout.
    ''' </summary>
    Public Sub Parameters(DataSource As DataTable, RecordSelectionFormula As String)
        rpt_document.Database.Tables(0).SetDataSource(DataSource)
        rpt_document.RecordSelectionFormula = RecordSelectionFormula
    End Sub

    ''' <summary>
    ''' DataView twin of the DataTable overload, so a filtered or sorted view can be bound directly.
    ''' </summary>
    Public Sub SubReportParameters(DataSource As DataView, RecordSelectionFormula As String)
        If rpt_document.Subreports.Count > 0 Then
            rpt_document.Subreports(0).Database.Tables(0).SetDataSource(DataSource)
            rpt_document.Subreports(0).RecordSelectionFormula = RecordSelectionFormula
        End If
    End Sub
    Public Sub Parameters(DataSource As DataView, RecordSelectionFormula As String)
        rpt_document.Database.Tables(0).SetDataSource(DataSource)
        rpt_document.RecordSelectionFormula = RecordSelectionFormula
    End Sub

    Public Sub SetParameterValue(name As String, val As String)
        rpt_document.SetParameterValue(name, val)
    End Sub
    ''' <summary>
    ''' Always addresses the first subreport by index.
    ''' </summary>
    Public Sub SetSubReportParameterValue(name As String, val As String)
        rpt_document.Subreports(0).SetParameterValue(name, val)
    End Sub

    ''' <summary>
    ''' Draws the firm's details over the header background and saves the result as header.jpg in
    ''' the application data folder, returning that path. The path is returned whether or not
    ''' drawing succeeded, because any exception is caught and dropped.
    ''' </summary>
    Private Function GenerateHeader() As String
        Dim outputFileName As String = common.Common.AppData & "/header.jpg"
        Try
            ' The background is read relative to the current working directory. The output canvas
            ' copies its size.
            Dim Image As Bitmap = System.Drawing.Image.FromFile("icons/report_header.jpg")
            Dim obj As New Bitmap(Image.Width, Image.Height)
            ' Draw the new text onto the background image
            Dim grap_obj As Graphics = Graphics.FromImage(obj)
            grap_obj.DrawImageUnscaled(Image, 0, 0)

            ' Define the font and size for the new text
            Dim font1 As New Font("UL Sajid Heading", 40)
            Dim jameel As New Font("Jameel Noori Nastaleeq", 16)
            Dim font2 As New Font("Nafees Web Naskh", 20)
            Dim font3 As New Font("Arial", 25, FontStyle.Bold)


            ' Set the position and color for the new text
            Dim format_s As New StringFormat()
            ' Far alignment right-aligns each string in its rectangle, so text extends leftward
            ' from the image's right edge.
            format_s.Alignment = StringAlignment.Far

            Dim metal_size As New SizeF()
            ' The firm name's measured height sets the offsets below. With a height of 60, the
            ' address goes at y 30 (shadow at 32) and the contact lines at y 67.
            metal_size = grap_obj.MeasureString(selected_firm.firm, font1)

            grap_obj.DrawString(selected_firm.firm, font1, Brushes.Black, New RectangleF(0, -15, Image.Width, Image.Height), format_s)
            ' The address line is drawn twice: first in light gray shifted 2 pixels right and
            ' down, then in black on top, giving a drop shadow.
            grap_obj.DrawString(Trim(selected_firm.tag) & " " & selected_firm.address, font2, Brushes.LightGray, New RectangleF(2, metal_size.Height - 28, Image.Width, Image.Height), format_s)
            grap_obj.DrawString(Trim(selected_firm.tag) & " " & selected_firm.address, font2, Brushes.Black, New RectangleF(0, metal_size.Height - 30, Image.Width, Image.Height), format_s)
            ' A rectangle starting at x -80 moves the right-aligned contact block 80 pixels in
            ' from the right edge.
            grap_obj.DrawString(common.Common.FormateContactJsonMultiLine(selected_firm.contact, True), jameel, Brushes.Black, New RectangleF(-80, metal_size.Height + 7, Image.Width, Image.Height), format_s)

            format_s.Alignment = StringAlignment.Center
            ' The tm text is centred in a 150 by 70 box near the top-left, unlike the
            ' right-aligned text above.
            grap_obj.DrawString(selected_firm.tm, font3, Brushes.Black, New RectangleF(0, 30, 150, 70), format_s)
            obj.Save(outputFileName)
        Catch ex As Exception
        End Try
        Return outputFileName
    End Function
    ''' <summary>
    ''' Sends the report to the printer, to a PDF file in the application data folder, or to an MDI
    ''' child window. The direct-print setting overrides the print argument, and print takes
    ''' priority over export.
    ''' </summary>
    Public Sub ShowView(Optional ByVal print As Boolean = False, Optional ByVal export As Boolean = False)
        Dim resp As New objResponse()
        Dim user As Objects.User = resp.LoadUserObject()
        If ReportDirectPrint Then
            print = True
        End If
        Try
            ' The layout must define header, CompanyName, CompanyAddress, CompanyPhone and tag.
            ' Only ParameterFieldCurrentValueException is caught here; other exception types reach
            ' the caller.
            rpt_document.SetParameterValue("header", GenerateHeader)
            rpt_document.SetParameterValue("CompanyName", selected_firm.firm)
            rpt_document.SetParameterValue("CompanyAddress", selected_firm.address)
            rpt_document.SetParameterValue("CompanyPhone", common.Common.FormateContactJsonMultiLine(selected_firm.contact, False))

            ' Contact lines are flattened to a single line by replacing each CRLF with a space.
            rpt_document.SetParameterValue("tag", "softhouse.example " & common.Common.FormateContactJsonMultiLine(user._contact, False).Replace(vbCrLf, " "))
        Catch ex As ParameterFieldCurrentValueException
            log.log.WriteError(ex.ToString)
        End Try

        If print Then
            Try
                rpt_document.PrintOptions.PrinterName = common.Common.GetDefaultPrinter()
                ' Prints one uncollated copy with page bounds 0 and 0.
                rpt_document.PrintToPrinter(1, False, 0, 0)
            Catch ex As Exception
                log.log.WriteError(ex.ToString)
            End Try
        Else
            If export Then
                ExportReport()
            Else
                Dim rp_view As New ReportView
                rp_view.MdiParent = common.Common._midParent
                rp_view.Dock = DockStyle.Fill
                ' The window title starts with the open time in parentheses, followed by the
                ' report title.
                rp_view.Text = " (" & Date.Now.ToString("dd-MM-yyyy HH:mm:ss") & ")" & title
                Dim new_rpt_view As ReportView = rp_view

                If ReportViewTypePDF Then
                    Try
                        ' Every character invalid in file names, placed in a regex character
                        ' class, is replaced by a space. For example, the title "Sales/Jan"
                        ' becomes "Sales Jan".
                        Dim sanitizedFileName As String = System.Text.RegularExpressions.Regex.Replace(title, $"[{String.Join(String.Empty, New String(IO.Path.GetInvalidFileNameChars()))}]", " ")
                        ' The temp file name joins the cleaned title, the report file name and a
                        ' timestamp down to the second.
                        Dim tempPdfPath As String = IO.Path.Combine(IO.Path.GetTempPath, sanitizedFileName & "_" & rpt_file_name & "_" & Date.Now.ToString("yyyy_MM_dd_hh_mm_ss") & ".pdf")

                        ' The viewer gets the path first, then the export writes the PDF there.
                        ' The web view loads it by URI while the Crystal viewer is hidden.
                        new_rpt_view.setPDFPath(tempPdfPath)
                        ExportReport(tempPdfPath)
                        new_rpt_view.WebView21.Source = New Uri(tempPdfPath)
                        new_rpt_view.WebView21.Visible = True
                        new_rpt_view.CrystalReportViewer1.Visible = False
                    Catch ex As Exception
                        log.log.WriteError(ex.ToString)
                    End Try
                Else
                    Try
                        new_rpt_view.WebView21.Visible = False
                        new_rpt_view.CrystalReportViewer1.Visible = True
                        ' In the Crystal path, the report document itself is the viewer's source.
                        ' Its tool panel and tab strip are hidden.
                        new_rpt_view.CrystalReportViewer1.ReportSource = rpt_document
                        new_rpt_view.CrystalReportViewer1.BorderStyle = BorderStyle.None
                        new_rpt_view.CrystalReportViewer1.Refresh()
                        new_rpt_view.CrystalReportViewer1.ToolPanelView = ToolPanelViewType.None
                        HideReportTab(new_rpt_view.CrystalReportViewer1)
                    Catch ex As Exception
                        log.log.WriteError(ex.ToString)
                    End Try
                End If
                new_rpt_view.BringToFront()
                new_rpt_view.Show()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Walks the viewer's direct child controls. Inside the page view, each tab control is fixed to
    ''' a 0 by 1 item size so its tab strip all but vanishes. Each toolstrip gets a text button
    ''' wired to DoWork.
    ''' </summary>
    Private Sub HideReportTab(ByVal crViewer As CrystalReportViewer)
        For Each objControl As Control In crViewer.Controls
            If TypeOf objControl Is PageView Then
                For Each childobjControl As Control In objControl.Controls
                    Dim tcTabControl As TabControl
                    If TypeOf childobjControl Is TabControl Then
                        tcTabControl = CType(childobjControl, TabControl)
                        tcTabControl.ItemSize = New System.Drawing.Size(0, 1)
                        tcTabControl.SizeMode = TabSizeMode.Fixed
                    End If
                Next
            End If
            If TypeOf objControl Is ToolStrip Then
                Dim tbButtons As New ToolStripButton()
                tbButtons.Text = "softhouse.example - 0300-0000000,0300-0000001"
                CType(objControl, ToolStrip).Items.Add(tbButtons)
                ' Assigned Event Handle at Runtime
                AddHandler tbButtons.Click, AddressOf DoWork
            End If
        Next
    End Sub
    ''' <summary>
    ''' Writes the report as PDF to file_name, defaulting to &lt;rpt_file_name&gt;.pdf in the
    ''' application data folder. An existing file at that path is deleted first, and errors are
    ''' logged rather than raised.
    ''' </summary>
    Private Sub ExportReport(Optional file_name As String = Nothing)
        If file_name Is Nothing Then
            file_name = common.Common.AppData & "\" & rpt_file_name & ".pdf"
        End If

        If IO.File.Exists(file_name) Then
            IO.File.Delete(file_name)
        End If

        Try
            Dim oDfd As New DiskFileDestinationOptions
            Dim oPfd As New PdfRtfWordFormatOptions
            oDfd.DiskFileName = file_name

            ' These options describe the same disk PDF target; ExportToDisk then receives the
            ' format and path directly.
            With rpt_document.ExportOptions
                .ExportDestinationType = ExportDestinationType.DiskFile
                .ExportFormatType = ExportFormatType.PortableDocFormat
                .DestinationOptions = oDfd
                .FormatOptions = oPfd

            End With
            Try
                rpt_document.ExportToDisk(ExportFormatType.PortableDocFormat, file_name)
            Catch ex As Exception
                log.log.WriteError(ex.ToString)
            End Try
        Catch ex As Exception
            log.log.WriteError(ex.ToString)
        End Try
    End Sub

    Private Sub DoWork(ByVal sender As Object, ByVal e As EventArgs)
    End Sub
End Class
End Namespace
