' Plain stand-in for ActiveReports, a commercial report engine that no package registry serves.
' Written from its callers (src/mFrmRptPrint.vb and src/rptSYOHN_Out.vb; the form files only
' import the namespaces ActiveReports and ActiveReports.Controls). It has only what those two use:
' a report with page header, detail and page footer sections holding labels, lines and data-bound
' text boxes, a DataSource (a DataTable), Run() that lays the rows out on pages, and a Document
' holding the drawn pages. Printing and the PDF export are in ActiveReportsOutput.vb, the viewer
' control in ActiveReportsViewer.vb.
' Units: every position and size is in millimetres on the page; font sizes are in points.

Imports System.Drawing.Drawing2D

Namespace ActiveReports

    Public Enum SectionType
        PageHeader
        Detail
        PageFooter
    End Enum

    Public Enum TextAlignment
        Left
        Center
        Right
    End Enum

    ''' <summary>The report: sections, a data source, and Run() to lay out its pages.</summary>
    Public Class ActiveReport
        Implements IDisposable

        Public ReadOnly Property Sections As New List(Of Section)
        ''' <summary>A DataTable; Nothing lays out one page with no rows.</summary>
        Public Property DataSource As Object
        Public Property PageWidth As Single = 210.0!      'A4
        Public Property PageHeight As Single = 297.0!
        Public Property MarginLeft As Single = 10.0!
        Public Property MarginTop As Single = 10.0!
        Public Property MarginBottom As Single = 10.0!
        ''' <summary>The page being laid out (1-based), for the sections' Format handlers.</summary>
        Public ReadOnly Property PageNumber As Integer
        ''' <summary>The number of pages of the run, known before the first page is laid out.</summary>
        Public ReadOnly Property PageCount As Integer
        Public ReadOnly Property Document As New ReportDocument

        ''' <summary>Lays the rows of DataSource out on pages into Document.Pages.</summary>
        Public Sub Run()
            Dim rows As List(Of DataRow) = GetRows()
            Dim pageHeader As Section = FindSection(SectionType.PageHeader)
            Dim detail As Section = FindSection(SectionType.Detail)
            Dim pageFooter As Section = FindSection(SectionType.PageFooter)
            Dim headerHeight As Single = If(pageHeader Is Nothing, 0, pageHeader.Height)
            Dim footerHeight As Single = If(pageFooter Is Nothing, 0, pageFooter.Height)
            Dim detailHeight As Single = If(detail Is Nothing, 0, detail.Height)

            ' Rows a page: what fits between the header and the footer (at least one).
            Dim perPage As Integer = Math.Max(rows.Count, 1)
            If detailHeight > 0 Then
                perPage = Math.Max(1, CInt(Math.Floor((PageHeight - MarginTop - MarginBottom - headerHeight - footerHeight) / detailHeight + 0.0001)))
            End If
            _PageCount = Math.Max(1, CInt(Math.Ceiling(rows.Count / perPage)))

            Document.Pages.Clear()
            For p As Integer = 1 To _PageCount
                _PageNumber = p
                Dim page As New ReportPage(PageWidth, PageHeight)
                Dim y As Single = MarginTop
                If pageHeader IsNot Nothing Then
                    pageHeader.Draw(page, MarginLeft, y, Nothing)
                    y += headerHeight
                End If
                If detail IsNot Nothing Then
                    For i As Integer = (p - 1) * perPage To Math.Min(p * perPage, rows.Count) - 1
                        detail.Draw(page, MarginLeft, y, rows(i))
                        y += detailHeight
                    Next
                End If
                If pageFooter IsNot Nothing Then
                    pageFooter.Draw(page, MarginLeft, PageHeight - MarginBottom - footerHeight, Nothing)
                End If
                Document.Pages.Add(page)
            Next
        End Sub

        Private Function FindSection(ByVal type As SectionType) As Section
            Return Sections.FirstOrDefault(Function(s) s.Type = type)
        End Function

        Private Function GetRows() As List(Of DataRow)
            Dim rows As New List(Of DataRow)
            If TypeOf DataSource Is DataTable Then
                For Each r As DataRow In DirectCast(DataSource, DataTable).Rows
                    If r.RowState <> DataRowState.Deleted Then rows.Add(r)
                Next
            End If
            Return rows
        End Function

        Public Overridable Sub Dispose() Implements IDisposable.Dispose
            Document.Pages.Clear()
        End Sub

    End Class

    ''' <summary>A band of the report. Format is raised before the section is drawn (once a
    ''' page for the header and footer, once a row for the detail, after the binding).</summary>
    Public Class Section
        Public Property Name As String
        Public Property Type As SectionType
        Public Property Height As Single
        Public ReadOnly Property Controls As New List(Of ReportControl)
        Public Event Format As EventHandler

        Public Sub New(ByVal type As SectionType, ByVal height As Single)
            Me.Type = type
            Me.Height = height
        End Sub

        Friend Sub Draw(ByVal page As ReportPage, ByVal left As Single, ByVal top As Single, ByVal row As DataRow)
            For Each c As ReportControl In Controls
                Dim tb As ReportTextBox = TryCast(c, ReportTextBox)
                If tb IsNot Nothing AndAlso Not String.IsNullOrEmpty(tb.DataField) Then tb.Bind(row)
            Next
            RaiseEvent Format(Me, EventArgs.Empty)
            For Each c As ReportControl In Controls
                c.Draw(page, left, top)
            Next
        End Sub
    End Class

    ''' <summary>A control placed in a section (Location and Size in mm from the section's corner).</summary>
    Public MustInherit Class ReportControl
        Public Property Name As String
        Public Property Location As PointF
        Public Property Size As SizeF
        Friend MustOverride Sub Draw(ByVal page As ReportPage, ByVal left As Single, ByVal top As Single)
    End Class

    ''' <summary>Fixed text.</summary>
    Public Class ReportLabel
        Inherits ReportControl

        Public Property Text As String = ""
        ''' <summary>Default IPAGothic 9pt; a family that is not installed falls back to the default font.</summary>
        Public Property Font As Font = New Font("IPAGothic", 9.0!)
        Public Property Alignment As TextAlignment = TextAlignment.Left

        Friend Overrides Sub Draw(ByVal page As ReportPage, ByVal left As Single, ByVal top As Single)
            page.Items.Add(New PageText(Text, Font, Alignment,
                New RectangleF(left + Location.X, top + Location.Y, Size.Width, Size.Height)))
        End Sub
    End Class

    ''' <summary>Text taken from the DataField column of the current row, formatted with
    ''' OutputFormat when the value is a number or date. A column the row lacks, or DBNull,
    ''' prints blank.</summary>
    Public Class ReportTextBox
        Inherits ReportLabel

        Public Property DataField As String = ""
        Public Property OutputFormat As String = ""

        Friend Sub Bind(ByVal row As DataRow)
            Text = ""
            If row Is Nothing OrElse Not row.Table.Columns.Contains(DataField) Then Return
            Dim v As Object = row(DataField)
            If v Is Nothing OrElse v Is DBNull.Value Then Return
            If OutputFormat <> "" AndAlso TypeOf v Is IFormattable Then
                Text = DirectCast(v, IFormattable).ToString(OutputFormat, Nothing)
            Else
                Text = v.ToString()
            End If
        End Sub
    End Class

    ''' <summary>A straight line from Location to Location + Size (a zero height gives a horizontal rule).</summary>
    Public Class ReportLine
        Inherits ReportControl

        ''' <summary>Pen width in mm.</summary>
        Private Const LineWidth As Single = 0.2!

        Friend Overrides Sub Draw(ByVal page As ReportPage, ByVal left As Single, ByVal top As Single)
            page.Items.Add(New PageLine(left + Location.X, top + Location.Y,
                left + Location.X + Size.Width, top + Location.Y + Size.Height, LineWidth))
        End Sub
    End Class

    ''' <summary>The output of Run(): the pages. Print and ExportPdf are in ActiveReportsOutput.vb.</summary>
    Partial Public Class ReportDocument
        Public ReadOnly Property Pages As New List(Of ReportPage)
    End Class

    ''' <summary>One drawn page: the recorded drawing (a small metafile of its own), replayed by
    ''' Draw on any Graphics, or by ToBitmap at a chosen resolution.</summary>
    Public Class ReportPage
        Public ReadOnly Property Width As Single
        Public ReadOnly Property Height As Single
        Public ReadOnly Property Items As New List(Of PageItem)

        Public Sub New(ByVal width As Single, ByVal height As Single)
            Me.Width = width
            Me.Height = height
        End Sub

        ''' <summary>Draws the page on g from its origin at g's resolution (DpiX, DpiY). It draws
        ''' in pixels: under Mono, libgdiplus puts text in the wrong place under a millimetre
        ''' page unit and sizes fonts given in points at 96 dpi whatever the bitmap's resolution.</summary>
        Public Sub Draw(ByVal g As Graphics)
            g.PageUnit = GraphicsUnit.Pixel
            g.SmoothingMode = SmoothingMode.AntiAlias
            g.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias
            For Each item As PageItem In Items
                item.Draw(g, g.DpiX / 25.4!, g.DpiY / 25.4!)
            Next
        End Sub

        ''' <summary>The page as a white 32-bit bitmap at dpi dots an inch (Mono's Windows Forms
        ''' draw nothing of a 24-bit bitmap, so the viewer needs 32 bits).</summary>
        Public Function ToBitmap(ByVal dpi As Single) As Bitmap
            Dim bmp As New Bitmap(Math.Max(1, CInt(Width / 25.4! * dpi)), Math.Max(1, CInt(Height / 25.4! * dpi)),
                                  System.Drawing.Imaging.PixelFormat.Format32bppArgb)
            bmp.SetResolution(dpi, dpi)
            Using g As Graphics = Graphics.FromImage(bmp)
                g.Clear(Color.White)
                Draw(g)
            End Using
            Return bmp
        End Function
    End Class

    ''' <summary>One recorded drawing, in mm; Draw gets the pixels a mm across (sx) and down (sy).</summary>
    Public MustInherit Class PageItem
        Public MustOverride Sub Draw(ByVal g As Graphics, ByVal sx As Single, ByVal sy As Single)
    End Class

    Public Class PageText
        Inherits PageItem

        Public ReadOnly Property Text As String
        Public ReadOnly Property Font As Font
        Public ReadOnly Property Alignment As TextAlignment
        Public ReadOnly Property Bounds As RectangleF

        Public Sub New(ByVal text As String, ByVal font As Font, ByVal alignment As TextAlignment, ByVal bounds As RectangleF)
            _Text = If(text, "")
            _Font = font
            _Alignment = alignment
            _Bounds = bounds
        End Sub

        ''' <summary>One line, vertically centred in Bounds and clipped to it.</summary>
        Public Overrides Sub Draw(ByVal g As Graphics, ByVal sx As Single, ByVal sy As Single)
            If Text = "" Then Return
            Using sf As New StringFormat(StringFormatFlags.NoWrap),
                  b As New SolidBrush(Color.Black),
                  f As New Font(Font.FontFamily, Font.SizeInPoints * 25.4! / 72.0! * sy, Font.Style, GraphicsUnit.Pixel)
                sf.Alignment = If(Alignment = TextAlignment.Right, StringAlignment.Far,
                               If(Alignment = TextAlignment.Center, StringAlignment.Center, StringAlignment.Near))
                sf.LineAlignment = StringAlignment.Center
                sf.Trimming = StringTrimming.None
                g.DrawString(Text, f, b, New RectangleF(Bounds.X * sx, Bounds.Y * sy, Bounds.Width * sx, Bounds.Height * sy), sf)
            End Using
        End Sub
    End Class

    Public Class PageLine
        Inherits PageItem

        Public ReadOnly Property X1 As Single
        Public ReadOnly Property Y1 As Single
        Public ReadOnly Property X2 As Single
        Public ReadOnly Property Y2 As Single
        ''' <summary>Pen width in mm.</summary>
        Public ReadOnly Property Width As Single

        Public Sub New(ByVal x1 As Single, ByVal y1 As Single, ByVal x2 As Single, ByVal y2 As Single, ByVal width As Single)
            _X1 = x1 : _Y1 = y1 : _X2 = x2 : _Y2 = y2 : _Width = width
        End Sub

        Public Overrides Sub Draw(ByVal g As Graphics, ByVal sx As Single, ByVal sy As Single)
            Using p As New Pen(Color.Black, Math.Max(1.0!, Width * sy))
                g.DrawLine(p, X1 * sx, Y1 * sy, X2 * sx, Y2 * sy)
            End Using
        End Sub
    End Class

End Namespace
