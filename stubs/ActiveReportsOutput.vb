' Plain stand-in for ActiveReports, a commercial report engine that no package registry serves:
' the outputs of a run document. Written from its caller, src/mFrmRptPrint.vb.
' - Print(printerName): the printer is a device and is not rebuilt. The stand-in printer writes
'   each page as a PNG into a folder named after the printer under the program folder:
'     <program folder>\PRINTER\<printer name>\page_001.png, page_002.png, ...
'   (program folder = AppDomain.CurrentDomain.BaseDirectory; characters a folder name cannot hold,
'   \ / : * ? " < > |, become "_"; an empty name is "DEFAULT"). Each job first deletes the
'   page_*.png files left there, so the folder holds the last job.
' - ExportPdf(fileName): a minimal PDF writer (no PDF library is served): one PDF page a report
'   page, each page one greyscale image (150 dpi; the pages are black on white) compressed with
'   /FlateDecode (zlib).

Imports System.IO.Compression
Imports System.Runtime.InteropServices
Imports System.Text

Namespace ActiveReports

    Partial Public Class ReportDocument

        ''' <summary>Resolution of the printed pages and of the images in the PDF.</summary>
        Public Const OutputDpi As Single = 150.0!

        ''' <summary>The folder the stand-in printer of that name writes its pages into.</summary>
        Public Shared Function PrinterFolder(ByVal printerName As String) As String
            Dim name As String = If(printerName, "").Trim()
            For Each ch As Char In "\/:*?""<>|".ToCharArray().Concat(Path.GetInvalidFileNameChars())
                name = name.Replace(ch, "_"c)
            Next
            If name.Trim("_"c, "."c) = "" Then name = "DEFAULT"
            Return Path.Combine(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "PRINTER"), name)
        End Function

        ''' <summary>Prints the pages on the named printer (see the top of this file).</summary>
        Public Sub Print(ByVal printerName As String)
            Dim folder As String = PrinterFolder(printerName)
            Directory.CreateDirectory(folder)
            For Each f As String In Directory.GetFiles(folder, "page_*.png")
                File.Delete(f)
            Next
            For i As Integer = 0 To Pages.Count - 1
                Using bmp As Bitmap = Pages(i).ToBitmap(OutputDpi)
                    bmp.Save(Path.Combine(folder, String.Format("page_{0:000}.png", i + 1)), Imaging.ImageFormat.Png)
                End Using
            Next
        End Sub

        ''' <summary>Writes the pages into a PDF file, one PDF page a report page.</summary>
        Public Sub ExportPdf(ByVal fileName As String)
            Using fs As New FileStream(fileName, FileMode.Create, FileAccess.Write)
                Dim pdf As New PdfWriter(fs)
                ' Objects: 1 catalog, 2 page tree, then per page: page, contents, image.
                pdf.Ascii("%PDF-1.4" & vbLf)
                pdf.Bytes(New Byte() {&H25, &HE2, &HE3, &HCF, &HD3, &HA})
                Dim kids As New StringBuilder
                For i As Integer = 0 To Pages.Count - 1
                    kids.Append(3 + i * 3).Append(" 0 R ")
                Next
                pdf.BeginObject(1)
                pdf.Ascii("<< /Type /Catalog /Pages 2 0 R >>" & vbLf)
                pdf.EndObject()
                pdf.BeginObject(2)
                pdf.Ascii("<< /Type /Pages /Kids [ " & kids.ToString() & "] /Count " & Pages.Count & " >>" & vbLf)
                pdf.EndObject()

                For i As Integer = 0 To Pages.Count - 1
                    Dim pageObj As Integer = 3 + i * 3
                    Dim w As String = Pt(Pages(i).Width), h As String = Pt(Pages(i).Height)
                    pdf.BeginObject(pageObj)
                    pdf.Ascii("<< /Type /Page /Parent 2 0 R /MediaBox [0 0 " & w & " " & h & "]" &
                              " /Resources << /XObject << /Im0 " & (pageObj + 2) & " 0 R >> >>" &
                              " /Contents " & (pageObj + 1) & " 0 R >>" & vbLf)
                    pdf.EndObject()

                    Dim content As Byte() = Encoding.ASCII.GetBytes("q " & w & " 0 0 " & h & " 0 0 cm /Im0 Do Q" & vbLf)
                    pdf.BeginObject(pageObj + 1)
                    pdf.Ascii("<< /Length " & content.Length & " >>" & vbLf)
                    pdf.WriteStream(content)
                    pdf.EndObject()

                    Dim pixW As Integer, pixH As Integer
                    Dim data As Byte()
                    Using bmp As Bitmap = Pages(i).ToBitmap(OutputDpi)
                        pixW = bmp.Width : pixH = bmp.Height
                        data = Zlib(GreyBytes(bmp))
                    End Using
                    pdf.BeginObject(pageObj + 2)
                    pdf.Ascii("<< /Type /XObject /Subtype /Image /Width " & pixW & " /Height " & pixH &
                              " /ColorSpace /DeviceGray /BitsPerComponent 8 /Filter /FlateDecode /Length " & data.Length & " >>" & vbLf)
                    pdf.WriteStream(data)
                    pdf.EndObject()
                Next
                pdf.Finish(1)
            End Using
        End Sub

        ''' <summary>Millimetres to PDF points, with a dot as the decimal mark.</summary>
        Private Shared Function Pt(ByVal mm As Single) As String
            Return (mm / 25.4 * 72).ToString("0.##", Globalization.CultureInfo.InvariantCulture)
        End Function

        ''' <summary>The pixels of a 32-bit bitmap as rows of grey bytes, top row first.</summary>
        Private Shared Function GreyBytes(ByVal bmp As Bitmap) As Byte()
            Dim rect As New Rectangle(0, 0, bmp.Width, bmp.Height)
            Dim bd As Imaging.BitmapData = bmp.LockBits(rect, Imaging.ImageLockMode.ReadOnly, Imaging.PixelFormat.Format32bppArgb)
            Try
                Dim row(Math.Abs(bd.Stride) - 1) As Byte
                Dim grey(bmp.Width * bmp.Height - 1) As Byte
                For y As Integer = 0 To bmp.Height - 1
                    Marshal.Copy(IntPtr.Add(bd.Scan0, y * bd.Stride), row, 0, row.Length)
                    Dim o As Integer = y * bmp.Width
                    For x As Integer = 0 To bmp.Width - 1     'B G R A
                        grey(o + x) = CByte((row(x * 4) * 114 + row(x * 4 + 1) * 587 + row(x * 4 + 2) * 299) \ 1000)
                    Next
                Next
                Return grey
            Finally
                bmp.UnlockBits(bd)
            End Try
        End Function

        ''' <summary>zlib format (what /FlateDecode reads): 2-byte header, deflate data, Adler-32.</summary>
        Private Shared Function Zlib(ByVal data As Byte()) As Byte()
            Using ms As New MemoryStream
                ms.WriteByte(&H78) : ms.WriteByte(&H9C)
                Using ds As New DeflateStream(ms, CompressionMode.Compress, True)
                    ds.Write(data, 0, data.Length)
                End Using
                Dim a As UInteger = 1, b As UInteger = 0
                For Each d As Byte In data
                    a = (a + d) Mod 65521UI
                    b = (b + a) Mod 65521UI
                Next
                Dim adler As UInteger = (b << 16) Or a
                ms.WriteByte(CByte(adler >> 24)) : ms.WriteByte(CByte((adler >> 16) And &HFF))
                ms.WriteByte(CByte((adler >> 8) And &HFF)) : ms.WriteByte(CByte(adler And &HFF))
                Return ms.ToArray()
            End Using
        End Function

        ''' <summary>Writes objects and keeps their offsets for the cross-reference table.</summary>
        Private Class PdfWriter
            Private ReadOnly mStream As Stream
            Private ReadOnly mOffsets As New SortedDictionary(Of Integer, Long)

            Public Sub New(ByVal s As Stream)
                mStream = s
            End Sub

            Public Sub Bytes(ByVal b As Byte())
                mStream.Write(b, 0, b.Length)
            End Sub

            Public Sub Ascii(ByVal s As String)
                Bytes(Encoding.ASCII.GetBytes(s))
            End Sub

            Public Sub BeginObject(ByVal number As Integer)
                mOffsets(number) = mStream.Position
                Ascii(number & " 0 obj" & vbLf)
            End Sub

            Public Sub EndObject()
                Ascii("endobj" & vbLf)
            End Sub

            Public Sub WriteStream(ByVal data As Byte())
                Ascii("stream" & vbLf)
                Bytes(data)
                Ascii(vbLf & "endstream" & vbLf)
            End Sub

            Public Sub Finish(ByVal root As Integer)
                Dim xref As Long = mStream.Position
                Dim size As Integer = mOffsets.Keys.Max() + 1
                Ascii("xref" & vbLf & "0 " & size & vbLf & "0000000000 65535 f" & vbCrLf)
                For n As Integer = 1 To size - 1
                    Dim off As Long = 0
                    If mOffsets.TryGetValue(n, off) Then
                        Ascii(off.ToString("0000000000") & " 00000 n" & vbCrLf)
                    Else
                        Ascii("0000000000 65535 f" & vbCrLf)
                    End If
                Next
                Ascii("trailer" & vbLf & "<< /Size " & size & " /Root " & root & " 0 R >>" & vbLf &
                      "startxref" & vbLf & xref & vbLf & "%%EOF" & vbLf)
            End Sub
        End Class

    End Class

End Namespace
