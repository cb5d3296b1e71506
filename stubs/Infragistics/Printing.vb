' Stand-in for the Infragistics WinForms controls: printing an UltraGrid (UltraGridPrintDocument)
' and its preview (UltraPrintPreviewDialog, a PrintPreviewDialog).
Imports System.ComponentModel
Imports System.Drawing.Printing
Imports Infragistics.Win

Namespace Infragistics.Win.UltraWinGrid

    ''' <summary>Page settings the InitializePrint handler fills in.</summary>
    Public Class LogicalPageLayoutInfo
        Public Property PageHeader As String
        Public Property PageHeaderHeight As Integer
        Public Property PageHeaderAppearance As New Appearance
        ''' <summary>Pages across the grid is fitted to; 0 leaves it unscaled.</summary>
        Public Property FitWidthToPages As Integer
    End Class

    Public Class CancelablePrintEventArgs
        Inherits CancelEventArgs
        Friend Sub New(ByVal doc As UltraGridPrintDocument, ByVal info As LogicalPageLayoutInfo)
            PrintDocument = doc
            DefaultLogicalPageLayoutInfo = info
        End Sub
        Public ReadOnly Property PrintDocument As UltraGridPrintDocument
        Public ReadOnly Property DefaultLogicalPageLayoutInfo As LogicalPageLayoutInfo
    End Class

    ''' <summary>Prints the grid's visible columns and rows (band 1 rows under their parent).
    ''' Each print raises the grid's InitializePrint first.</summary>
    Public Class UltraGridPrintDocument
        Inherits PrintDocument

        Private Structure Line
            Public Band As Integer
            Public Header As Boolean
            Public Row As DataRow
        End Structure

        Private Const Indent As Integer = 30
        Private m_info As LogicalPageLayoutInfo
        Private m_lines As List(Of Line)
        Private m_next As Integer

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        Public Property Grid As UltraGrid

        Protected Overrides Sub OnBeginPrint(ByVal e As PrintEventArgs)
            MyBase.OnBeginPrint(e)
            m_info = New LogicalPageLayoutInfo
            m_lines = New List(Of Line)
            m_next = 0
            If Grid Is Nothing Then Return
            Dim args As New CancelablePrintEventArgs(Me, m_info)
            Grid.RaiseInitializePrint(args)
            If args.Cancel Then
                e.Cancel = True
                Return
            End If
            ' Only band 0 rows and their band 1 children are listed, so deeper bands are never
            ' printed, unlike the real grid printing, which includes every band.
            For Each r In Grid.VisibleRows()
                m_lines.Add(New Line With {.Band = 0, .Row = r})
                Dim kids = Grid.ChildRows(r)
                If kids.Length > 0 Then
                    m_lines.Add(New Line With {.Band = 1, .Header = True})
                    For Each k In kids
                        m_lines.Add(New Line With {.Band = 1, .Row = k})
                    Next
                End If
            Next
        End Sub

        Protected Overrides Sub OnQueryPageSettings(ByVal e As QueryPageSettingsEventArgs)
            MyBase.OnQueryPageSettings(e)
            Dim land = IsLandscape()
            If land AndAlso PrintController IsNot Nothing AndAlso PrintController.IsPreview Then
                ' Previews are drawn on a turned paper size, as some preview controllers ignore Landscape.
                Dim p = e.PageSettings.PaperSize
                e.PageSettings.Landscape = False
                e.PageSettings.PaperSize = New PaperSize(p.PaperName, Math.Max(p.Width, p.Height), Math.Min(p.Width, p.Height))
            Else
                e.PageSettings.Landscape = land
            End If
        End Sub

        Protected Overrides Sub OnPrintPage(ByVal e As PrintPageEventArgs)
            MyBase.OnPrintPage(e)
            If Grid Is Nothing OrElse m_lines Is Nothing Then Return
            If Type.GetType("Mono.Runtime") IsNot Nothing AndAlso PrintController IsNot Nothing AndAlso Not PrintController.IsPreview Then
                ' Mono misplaces text on printer pages, so the page is drawn on an image (100 per inch) that is printed.
                Dim m = e.MarginBounds
                Using bmp As New Bitmap(m.Right + m.Left, m.Bottom + m.Top)
                    bmp.SetResolution(100, 100)
                    Using g = Graphics.FromImage(bmp)
                        g.Clear(Color.White)
                        e.HasMorePages = DrawPage(g, m)
                    End Using
                    e.Graphics.DrawImage(bmp, 0, 0, bmp.Width, bmp.Height)
                End Using
            Else
                e.HasMorePages = DrawPage(e.Graphics, e.MarginBounds)
            End If
        End Sub

        ''' <summary>Draws the next page in area; returns whether pages remain.</summary>
        Private Function DrawPage(ByVal g As Graphics, ByVal area As Rectangle) As Boolean
            Dim y As Single = area.Top
            Dim baseFont = Grid.Font

            If Not String.IsNullOrEmpty(m_info.PageHeader) Then
                Dim hf = m_info.PageHeaderAppearance.FontData.Apply(baseFont) ' may be the grid's own font: copied, not disposed
                Using f As New Font(hf, hf.Style), sf As New StringFormat
                    sf.Alignment = If(m_info.PageHeaderAppearance.TextHAlign = HAlign.Center, StringAlignment.Center,
                                      If(m_info.PageHeaderAppearance.TextHAlign = HAlign.Right, StringAlignment.Far, StringAlignment.Near))
                    sf.LineAlignment = StringAlignment.Center
                    Dim h = Math.Max(m_info.PageHeaderHeight, f.GetHeight(g) + 4)
                    g.DrawString(m_info.PageHeader, f, Brushes.Black, New RectangleF(area.Left, y, area.Width, h), sf)
                    y += h + 6
                End Using
            End If

            Dim cols0 = Grid.VisibleColumns(0)
            Dim cols1 = Grid.VisibleColumns(1)
            Dim total = Math.Max(Width(cols0), If(cols1.Count > 0, Indent + Width(cols1), 0))
            Dim scale As Single = 1
            ' Any positive FitWidthToPages shrinks the grid to one page width here, and a narrower
            ' grid is left unscaled; the real print layout spreads the grid over that many pages
            ' across.
            If m_info.FitWidthToPages > 0 AndAlso total > area.Width Then scale = CSng(area.Width / total)
            Dim rowH = baseFont.GetHeight(g) + 6
            Dim state = g.Save()
            g.TranslateTransform(area.Left, y)
            g.ScaleTransform(scale, scale)
            Dim limit = (area.Bottom - y) / scale
            Dim yy As Single = 0
            Dim first = m_next
            Using bold As New Font(baseFont, FontStyle.Bold)
                DrawRow(g, cols0, Nothing, 0, yy, rowH, bold, True)
                yy += rowH
                Do While m_next < m_lines.Count AndAlso yy + rowH <= limit
                    Dim ln = m_lines(m_next)
                    Dim cols = If(ln.Band = 0, cols0, cols1)
                    Dim x = If(ln.Band = 0, 0, Indent)
                    DrawRow(g, cols, ln.Row, x, yy, rowH, If(ln.Header, bold, baseFont), ln.Header)
                    yy += rowH
                    m_next += 1
                Loop
            End Using
            g.Restore(state)
            If m_next = first AndAlso m_next < m_lines.Count Then m_next += 1 ' page too short for a row
            Return m_next < m_lines.Count
        End Function

        ''' <summary>Landscape as set on DefaultPageSettings (read from its field where no
        ''' printer is installed, since the property then refuses to answer).</summary>
        Friend Function IsLandscape() As Boolean
            Try
                Return DefaultPageSettings.Landscape
            Catch ex As InvalidPrinterException
                Dim f = GetType(PageSettings).GetField("landscape", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                Return f IsNot Nothing AndAlso CBool(f.GetValue(DefaultPageSettings))
            End Try
        End Function

        ''' <summary>Draws the pages on A4 images (100 per inch), for a preview without a printer.</summary>
        Friend Function RenderPages() As List(Of Bitmap)
            Dim pages As New List(Of Bitmap)
            Dim pe As New PrintEventArgs
            OnBeginPrint(pe)
            If pe.Cancel Then Return pages
            Dim land = IsLandscape()
            Dim page As New Rectangle(0, 0, If(land, 1169, 827), If(land, 827, 1169))
            Dim margin = Rectangle.Inflate(page, -100, -100)
            Do
                Dim bmp As New Bitmap(page.Width, page.Height)
                bmp.SetResolution(100, 100)
                pages.Add(bmp)
                Dim more As Boolean
                Using g = Graphics.FromImage(bmp)
                    g.Clear(Color.White)
                    more = DrawPage(g, margin)
                End Using
                If Not more OrElse pages.Count >= 500 Then Exit Do
            Loop
            OnEndPrint(pe)
            Return pages
        End Function

        Private Shared Function Width(ByVal cols As List(Of UltraGridColumn)) As Integer
            Dim w = 0
            For Each c In cols
                w += c.DisplayWidth()
            Next
            Return w
        End Function

        Private Sub DrawRow(ByVal g As Graphics, ByVal cols As List(Of UltraGridColumn), ByVal row As DataRow, ByVal x As Single,
                            ByVal y As Single, ByVal h As Single, ByVal f As Font, ByVal header As Boolean)
            Using sf As New StringFormat(StringFormatFlags.NoWrap)
                sf.Trimming = StringTrimming.EllipsisCharacter
                sf.LineAlignment = StringAlignment.Center
                For Each c In cols
                    Dim r As New RectangleF(x, y, c.DisplayWidth(), h)
                    If header Then g.FillRectangle(Brushes.Gainsboro, r)
                    g.DrawRectangle(Pens.Silver, r.X, r.Y, r.Width, r.Height)
                    Dim a = c.CellAppearance.TextHAlign
                    sf.Alignment = If(header OrElse a = HAlign.Default OrElse a = HAlign.Left, StringAlignment.Near,
                                      If(a = HAlign.Center, StringAlignment.Center, StringAlignment.Far))
                    Dim text = If(header, c.Header.Caption, Grid.DisplayText(row, c))
                    g.DrawString(text, f, Brushes.Black, New RectangleF(r.X + 2, r.Y, r.Width - 4, r.Height), sf)
                    x += r.Width
                Next
            End Using
        End Sub
    End Class

End Namespace

Namespace Infragistics.Win.Printing

    Public Class PreviewSettings
        Private ReadOnly m_dialog As UltraPrintPreviewDialog
        Private m_zoom As Double = 1
        Friend Sub New(ByVal dialog As UltraPrintPreviewDialog)
            m_dialog = dialog
        End Sub
        ''' <summary>Zoom factor (1.0 is 100%).</summary>
        Public Property Zoom As Double
            Get
                Return m_zoom
            End Get
            Set(ByVal value As Double)
                m_zoom = value
                m_dialog.PrintPreviewControl.AutoZoom = False
                m_dialog.PrintPreviewControl.Zoom = value
                m_dialog.LayoutPages()
            End Set
        End Property
    End Class

    ''' <summary>Print preview of a document (an UltraGridPrintDocument in this program). Where no
    ''' printer is installed, the grid's pages are drawn to images and shown instead.</summary>
    Public Class UltraPrintPreviewDialog
        Inherits PrintPreviewDialog

        Private ReadOnly m_panel As New Panel With {.Dock = DockStyle.Fill, .AutoScroll = True, .BackColor = SystemColors.AppWorkspace, .Visible = False}
        Private m_pages As List(Of Bitmap)

        Public Sub New()
            Size = New Size(900, 650)
            StartPosition = FormStartPosition.CenterParent
            PreviewSettings = New PreviewSettings(Me)
            Controls.Add(m_panel)
            m_panel.BringToFront()
        End Sub
        Public Sub New(ByVal container As IContainer)
            Me.New()
            container.Add(Me)
        End Sub

        Public ReadOnly Property PreviewSettings As PreviewSettings

        ''' <summary>Shows the preview, building the pages afresh from the grid.</summary>
        Public Shadows Function ShowDialog(ByVal owner As IWin32Window) As DialogResult
            If m_pages IsNot Nothing Then m_pages.ForEach(Sub(b) b.Dispose())
            m_pages = Nothing
            Dim doc = TryCast(Document, UltraWinGrid.UltraGridPrintDocument)
            If doc IsNot Nothing AndAlso Not doc.PrinterSettings.IsValid Then m_pages = doc.RenderPages()
            PrintPreviewControl.Visible = m_pages Is Nothing
            m_panel.Visible = m_pages IsNot Nothing
            If m_pages Is Nothing Then PrintPreviewControl.InvalidatePreview()
            LayoutPages()
            Return MyBase.ShowDialog(owner)
        End Function

        Protected Overrides Sub OnLoad(ByVal e As EventArgs)
            MyBase.OnLoad(e)
            ' Where the dialog's tool bar is a ToolBar (Mono), its print button does not print: do it here.
            For Each c As Control In Controls
                Dim bar = TryCast(c, ToolBar)
                If bar IsNot Nothing Then AddHandler bar.ButtonClick, AddressOf ToolBar_ButtonClick
            Next
        End Sub

        Private Sub ToolBar_ButtonClick(ByVal sender As Object, ByVal e As ToolBarButtonClickEventArgs)
            If DirectCast(sender, ToolBar).Buttons.IndexOf(e.Button) <> 0 OrElse Document Is Nothing Then Return
            Dim previewController = Document.PrintController
            Try
                Document.PrintController = New StandardPrintController
                Document.Print()
            Catch ex As Exception
                MessageBox.Show(Me, ex.Message, Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                Document.PrintController = previewController
            End Try
        End Sub

        ''' <summary>Lays the page images out one under another at the zoom set.</summary>
        Friend Sub LayoutPages()
            For i = m_panel.Controls.Count - 1 To 0 Step -1
                m_panel.Controls(i).Dispose()
            Next
            If m_pages Is Nothing Then Return
            Dim z = If(PreviewSettings.Zoom > 0, PreviewSettings.Zoom, 1)
            Dim y = 10
            For Each p In m_pages
                Dim box As New PictureBox With {.Image = p, .SizeMode = PictureBoxSizeMode.Zoom, .BackColor = Color.White,
                    .Bounds = New Rectangle(10, y, CInt(p.Width * z), CInt(p.Height * z))}
                m_panel.Controls.Add(box)
                y += box.Height + 10
            Next
        End Sub
    End Class

End Namespace
