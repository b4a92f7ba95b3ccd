' Stand-in for Telerik Reporting's Telerik.Reporting namespace (not served): the report, its
' sections, groups, text boxes and tables, as NordaRia's report classes and screens build them.
' Only what they call; Report.RenderText turns a report into the plain text the viewer shows.
Imports System.Linq
Imports Telerik.Reporting.Drawing

Namespace Telerik.Reporting

    Public Class ReportItemBase
        Public Property Name As String = ""
        Public Property Location As PointU
        Public Property Size As SizeU
        Public Property Visible As Boolean = True
        Public Property StyleName As String = ""
        Public ReadOnly Property Style As New Style
        Public ReadOnly Property Items As New List(Of ReportItemBase)

        Friend ReadOnly Property Shown As Boolean
            Get
                Return Visible AndAlso Style.Visible
            End Get
        End Property
    End Class

    Public Class TextBox
        Inherits ReportItemBase
        Public Property Value As String = ""
        Public Property Format As String = ""
        Public Property CanGrow As Boolean = True

        ''' <summary>A fixed text, "=Fields.X" (column X of pRow, on one line), "=RowNumber()"; other expressions give "".</summary>
        Friend Function Render(ByVal pRow As DataRow, ByVal nRow As Integer) As String
            Dim szValue As String = Value & ""
            If Not szValue.StartsWith("=") Then Return szValue
            Dim pValue As Object = Nothing
            If szValue = "=RowNumber()" And pRow IsNot Nothing Then
                pValue = nRow + 1
            ElseIf szValue.StartsWith("=Fields.") And pRow IsNot Nothing Then
                Dim szField As String = szValue.Substring(8).Trim()
                If Not pRow.Table.Columns.Contains(szField) Then Return "#ERROR(" & szField & ")"
                pValue = pRow(szField)
            End If
            If pValue Is Nothing OrElse IsDBNull(pValue) Then Return ""
            Return If(Format = "", pValue.ToString(), String.Format(Format, pValue)).Replace(vbCrLf, " ").Replace(vbLf, " ")
        End Function
    End Class

    Public Class ReportSectionBase
        Inherits ReportItemBase
        Public Property Height As Unit
    End Class

    Public Class ReportHeaderSection
        Inherits ReportSectionBase
    End Class

    Public Class PageHeaderSection
        Inherits ReportSectionBase
    End Class

    Public Class GroupHeaderSection
        Inherits ReportSectionBase
        Public Property PrintOnEveryPage As Boolean
    End Class

    Public Class DetailSection
        Inherits ReportSectionBase
    End Class

    Public Class GroupFooterSection
        Inherits ReportSectionBase
    End Class

    Public Class PageFooterSection
        Inherits ReportSectionBase
    End Class

    Public Class Group
        Public Property GroupHeader As GroupHeaderSection
        Public Property GroupFooter As GroupFooterSection
    End Class

    Public Class TableGroup
        Public Property Name As String = ""
    End Class

    Public Class TableBodyColumn
        Public ReadOnly Property Width As Unit

        Public Sub New(ByVal pWidth As Unit)
            Width = pWidth
        End Sub
    End Class

    Public Class TableBodyRow
        Public ReadOnly Property Height As Unit

        Public Sub New(ByVal pHeight As Unit)
            Height = pHeight
        End Sub
    End Class

    Public Class TableBody
        Public ReadOnly Property Columns As New List(Of TableBodyColumn)
        Public ReadOnly Property Rows As New List(Of TableBodyRow)
        Friend ReadOnly Cells As New List(Of Tuple(Of Integer, Integer, ReportItemBase))

        Public Sub SetCellContent(ByVal nRow As Integer, ByVal nColumn As Integer, ByVal pItem As ReportItemBase)
            Cells.Add(Tuple.Create(nRow, nColumn, pItem))
        End Sub
    End Class

    Public Class Table
        Inherits ReportItemBase
        Public ReadOnly Property Body As New TableBody
        Public ReadOnly Property ColumnGroups As New List(Of TableGroup)
        Public ReadOnly Property RowGroups As New List(Of TableGroup)
    End Class

    Public Class PageSettings
        Public Property Landscape As Boolean
        Public Property PaperKind As System.Drawing.Printing.PaperKind
        Public Property Margins As New MarginsU
        ''' <summary>Records printed side by side on one line.</summary>
        Public Property ColumnCount As Integer = 1
    End Class

    Public Class Report
        Inherits ReportItemBase
        Implements System.ComponentModel.ISupportInitialize

        Public Property DataSource As Object
        Public Property Width As Unit
        ''' <summary>
        ''' Groups is never read in this stub: a group header or footer placed in Items prints once,
        ''' in section order, and not again at each change of group as in Telerik Reporting.
        ''' </summary>
        Public ReadOnly Property Groups As New List(Of Group)
        Public ReadOnly Property PageSettings As New PageSettings
        Public ReadOnly Property StyleSheet As New List(Of StyleRule)

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub

        ''' <summary>
        ''' The shown sections in print order, a text line for each row of boxes (cells joined by
        ''' " | "), and for the detail one line per row of the DataSource (a DataTable), with
        ''' PageSettings.ColumnCount rows side by side.
        ''' </summary>
        Friend Function RenderText() As String
            ' The text has no pages, so the page header and footer each print once and paper size,
            ' orientation and margins are ignored, where the real report lays its sections out
            ' page by page.
            Dim pOrder() As Type = {GetType(ReportHeaderSection), GetType(PageHeaderSection), GetType(GroupHeaderSection),
                                    GetType(DetailSection), GetType(GroupFooterSection), GetType(PageFooterSection)}
            Dim pLines As New List(Of String)
            For Each pSection In Items.Where(Function(p) p.Shown).OrderBy(Function(p) Array.IndexOf(pOrder, p.GetType()))
                If TypeOf pSection IsNot DetailSection Then
                    pLines.AddRange(SectionLines(pSection, Nothing, 0))
                    Continue For
                End If
                Dim pTable As DataTable = TryCast(DataSource, DataTable)
                ' Any DataSource other than a DataTable, such as a DataView or a list, which
                ' Telerik Reporting can bind, leaves the detail out of the text here.
                If pTable Is Nothing Then Continue For
                Dim nColumns As Integer = Math.Max(1, PageSettings.ColumnCount)
                Dim pRecords As New List(Of String)
                For nRow As Integer = 0 To pTable.Rows.Count - 1
                    pRecords.Add(String.Join(" | ", SectionLines(pSection, pTable.Rows(nRow), nRow)))
                    If pRecords.Count = nColumns Or nRow = pTable.Rows.Count - 1 Then
                        pLines.Add(String.Join(" || ", pRecords))
                        pRecords.Clear()
                    End If
                Next
            Next
            Return String.Join(vbCrLf, pLines)
        End Function

        Private Shared Function SectionLines(ByVal pSection As ReportItemBase, ByVal pRow As DataRow, ByVal nRow As Integer) As List(Of String)
            Dim pCells As New List(Of Tuple(Of Double, Double, String))
            Collect(pSection.Items, 0, 0, pRow, nRow, pCells)
            Dim pLines As New List(Of List(Of Tuple(Of Double, Double, String)))
            For Each pCell In pCells.OrderBy(Function(p) p.Item1)
                If pLines.Count = 0 OrElse pCell.Item1 - pLines.Last()(0).Item1 > 0.25 Then pLines.Add(New List(Of Tuple(Of Double, Double, String)))
                pLines.Last().Add(pCell)
            Next
            Return pLines.Select(Function(p) String.Join(" | ", p.OrderBy(Function(c) c.Item2).Select(Function(c) c.Item3))).ToList()
        End Function

        ''' <summary>Adds (y, x, text) in cm for every shown text box (in the detail, pRow set, empty ones too); a table's cells go by row and column.</summary>
        Private Shared Sub Collect(ByVal pItems As IEnumerable(Of ReportItemBase), ByVal dX As Double, ByVal dY As Double,
                                   ByVal pRow As DataRow, ByVal nRow As Integer, ByVal pCells As List(Of Tuple(Of Double, Double, String)))
            For Each pItem In pItems.Where(Function(p) p.Shown)
                Dim dItemX As Double = dX + pItem.Location.X.InCm()
                Dim dItemY As Double = dY + pItem.Location.Y.InCm()
                If TypeOf pItem Is TextBox Then
                    Dim szText As String = DirectCast(pItem, TextBox).Render(pRow, nRow)
                    If szText <> "" Or pRow IsNot Nothing Then pCells.Add(Tuple.Create(dItemY, dItemX, szText))
                ElseIf TypeOf pItem Is Table Then
                    Dim pBody As TableBody = DirectCast(pItem, Table).Body
                    ' Each table body row prints once, filled from the report's current row;
                    ' unlike a Telerik table, the table here is not bound to rows of its own and
                    ' its row and column groups are never read.
                    For Each nBodyRow In pBody.Cells.Select(Function(p) p.Item1).Distinct().OrderBy(Function(n) n)
                        Dim pRowCells = pBody.Cells.Where(Function(p) p.Item1 = nBodyRow).OrderBy(Function(p) p.Item2).ToList()
                        Dim dCellX As Double = dItemX
                        For Each pCell In pRowCells
                            Collect({pCell.Item3}, dCellX, dItemY, pRow, nRow, pCells)
                            dCellX += pCell.Item3.Size.Width.InCm()
                        Next
                        dItemY += pRowCells.Max(Function(p) p.Item3.Size.Height.InCm())
                    Next
                End If
            Next
        End Sub
    End Class

    Public Class InstanceReportSource
        Public Property ReportDocument As Report
    End Class
End Namespace
