' Stand-in for the Infragistics WinForms controls: UltraGridExcelExporter, writing the grid's
' visible columns and shown values to an Excel 97-2003 (.xls) workbook with NPOI.
Imports System.ComponentModel
Imports System.IO
Imports NPOI.HSSF.UserModel
Imports NPOI.SS.UserModel

Namespace Infragistics.Win.UltraWinGrid.ExcelExport

    Public Class UltraGridExcelExporter
        Inherits Component

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        ''' <summary>Writes the header captions and rows of band 0 (band 1 rows under their
        ''' parent, one column in and grouped) to fileName.</summary>
        Public Sub Export(ByVal grid As UltraGrid, ByVal fileName As String)
            ' Only bands 0 and 1 are written, always as an .xls workbook whatever the file name's
            ' extension, and nothing is returned, whereas the real exporter covers every band of
            ' the grid and returns the workbook it built.
            Dim book As New HSSFWorkbook
            Dim sheet = book.CreateSheet("Sheet1")
            Dim headStyle = book.CreateCellStyle()
            Dim headFont = book.CreateFont()
            headFont.Boldweight = CShort(FontBoldWeight.Bold)
            headStyle.SetFont(headFont)
            Dim cols0 = grid.VisibleColumns(0)
            Dim cols1 = grid.VisibleColumns(1)
            Dim n = 0
            WriteRow(sheet, n, 0, cols0, Nothing, grid, headStyle)
            n += 1
            For Each r In grid.VisibleRows()
                WriteRow(sheet, n, 0, cols0, r, grid, Nothing)
                n += 1
                Dim kids = grid.ChildRows(r)
                If kids.Length > 0 Then
                    Dim firstKid = n
                    WriteRow(sheet, n, 1, cols1, Nothing, grid, headStyle)
                    n += 1
                    For Each k In kids
                        WriteRow(sheet, n, 1, cols1, k, grid, Nothing)
                        n += 1
                    Next
                    sheet.GroupRow(firstKid, n - 1)
                End If
            Next
            For i = 0 To Math.Max(cols0.Count, cols1.Count + If(cols1.Count > 0, 1, 0)) - 1
                Dim px = 0
                If i < cols0.Count Then px = cols0(i).DisplayWidth()
                If i >= 1 AndAlso i - 1 < cols1.Count Then px = Math.Max(px, cols1(i - 1).DisplayWidth())
                sheet.SetColumnWidth(i, Math.Min(255 * 256, Math.Max(8, px \ 7) * 256))
            Next
            Using fs As New FileStream(fileName, FileMode.Create, FileAccess.Write)
                book.Write(fs)
            End Using
        End Sub

        Private Shared Sub WriteRow(ByVal sheet As ISheet, ByVal index As Integer, ByVal first As Integer, ByVal cols As List(Of UltraGridColumn),
                                    ByVal row As DataRow, ByVal grid As UltraGrid, ByVal style As ICellStyle)
            Dim xr = sheet.CreateRow(index)
            For i = 0 To cols.Count - 1
                Dim cell = xr.CreateCell(first + i)
                If row Is Nothing Then
                    cell.SetCellValue(cols(i).Header.Caption)
                    If style IsNot Nothing Then cell.CellStyle = style
                    Continue For
                End If
                Dim text = grid.DisplayText(row, cols(i))
                Dim raw = grid.GetCellValue(row, cols(i))
                If raw IsNot Nothing AndAlso raw IsNot DBNull.Value AndAlso GridData.IsNumber(raw) AndAlso text = Convert.ToString(raw) Then
                    cell.SetCellValue(Convert.ToDouble(raw))
                Else
                    cell.SetCellValue(text)
                End If
            Next
        End Sub
    End Class

End Namespace
