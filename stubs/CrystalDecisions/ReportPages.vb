' Stand-in for the CrystalDecisions page output: lays a report's lines out on pages for the printer and for PDF export.
Imports System.Drawing.Imaging
Imports System.Globalization
Imports System.IO
Imports System.Text

Namespace CrystalDecisions.CrystalReports.Engine

    Friend Class ReportPages
        ' A4 at 100 dpi, so bitmap pixels and printer units (1/100 inch) are the same size.
        Private Const PageWidth As Integer = 827
        Private Const PageHeight As Integer = 1169
        Private Const Margin As Integer = 50

        ''' <summary>
        ''' Every line is drawn in this one font, with only the report name in bold; Crystal draws
        ''' each report object in the font set in the report's design.
        ''' </summary>
        Private Shared Function PageFont() As Font
            Return New Font("Arial", 10)
        End Function

        Friend Shared Function LinesPerPage(ByVal g As Graphics, ByVal height As Integer) As Integer
            Using f As Font = PageFont()
                Return Math.Max(1, CInt(Math.Floor(height / f.GetHeight(g))))
            End Using
        End Function

        Friend Shared Sub DrawPage(ByVal g As Graphics, ByVal bounds As Rectangle, ByVal lines As List(Of String), ByVal first As Integer, ByVal count As Integer)
            Using f As Font = PageFont(), bold As New Font(f, FontStyle.Bold), fmt As New StringFormat(StringFormatFlags.NoWrap)
                Dim h As Single = f.GetHeight(g)
                For i As Integer = first To Math.Min(first + count, lines.Count) - 1
                    Dim y As Single = bounds.Top + (i - first) * h
                    g.DrawString(lines(i), If(i = 0, bold, f), Brushes.Black, New RectangleF(bounds.Left, y, bounds.Width, h), fmt)
                Next
            End Using
        End Sub

        ''' <summary>
        ''' Each page is an image of the drawn page with the same lines as invisible text over it,
        ''' so the file looks like the printout and its text can still be searched and copied.
        ''' </summary>
        Friend Shared Sub WritePdf(ByVal fileName As String, ByVal lines As List(Of String))
            ' Every exported page is A4 portrait, whatever paper size the report was designed for;
            ' Crystal exports with the report's own page settings.
            Dim bounds As New Rectangle(Margin, Margin, PageWidth - 2 * Margin, PageHeight - 2 * Margin)
            Dim perPage As Integer
            Dim lineHeight As Single
            Using probe As New Bitmap(10, 10), g As Graphics = Graphics.FromImage(probe), f As Font = PageFont()
                lineHeight = f.GetHeight(g)
                perPage = LinesPerPage(g, bounds.Height)
            End Using
            Dim pageCount As Integer = Math.Max(1, CInt(Math.Ceiling(lines.Count / perPage)))

            ' Objects 1-2: catalog, page tree; 3: Helvetica for lines in Latin-1; 4-6: a Unicode
            ' font (Type0, its descendant, its ToUnicode map) for other lines; then three per
            ' page: page, contents, image.
            Dim objects As New List(Of Byte())
            Dim kids As New List(Of String)
            For p As Integer = 0 To pageCount - 1
                kids.Add((7 + p * 3) & " 0 R")
            Next
            objects.Add(Latin1("<< /Type /Catalog /Pages 2 0 R >>"))
            objects.Add(Latin1("<< /Type /Pages /Kids [" & String.Join(" ", kids) & "] /Count " & pageCount & " >>"))
            objects.Add(Latin1("<< /Type /Font /Subtype /Type1 /BaseFont /Helvetica /Encoding /WinAnsiEncoding >>"))
            objects.Add(Latin1("<< /Type /Font /Subtype /Type0 /BaseFont /Arial /Encoding /Identity-H /DescendantFonts [5 0 R] /ToUnicode 6 0 R >>"))
            objects.Add(Latin1("<< /Type /Font /Subtype /CIDFontType2 /BaseFont /Arial /CIDSystemInfo << /Registry (Adobe) /Ordering (Identity) /Supplement 0 >> /DW 500 >>"))
            Dim cmap As New StringBuilder
            cmap.Append("/CIDInit /ProcSet findresource begin 12 dict begin begincmap" & vbLf)
            cmap.Append("/CIDSystemInfo << /Registry (Adobe) /Ordering (UCS) /Supplement 0 >> def /CMapName /Adobe-Identity-UCS def /CMapType 2 def" & vbLf)
            cmap.Append("1 begincodespacerange <0000> <FFFF> endcodespacerange" & vbLf)
            For block As Integer = 0 To 255 Step 64
                cmap.Append("64 beginbfrange" & vbLf)
                For hi As Integer = block To block + 63
                    cmap.Append("<" & hi.ToString("X2") & "00> <" & hi.ToString("X2") & "FF> <" & hi.ToString("X2") & "00>" & vbLf)
                Next
                cmap.Append("endbfrange" & vbLf)
            Next
            cmap.Append("endcmap CMapName currentdict /CMap defineresource pop end end")
            objects.Add(StreamObject("", Latin1(cmap.ToString())))

            For p As Integer = 0 To pageCount - 1
                Dim first As Integer = p * perPage
                Dim jpeg As Byte()
                Using bmp As New Bitmap(PageWidth, PageHeight)
                    bmp.SetResolution(100, 100)
                    Using g As Graphics = Graphics.FromImage(bmp)
                        g.Clear(Color.White)
                        DrawPage(g, bounds, lines, first, perPage)
                    End Using
                    Using ms As New MemoryStream
                        bmp.Save(ms, ImageFormat.Jpeg)
                        jpeg = ms.ToArray()
                    End Using
                End Using

                ' PDF points are 1/72 inch, page units here 1/100 inch; PDF y runs upwards.
                Dim content As New StringBuilder
                content.Append("q 595.44 0 0 841.68 0 0 cm /Im1 Do Q" & vbLf)
                content.Append("BT 3 Tr" & vbLf)
                For i As Integer = first To Math.Min(first + perPage, lines.Count) - 1
                    Dim x As Double = bounds.Left * 0.72
                    Dim y As Double = (PageHeight - bounds.Top - (i - first + 0.8) * lineHeight) * 0.72
                    content.Append("1 0 0 1 " & x.ToString("0.##", CultureInfo.InvariantCulture) & " " & y.ToString("0.##", CultureInfo.InvariantCulture) & " Tm ")
                    If lines(i).All(Function(ch) (ch >= " "c AndAlso ch <= "~"c) OrElse (AscW(ch) >= &HA0 AndAlso AscW(ch) <= &HFF)) Then
                        content.Append("/F1 10 Tf (" & lines(i).Replace("\", "\\").Replace("(", "\(").Replace(")", "\)") & ") Tj" & vbLf)
                    Else
                        content.Append("/F2 10 Tf <")
                        For Each ch As Char In lines(i)
                            content.Append(AscW(ch).ToString("X4"))
                        Next
                        content.Append("> Tj" & vbLf)
                    End If
                Next
                content.Append("ET")

                Dim n As Integer = 7 + p * 3
                objects.Add(Latin1("<< /Type /Page /Parent 2 0 R /MediaBox [0 0 595.44 841.68] /Resources << /Font << /F1 3 0 R /F2 4 0 R >> /XObject << /Im1 " & (n + 2) & " 0 R >> >> /Contents " & (n + 1) & " 0 R >>"))
                objects.Add(StreamObject("", Latin1(content.ToString())))
                objects.Add(StreamObject("/Type /XObject /Subtype /Image /Width " & PageWidth & " /Height " & PageHeight & " /ColorSpace /DeviceRGB /BitsPerComponent 8 /Filter /DCTDecode ", jpeg))
            Next

            Using fs As New FileStream(fileName, FileMode.Create, FileAccess.Write)
                Dim offsets As New List(Of Long)
                Write(fs, Latin1("%PDF-1.4" & vbLf))
                For i As Integer = 0 To objects.Count - 1
                    offsets.Add(fs.Position)
                    Write(fs, Latin1((i + 1) & " 0 obj" & vbLf))
                    Write(fs, objects(i))
                    Write(fs, Latin1(vbLf & "endobj" & vbLf))
                Next
                Dim xref As Long = fs.Position
                Dim table As New StringBuilder
                table.Append("xref" & vbLf & "0 " & (objects.Count + 1) & vbLf & "0000000000 65535 f " & vbLf)
                For Each o As Long In offsets
                    table.Append(o.ToString("0000000000") & " 00000 n " & vbLf)
                Next
                table.Append("trailer" & vbLf & "<< /Size " & (objects.Count + 1) & " /Root 1 0 R >>" & vbLf & "startxref" & vbLf & xref & vbLf & "%%EOF" & vbLf)
                Write(fs, Latin1(table.ToString()))
            End Using
        End Sub

        Private Shared Function Latin1(ByVal text As String) As Byte()
            Return Encoding.GetEncoding(28591).GetBytes(text)
        End Function

        Private Shared Function StreamObject(ByVal dictionary As String, ByVal data As Byte()) As Byte()
            Using ms As New MemoryStream
                Write(ms, Latin1("<< " & dictionary & "/Length " & data.Length & " >>" & vbLf & "stream" & vbLf))
                Write(ms, data)
                Write(ms, Latin1(vbLf & "endstream"))
                Return ms.ToArray()
            End Using
        End Function

        Private Shared Sub Write(ByVal s As Stream, ByVal data As Byte())
            s.Write(data, 0, data.Length)
        End Sub
    End Class

End Namespace
