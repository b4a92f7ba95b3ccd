' Stand-in for the SmartXLS library (not served): a workbook written as a real .xlsx through the
' EPPlus package, with only the members NordaRia's frmExportExcel calls.
Imports System.Drawing
Imports OfficeOpenXml
Imports OfficeOpenXml.Style

Namespace SmartXLS

    Public Class WorkBook
        Private m_pPackage As New ExcelPackage()
        Private m_nSheet As Integer = 0
        Private m_nRow1, m_nCol1, m_nRow2, m_nCol2 As Integer

        Public Function CreateConditionFormat() As ConditionFormat
            Return New ConditionFormat()
        End Function

        ''' <summary>Adds sheets named Sheet1, Sheet2... up to the count.</summary>
        Public WriteOnly Property NumSheets As Integer
            Set(value As Integer)
                Do While m_pPackage.Workbook.Worksheets.Count < value
                    m_pPackage.Workbook.Worksheets.Add("Sheet" & (m_pPackage.Workbook.Worksheets.Count + 1))
                Loop
            End Set
        End Property

        ''' <summary>The zero-based sheet the other calls work on.</summary>
        Public WriteOnly Property Sheet As Integer
            Set(value As Integer)
                m_nSheet = value
            End Set
        End Property

        Private ReadOnly Property pSheet As ExcelWorksheet
            Get
                Return m_pPackage.Workbook.Worksheets(m_nSheet + 1)
            End Get
        End Property

        Public Sub setSheetName(ByVal nSheet As Integer, ByVal szName As String)
            m_pPackage.Workbook.Worksheets(nSheet + 1).Name = szName
        End Sub

        ''' <summary>Row and column are zero-based.</summary>
        Public Sub setText(ByVal nRow As Integer, ByVal nCol As Integer, ByVal szText As String)
            pSheet.Cells(nRow + 1, nCol + 1).Value = szText
        End Sub

        ''' <summary>The range setRangeStyle works on, corners in either order.</summary>
        Public Sub setSelection(ByVal nRow1 As Integer, ByVal nCol1 As Integer, ByVal nRow2 As Integer, ByVal nCol2 As Integer)
            m_nRow1 = Math.Min(nRow1, nRow2) + 1 : m_nRow2 = Math.Max(nRow1, nRow2) + 1
            m_nCol1 = Math.Min(nCol1, nCol2) + 1 : m_nCol2 = Math.Max(nCol1, nCol2) + 1
        End Sub

        ''' <summary>Puts the style's set parts on the selection; inside borders go between its cells.</summary>
        Public Sub setRangeStyle(ByVal pStyle As RangeStyle)
            Dim pRange As ExcelRange = pSheet.Cells(m_nRow1, m_nCol1, m_nRow2, m_nCol2)
            With pRange.Style
                If pStyle.FontName IsNot Nothing Then .Font.Name = pStyle.FontName
                If pStyle.FontBold.HasValue Then .Font.Bold = pStyle.FontBold.Value
                If pStyle.FontSize.HasValue Then .Font.Size = pStyle.FontSize.Value / 20.0F
                If pStyle.HorizontalAlignment.HasValue Then .HorizontalAlignment = CType(Choose(pStyle.HorizontalAlignment.Value + 1, ExcelHorizontalAlignment.General, ExcelHorizontalAlignment.Left, ExcelHorizontalAlignment.Center, ExcelHorizontalAlignment.Right), ExcelHorizontalAlignment)
                If pStyle.VerticalAlignment.HasValue Then .VerticalAlignment = CType(Choose(pStyle.VerticalAlignment.Value + 1, ExcelVerticalAlignment.Top, ExcelVerticalAlignment.Center, ExcelVerticalAlignment.Bottom), ExcelVerticalAlignment)
                If pStyle.CustomFormat IsNot Nothing Then .Numberformat.Format = pStyle.CustomFormat
                If pStyle.Pattern.HasValue Then .Fill.PatternType = If(pStyle.Pattern.Value = 1, ExcelFillStyle.Solid, ExcelFillStyle.None)
                If pStyle.PatternFG.HasValue AndAlso .Fill.PatternType <> ExcelFillStyle.None Then .Fill.BackgroundColor.SetColor(Color.FromArgb(pStyle.PatternFG.Value))
            End With
            For nRow As Integer = m_nRow1 To m_nRow2
                For nCol As Integer = m_nCol1 To m_nCol2
                    With pSheet.Cells(nRow, nCol).Style.Border
                        SetBorder(.Top, If(nRow = m_nRow1, pStyle.TopBorder, pStyle.HorizontalInsideBorder))
                        SetBorder(.Bottom, If(nRow = m_nRow2, pStyle.BottomBorder, pStyle.HorizontalInsideBorder))
                        SetBorder(.Left, If(nCol = m_nCol1, pStyle.LeftBorder, pStyle.VerticalInsideBorder))
                        SetBorder(.Right, If(nCol = m_nCol2, pStyle.RightBorder, pStyle.VerticalInsideBorder))
                    End With
                Next
            Next
            If pStyle.MergeCells.HasValue AndAlso (m_nRow1 <> m_nRow2 OrElse m_nCol1 <> m_nCol2) Then pRange.Merge = pStyle.MergeCells.Value
        End Sub

        ''' <summary>0 none, 1 thin, 2 medium.</summary>
        Private Sub SetBorder(ByVal pBorder As ExcelBorderItem, ByVal nType As Integer?)
            If nType.HasValue Then pBorder.Style = CType(Choose(nType.Value + 1, ExcelBorderStyle.None, ExcelBorderStyle.Thin, ExcelBorderStyle.Medium), ExcelBorderStyle)
        End Sub

        Public Sub setColWidthAutoSize(ByVal nCol As Integer, ByVal bAuto As Boolean)
            If bAuto Then pSheet.Column(nCol + 1).AutoFit()
        End Sub

        Public Sub writeXLSX(ByVal szFile As String)
            m_pPackage.SaveAs(New IO.FileInfo(szFile))
        End Sub
    End Class

    Public Class ConditionFormat
        Public Type As Integer

        ''' <summary>Each get gives a new, empty style.</summary>
        Public ReadOnly Property RangeStyle As RangeStyle
            Get
                Return New RangeStyle()
            End Get
        End Property
    End Class

    ''' <summary>Parts left unset (Nothing) leave the cells as they are. FontSize is in twentieths
    ''' of a point; HorizontalAlignment 1 left, 2 center, 3 right; VerticalAlignment 0 top,
    ''' 1 center, 2 bottom; Pattern 1 is a solid fill of PatternFG (an ARGB value); CustomFormat
    ''' is a number format such as "@".</summary>
    Public Class RangeStyle
        Public FontName As String
        Public FontBold As Boolean?
        Public FontSize As Integer?
        Public HorizontalAlignment As Integer?
        Public VerticalAlignment As Integer?
        Public MergeCells As Boolean?
        Public TopBorder, LeftBorder, RightBorder, BottomBorder As Integer?
        Public HorizontalInsideBorder, VerticalInsideBorder As Integer?
        Public Pattern As Integer?
        Public PatternFG As Integer?
        Public CustomFormat As String
    End Class

End Namespace
