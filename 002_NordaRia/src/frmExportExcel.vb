' Lets the user choose which visible grid columns go into an xlsx workbook, and remembers that
' choice per title in an INI file next to the executable. A caller first picks a mode with
' ExportToString, Export2MultiLine or ExportDataOnlyString. These store the title, subtitle pairs
' and grid in fields, and the form's Load handler then builds one checkbox per visible column. On
' Export, unticked columns are hidden and the ticked column Names are saved joined by "|". The
' stored mode then picks the writer. Every writer copies only visible columns, so hiding a column
' is what leaves it out; the hidden columns are shown again afterwards and the form closes.
Imports System.Windows.Forms

Imports SmartXLS

Public Class frmExportExcel
    ''' <summary>
    ''' Every config method below rereads or rewrites this whole file, so nothing about it is held
    ''' in memory between calls.
    ''' </summary>
    Dim szConfigFile As String = String.Format("{0}\ExportConifg.ini", My.Application.Info.DirectoryPath)
    
    ''' <summary>
    ''' Makes sure the settings file exists by saving an empty INI when it is missing. An existing
    ''' file is only loaded into an object that is then dropped, so the file is left unchanged.
    ''' </summary>
    Public Sub InitConfigFile()

        If IO.File.Exists(szConfigFile) = True Then
            Dim rf As New DotNetIniFile.DotNetIniFile()
            rf.Load(szConfigFile, False)
        Else
            Dim rf As New DotNetIniFile.DotNetIniFile()
            rf.Save(szConfigFile)
        End If

    End Sub
    Public Function GetConfigValue(ByVal szSection As String, ByVal szKey As String) As String

        Dim szResult As String = ""
        ' Spaces are stripped here and in SetConfigValue alike, so "EXCEL EXPORT" and
        ' "EXCELEXPORT" address one section.
        szSection = szSection.Replace(" ", "")

        ' A missing file or any exception yields "", so a caller cannot tell an absent key from a
        ' failed read.
        Try
            If IO.File.Exists(szConfigFile) = True Then

                Dim df As New DotNetIniFile.DotNetIniFile()
                df.Load(szConfigFile, False)

                szResult = df.GetKeyValue(szSection, szKey)
            End If
        Catch ex As Exception

        End Try

        Return szResult

    End Function
    ''' <summary>
    ''' The existing file is loaded first so other keys survive the rewrite. The result is that of
    ''' SetKeyValue, or False when Save throws.
    ''' </summary>
    Public Function SetConfigValue(ByVal szSection As String, ByVal szKey As String, ByVal szValue As String) As Boolean

        ' Starts False, so an exception from Load, SetKeyValue or Save leaves the result False.
        Dim bRes As Boolean = False
        szSection = szSection.Replace(" ", "")

        Try

            Dim df As New DotNetIniFile.DotNetIniFile()
            ' With no file yet, the key is written into a fresh empty document that Save then
            ' creates.
            If IO.File.Exists(szConfigFile) Then
                df.Load(szConfigFile, False)
            End If

            bRes = df.SetKeyValue(szSection, szKey, szValue)

            ' Save runs even when SetKeyValue returned False; only an exception changes the result
            ' here.
            df.Save(szConfigFile)

        Catch ex As Exception
            bRes = False
        End Try

        Return bRes

    End Function
    ''' <summary>
    ''' Serves as the sheet name, the heading text, the suggested file name and the key under
    ''' section EXCELEXPORT that holds the remembered column choice.
    ''' </summary>
    Private m_szTitle As String
    ''' <summary>
    ''' Each first index is one subtitle row: index 0 holds the label and index 1 the value. The
    ''' writers skip rows whose label is empty.
    ''' </summary>
    Private m_szSubTitle(,) As String
    ''' <summary>
    ''' The writers read this grid's visible columns and rows, and btnExport_Click flips its column
    ''' Visible flags for the length of an export.
    ''' </summary>
    Private m_pGrid As DataGridView
    ''' <summary>
    ''' Relies on one of the three mode setters having run first, because it reads m_pGrid and
    ''' m_szTitle. The saved value is a "|"-joined list of column Names, for example "CODE|NAME". A
    ''' column is ticked only if its Name equals one list item exactly.
    ''' </summary>
    Private Sub frmExportExcel_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Call InitConfigFile()

        Dim szChkItem As String = Me.GetConfigValue("EXCELEXPORT", Me.m_szTitle)
        Dim szArrayData() As String = szChkItem.Split("|")

        Dim pCtlSize As New Size()
        Dim i As Integer = 0
        For i = 0 To Me.m_pGrid.ColumnCount - 1
            If Me.m_pGrid.Columns(i).Visible Then
                Dim szCtlNM As String = Me.m_pGrid.Columns(i).Name
                Dim szCtlTxt As String = Me.m_pGrid.Columns(i).HeaderText
                ' Only the first line of a multi-line header is shown, so a header "Amount" & vbCr
                ' & "(unit)" becomes "Amount".
                szCtlTxt = szCtlTxt.Split(vbCr)(0)

                ' The checkbox keeps the column Name, which is what gets saved and used to find
                ' the column again, separately from the header text it shows.
                Dim chk As New clsExportCheckBox()
                chk.ColumnName = szCtlNM
                chk.ColumnText = szCtlTxt
                chk.Text = szCtlTxt
                chk.AutoSize = True
                chk.Checked = False

                ' An empty saved value means no choice has been stored, so every box starts
                ' ticked. A save with every box unticked also stores "", so the next opening ticks
                ' them all again.
                If szChkItem.Length <= 0 Then
                    chk.Checked = True
                Else
                    For Each it As String In szArrayData
                        If it = szCtlNM Then
                            chk.Checked = True
                            Exit For
                        End If
                    Next
                End If

                Me.FlowLayoutPanel1.Controls.Add(chk)
            End If
        Next

        ' First pass: find the widest auto-sized checkbox. pCtlSize starts at 0 by 0 and takes the
        ' whole Size of each wider box, so the height kept is that of the widest box.
        For Each ctl As Object In Me.FlowLayoutPanel1.Controls
            If TypeOf ctl Is clsExportCheckBox Then
                Dim chk = CType(ctl, clsExportCheckBox)

                If pCtlSize.Width < chk.Size.Width Then
                    pCtlSize = chk.Size
                End If
            End If
        Next

        ' Second pass: give every box that one size so the flow panel lines them up in even
        ' columns.
        For Each ctl As Object In Me.FlowLayoutPanel1.Controls
            If TypeOf ctl Is clsExportCheckBox Then
                Dim chk = CType(ctl, clsExportCheckBox)
                ' AutoSize is turned off first; otherwise the control would size itself back to
                ' its text.
                chk.AutoSize = False
                chk.Width = pCtlSize.Width
                chk.Height = pCtlSize.Height
            End If
        Next

    End Sub

    ''' <summary>
    ''' Order matters here: pick a file, hide the unticked columns, save the choice, run the writer
    ''' for the stored mode, then show those columns again.
    ''' </summary>
    Private Sub btnExport_Click(sender As Object, e As EventArgs) Handles btnExport.Click

        Dim SaveFileName = ""
        Dim pSaveFile As New SaveFileDialog()
        pSaveFile.Filter = "Excel File|*.xlsx"
        pSaveFile.Title = "엑셀파일로 저장합니다."
        ' The suggested file name is the title; the filter limits the dialog to .xlsx.
        pSaveFile.FileName = Me.m_szTitle
        If pSaveFile.ShowDialog() = Windows.Forms.DialogResult.OK Then
            SaveFileName = pSaveFile.FileName
        Else
            ' Cancel: nothing is exported or saved, and the form stays open.
            Exit Sub
        End If

        ' The writers call DoEvents after each row, so the form is disabled to keep clicks from
        ' starting a second export meanwhile.
        Me.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        ' Builds the "|"-joined list of ticked Names in panel order, which follows the grid's
        ' column order.
        Dim szChkItem = ""
        For Each ctl As Object In Me.FlowLayoutPanel1.Controls
            If TypeOf ctl Is clsExportCheckBox Then
                Dim chk = CType(ctl, clsExportCheckBox)
                If chk.Checked = True Then
                    If szChkItem.Length > 0 Then
                        szChkItem += "|"
                    End If

                    szChkItem += chk.ColumnName
                Else
                    Dim szCtlNM As String = chk.ColumnName
                    ' The column is found again by its Name. Hiding it is what keeps it out of the
                    ' sheet, since each writer copies only visible columns.
                    Me.m_pGrid.Columns(szCtlNM).Visible = False
                End If
            End If
        Next

        ' The choice is saved before the writer runs, so it is kept even if the export fails.
        Me.SetConfigValue("EXCELEXPORT", Me.m_szTitle, szChkItem)

        ' Mode 0, the value when no setter has run, matches no case and nothing is written. Modes
        ' 1, 2 and 3 are set by ExportToString, Export2MultiLine and ExportDataOnlyString.
        Select Case Me.nExportMode
            Case 1
                Me.OnExportToString(Me.m_szTitle, Me.m_szSubTitle, Me.m_pGrid, SaveFileName)
            Case 2
                Me.OnExport2MultiLine(Me.nGridLineCount, Me.m_szTitle, Me.m_szSubTitle, Me.m_pGrid, SaveFileName)
            Case 3
                Me.OnExportDataOnlyString(Me.m_szTitle, Me.m_pGrid, SaveFileName)
        End Select


        ' Shows again only the columns that were hidden above, so the caller's grid is left as it
        ' was before the export.
        For Each ctl As Object In Me.FlowLayoutPanel1.Controls
            If TypeOf ctl Is clsExportCheckBox Then
                Dim chk = CType(ctl, clsExportCheckBox)
                If chk.Checked <> True Then
                    Dim szCtlNM As String = chk.ColumnName
                    Me.m_pGrid.Columns(szCtlNM).Visible = True
                End If
            End If
        Next

        Me.Cursor = Cursors.Arrow
        Me.Enabled = True
        ' Mono ignores the export's own Close while the form is disabled.
        Me.Close()

    End Sub

    ''' <summary>
    ''' Stays 0 until a setter runs; only btnExport_Click reads it.
    ''' </summary>
    Private nExportMode As Integer = 0
    ''' <summary>
    ''' How many sheet rows each grid row takes in mode 2.
    ''' </summary>
    Private nGridLineCount As Integer
    ''' <summary>
    ''' Only stores its arguments and selects mode 1; nothing is written until the user presses
    ''' Export on the shown form.
    ''' </summary>
    Public Sub ExportToString(ByVal szTitle As String, ByVal szSubTitle(,) As String, gridData As DataGridView)
        Me.m_szTitle = szTitle
        Me.m_szSubTitle = szSubTitle
        Me.m_pGrid = gridData
        Me.nExportMode = 1
    End Sub
    ''' <summary>
    ''' Same as ExportToString but selects mode 2, in which each grid row spans nLineCount sheet
    ''' rows.
    ''' </summary>
    Public Sub Export2MultiLine(ByVal nLineCount As Integer, ByVal szTitle As String, ByVal szSubTitle(,) As String, gridData As DataGridView)
        nGridLineCount = nLineCount
        Me.m_szTitle = szTitle
        Me.m_szSubTitle = szSubTitle
        Me.m_pGrid = gridData
        Me.nExportMode = 2
    End Sub

    ''' <summary>
    ''' Leaves m_szSubTitle as it was, because mode 3 never reads it.
    ''' </summary>
    Public Sub ExportDataOnlyString(ByVal szTitle As String, gridData As DataGridView)
        Me.m_szTitle = szTitle
        Me.m_pGrid = gridData
        Me.nExportMode = 3
    End Sub


    ''' <summary>
    ''' Sheet layout: row 0 holds the title, merged across the visible columns. When subtitles
    ''' exist, a blank row follows, then one row per non-empty label, then another blank row. Next
    ''' comes the header row, then one sheet row per grid row. With two subtitle rows, the header
    ''' lands on row 5 (0 title, 1 blank, 2 to 3 subtitles, 4 blank) and the data starts on row 6.
    ''' </summary>
    Public Sub OnExportToString(ByVal szTitle As String, ByVal szSubTitle(,) As String, gridData As DataGridView, ByVal SaveFileName As String)

        Try
            ProgressBar1.Value = 0
            ProgressBar1.Minimum = 0
            ' The bar advances once per written grid row; DoEvents in the loop lets it repaint.
            ProgressBar1.Maximum = gridData.RowCount

            Dim pExcel As New WorkBook

            Dim format As ConditionFormat = pExcel.CreateConditionFormat()

            'Create a sheet to write data
            pExcel.NumSheets = 1
            pExcel.setSheetName(0, szTitle)
            pExcel.Sheet = 0

            Dim nRow As Integer = 0
            Dim nCol As Integer = 0


            '< -- 타이틀
            nCol = 0
            ' nCol counts the visible columns. It sets how wide the title, subtitle values and
            ' header styling reach, and how many columns get automatic width.
            For i = 0 To gridData.ColumnCount - 1
                If gridData.Columns(i).Visible = True Then
                    nCol = nCol + 1
                End If
            Next

            ' The title uses twice this size; the subtitles, header and data use it unchanged.
            Dim nFontSize As Integer = 220
            ' Each style is taken from format.RangeStyle, changed, and applied by setRangeStyle to
            ' the current selection, so setSelection must come before every setRangeStyle call.
            Dim colorstyle As RangeStyle = format.RangeStyle
            colorstyle.FontName = "맑은 고딕"
            colorstyle.FontBold = True
            colorstyle.FontSize = nFontSize * 2
            colorstyle.HorizontalAlignment = 2
            colorstyle.VerticalAlignment = 1
            colorstyle.MergeCells = True
            pExcel.setText(nRow, 0, szTitle)
            ' The title goes in column 0, then cells 0 to nCol-1 of that row are selected with
            ' MergeCells on, so it spans the table's width.
            pExcel.setSelection(nRow, 0, nRow, nCol - 1)
            pExcel.setRangeStyle(colorstyle)
            nRow = nRow + 1

            Dim nSubTitle As Integer = 0
            ' Subtitles are optional here: a Nothing array or one with no rows skips this block
            ' together with its two blank rows.
            If szSubTitle Is Nothing = False Then
                nSubTitle = szSubTitle.GetLength(0)
                If nSubTitle > 0 Then
                    colorstyle = format.RangeStyle
                    colorstyle.FontName = "맑은 고딕"
                    colorstyle.FontBold = True
                    colorstyle.FontSize = nFontSize
                    colorstyle.HorizontalAlignment = 2
                    colorstyle.VerticalAlignment = 1
                    colorstyle.MergeCells = True
                    nRow = nRow + 1
                    For i = 0 To nSubTitle - 1
                        ' A row with an empty label is skipped and uses no sheet row.
                        If szSubTitle(i, 0) <> "" Then
                            pExcel.setText(nRow, 0, szSubTitle(i, 0))
                            pExcel.setText(nRow, 1, szSubTitle(i, 1))

                            ' Alignment switches between the two setRangeStyle calls: the label
                            ' cell takes 3 and the merged value range takes 1, the values the data
                            ' loop uses for right and left.
                            colorstyle.HorizontalAlignment = 3
                            pExcel.setSelection(nRow, 0, nRow, 0)
                            pExcel.setRangeStyle(colorstyle)

                            colorstyle.HorizontalAlignment = 1
                            pExcel.setSelection(nRow, 1, nRow, nCol - 1)
                            pExcel.setRangeStyle(colorstyle)

                            nRow = nRow + 1
                        End If

                    Next
                    nRow = nRow + 1
                End If
            End If
            '-- 타이틀 >

            Dim colCnt As Integer = 0

            '< -- 타이틀

            Dim column As DataGridViewColumn
            ' colCnt packs the header texts into adjacent sheet columns, leaving no gaps where
            ' hidden grid columns sit.
            For Each column In gridData.Columns
                If column.Visible = True Then
                    pExcel.setText(nRow, colCnt, column.HeaderText)
                    colCnt = colCnt + 1
                End If
            Next

            ' The header row gets borders of 2 on every edge and between cells, plus a light gray
            ' fill, across columns 0 to nCol-1.
            format.Type = 1
            Dim titlestyle As RangeStyle = format.RangeStyle

            titlestyle.FontName = "맑은 고딕"
            titlestyle.FontBold = True
            titlestyle.FontSize = nFontSize
            titlestyle.TopBorder = 2
            titlestyle.LeftBorder = 2
            titlestyle.RightBorder = 2
            titlestyle.BottomBorder = 2

            titlestyle.HorizontalInsideBorder = 2
            titlestyle.VerticalInsideBorder = 2

            titlestyle.Pattern = 1
            titlestyle.PatternFG = Color.LightGray.ToArgb

            titlestyle.HorizontalAlignment = 2
            titlestyle.VerticalAlignment = 1
            pExcel.setSelection(nRow, 0, nRow, nCol - 1)
            pExcel.setRangeStyle(titlestyle)

            '>
            '----- <   데이터

            nRow = nRow + 1
            Dim datastyle As RangeStyle = format.RangeStyle

            datastyle.FontName = "맑은 고딕"
            datastyle.FontSize = nFontSize
            datastyle.TopBorder = 2
            datastyle.LeftBorder = 1
            datastyle.RightBorder = 1
            datastyle.BottomBorder = 1

            datastyle.HorizontalInsideBorder = 1
            datastyle.VerticalInsideBorder = 1

            datastyle.HorizontalAlignment = 2
            datastyle.VerticalAlignment = 1

            ' "@" is the text number format, so each value is kept as the text the grid showed.
            datastyle.CustomFormat = "@"


            ' An exception partway through the rows is swallowed here, and the rows written so far
            ' are still saved below.
            Try
                For Each row As DataGridViewRow In gridData.Rows
                    If row.IsNewRow Then
                        Continue For
                    End If

                    colCnt = 0
                    For i = 0 To gridData.ColumnCount - 1
                        If gridData.Columns(i).Visible = True Then
                            ' Concatenating with "" turns a Nothing value into an empty string.
                            pExcel.setText(nRow, colCnt, row.Cells(i).Value & "")
                            ' The column's own alignment is used if it is one of the three Middle
                            ' values. Otherwise the grid's default alignment decides, and anything
                            ' else falls back to 1. For example, a column set to TopRight in a
                            ' grid with MiddleCenter gives 2.
                            If gridData.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft Then
                                datastyle.HorizontalAlignment = 1
                            ElseIf gridData.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter Then
                                datastyle.HorizontalAlignment = 2
                            ElseIf gridData.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight Then
                                datastyle.HorizontalAlignment = 3
                            Else
                                If gridData.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft Then
                                    datastyle.HorizontalAlignment = 1
                                ElseIf gridData.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter Then
                                    datastyle.HorizontalAlignment = 2
                                ElseIf gridData.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight Then
                                    datastyle.HorizontalAlignment = 3
                                Else
                                    datastyle.HorizontalAlignment = 1
                                End If
                            End If

                            pExcel.setSelection(nRow, colCnt, nRow, colCnt)

                            pExcel.setRangeStyle(datastyle)
                            colCnt = colCnt + 1
                        End If
                    Next
                    nRow = nRow + 1

                    ProgressBar1.Value = ProgressBar1.Value + 1
                    Application.DoEvents()

                    ' The first data row keeps TopBorder 2, drawing a heavier line under the
                    ' header; every later row uses 1.
                    datastyle.TopBorder = 1

                Next

            Catch ex As Exception

            End Try

            ' Widths are fitted only after every cell is filled, so they take the longest value
            ' into account.
            For i = 0 To nCol - 1
                pExcel.setColWidthAutoSize(i, True)
            Next

            pExcel.writeXLSX(SaveFileName)
            If IO.File.Exists(SaveFileName) = True Then
                ' Explorer's "/select," argument opens the folder with the new file highlighted.
                Process.Start("Explorer.exe", $"/select,{SaveFileName}")
            End If

            MsgBox("엑셀저장 완료!!!", MsgBoxStyle.OkOnly, "엑셀저장")

        Catch ex As Exception
            MsgBox("엑셀저장 실패!!!" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "엑셀저장")
        End Try

        ' The form closes whether or not the file was written; a failure has been told above.
        Me.Close()

    End Sub
    ''' <summary>
    ''' Uses the same title, subtitle and header layout as OnExportToString, but each grid row takes
    ''' nLineCount sheet rows. A cell with no CR is written once and merged down those rows. A cell
    ''' containing CR is split into one line per sheet row. For example, with nLineCount 2, "A"
    ''' &amp; vbCrLf &amp; "B" gives "A" and "B".
    ''' </summary>
    Public Sub OnExport2MultiLine(ByVal nLineCount As Integer, ByVal szTitle As String, ByVal szSubTitle(,) As String, gridData As DataGridView, ByVal SaveFileName As String)

        Try
            ProgressBar1.Value = 0
            ProgressBar1.Minimum = 0
            ProgressBar1.Maximum = gridData.RowCount

            Dim pExcel As New WorkBook

            Dim format As ConditionFormat = pExcel.CreateConditionFormat()

            'Create a sheet to write data
            pExcel.NumSheets = 1
            pExcel.setSheetName(0, szTitle)
            pExcel.Sheet = 0

            Dim nRow As Integer = 0
            Dim nCol As Integer = 0


            '< -- 타이틀
            nCol = 0
            For i = 0 To gridData.ColumnCount - 1
                If gridData.Columns(i).Visible = True Then
                    nCol = nCol + 1
                End If
            Next

            Dim nFontSize As Integer = 220
            Dim colorstyle As RangeStyle = format.RangeStyle
            colorstyle.FontName = "맑은 고딕"
            colorstyle.FontBold = True
            colorstyle.FontSize = nFontSize * 2
            colorstyle.HorizontalAlignment = 2
            colorstyle.VerticalAlignment = 1
            colorstyle.MergeCells = True
            pExcel.setText(nRow, 0, szTitle)
            pExcel.setSelection(nRow, 0, nRow, nCol - 1)
            pExcel.setRangeStyle(colorstyle)
            nRow = nRow + 1

            Dim nSubTitle As Integer = szSubTitle.GetLength(0)
            If nSubTitle > 0 Then
                colorstyle = format.RangeStyle
                colorstyle.FontName = "맑은 고딕"
                colorstyle.FontBold = True
                colorstyle.FontSize = nFontSize
                colorstyle.HorizontalAlignment = 2
                colorstyle.VerticalAlignment = 1
                colorstyle.MergeCells = True
                nRow = nRow + 1
                For i = 0 To nSubTitle - 1
                    If szSubTitle(i, 0) <> "" Then
                        pExcel.setText(nRow, 0, szSubTitle(i, 0))
                        pExcel.setText(nRow, 1, szSubTitle(i, 1))

                        colorstyle.HorizontalAlignment = 3
                        pExcel.setSelection(nRow, 0, nRow, 0)
                        pExcel.setRangeStyle(colorstyle)

                        colorstyle.HorizontalAlignment = 1
                        pExcel.setSelection(nRow, 1, nRow, nCol - 1)
                        pExcel.setRangeStyle(colorstyle)

                        nRow = nRow + 1
                    End If

                Next
                nRow = nRow + 1
            End If
            '-- 타이틀 >

            Dim colCnt As Integer = 0

            '< -- 타이틀

            Dim column As DataGridViewColumn
            For Each column In gridData.Columns
                If column.Visible = True Then
                    pExcel.setText(nRow, colCnt, column.HeaderText)
                    colCnt = colCnt + 1
                End If
            Next

            format.Type = 1
            Dim titlestyle As RangeStyle = format.RangeStyle

            titlestyle.FontName = "맑은 고딕"
            titlestyle.FontBold = True
            titlestyle.FontSize = nFontSize
            titlestyle.TopBorder = 2
            titlestyle.LeftBorder = 2
            titlestyle.RightBorder = 2
            titlestyle.BottomBorder = 2

            titlestyle.HorizontalInsideBorder = 2
            titlestyle.VerticalInsideBorder = 2

            titlestyle.Pattern = 1
            titlestyle.PatternFG = Color.LightGray.ToArgb

            titlestyle.HorizontalAlignment = 2
            titlestyle.VerticalAlignment = 1
            pExcel.setSelection(nRow, 0, nRow, nCol - 1)
            pExcel.setRangeStyle(titlestyle)

            '>
            '----- <   데이터

            nRow = nRow + 1
            Dim datastyle As RangeStyle = format.RangeStyle

            datastyle.FontName = "맑은 고딕"
            datastyle.FontSize = nFontSize
            datastyle.TopBorder = 2
            datastyle.LeftBorder = 1
            datastyle.RightBorder = 1
            datastyle.BottomBorder = 1

            datastyle.HorizontalInsideBorder = 1
            datastyle.VerticalInsideBorder = 1

            datastyle.HorizontalAlignment = 2
            datastyle.VerticalAlignment = 1

            datastyle.CustomFormat = "@"
            ' MergeCells is what turns a single-line cell's nLineCount-row selection into one
            ' merged cell; split cells select one cell at a time.
            datastyle.MergeCells = True


            Try

                For Each row As DataGridViewRow In gridData.Rows
                    If row.IsNewRow Then
                        Continue For
                    End If

                    colCnt = 0
                    For i = 0 To gridData.ColumnCount - 1
                        If gridData.Columns(i).Visible = True Then
                            ' Reset for every cell, so each grid row starts with the heavier top
                            ' line and only the lower lines of a split cell get 1.
                            datastyle.TopBorder = 2
                            If gridData.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft Then
                                datastyle.HorizontalAlignment = 1
                            ElseIf gridData.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter Then
                                datastyle.HorizontalAlignment = 2
                            ElseIf gridData.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight Then
                                datastyle.HorizontalAlignment = 3
                            Else
                                If gridData.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft Then
                                    datastyle.HorizontalAlignment = 1
                                ElseIf gridData.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter Then
                                    datastyle.HorizontalAlignment = 2
                                ElseIf gridData.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight Then
                                    datastyle.HorizontalAlignment = 3
                                Else
                                    datastyle.HorizontalAlignment = 1
                                End If
                            End If

                            ' Splitting on vbCr leaves the vbLf of a CRLF at the start of the next
                            ' piece; the Replace calls below remove it.
                            Dim szArray() As String = (row.Cells(i).Value & "").Split(vbCr)
                            If szArray.Length = 1 Then

                                pExcel.setText(nRow, colCnt, If(szArray(0), ""))
                                ' With nLineCount 3 and nRow 10, this selects rows 10 to 12 of the
                                ' column and merges them.
                                pExcel.setSelection(nRow, colCnt, nRow + nLineCount - 1, colCnt)
                                pExcel.setRangeStyle(datastyle)

                            Else

                                ' Lines past nLineCount are dropped; a cell with fewer lines
                                ' leaves the rows below them empty.
                                If szArray.Length < nLineCount Then ReDim Preserve szArray(nLineCount - 1)
                                For j As Integer = 0 To nLineCount - 1
                                    ' Entries added by ReDim Preserve are Nothing, and
                                    ' concatenating with "" turns them into empty strings.
                                    szArray(j) = (szArray(j) & "").Replace(vbCr, "")
                                    szArray(j) = szArray(j).Replace(vbLf, "")

                                    pExcel.setText(nRow + j, colCnt, If(szArray(j), ""))

                                    pExcel.setSelection(nRow + j, colCnt, nRow + j, colCnt)
                                    ' Lines after the first get a thin top border, separating the
                                    ' lines inside one grid row.
                                    If j > 0 Then
                                        datastyle.TopBorder = 1
                                    End If
                                    pExcel.setRangeStyle(datastyle)
                                Next

                            End If

                            colCnt = colCnt + 1
                        End If
                    Next
                    ' Advances by nLineCount whatever each cell's line count, so every grid row
                    ' takes the same height.
                    nRow = nRow + nLineCount

                    ProgressBar1.Value = ProgressBar1.Value + 1
                    Application.DoEvents()

                Next

            Catch ex As Exception

            End Try

            For i = 0 To nCol - 1
                pExcel.setColWidthAutoSize(i, True)
            Next

            pExcel.writeXLSX(SaveFileName)
            If IO.File.Exists(SaveFileName) = True Then
                Process.Start("Explorer.exe", $"/select,{SaveFileName}")
            End If

            MsgBox("엑셀저장 완료!!!", MsgBoxStyle.OkOnly, "엑셀저장")

        Catch ex As Exception
            MsgBox("엑셀저장 실패!!!" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "엑셀저장")
        End Try

        Me.Close()

    End Sub

    ''' <summary>
    ''' This mode has no title or subtitle rows and sets no sheet name.
    ''' </summary>
    Public Sub OnExportDataOnlyString(ByVal szTitle As String, gridData As DataGridView, ByVal szSaveFileName As String)

        ' Uses the same progress, per-cell alignment, text format and error handling as
        ' OnExportToString, starting from a header row at row 0.
        Try
            ProgressBar1.Value = 0
            ProgressBar1.Minimum = 0
            ProgressBar1.Maximum = gridData.RowCount

            Dim pExcel As New WorkBook

            Dim format As ConditionFormat = pExcel.CreateConditionFormat()

            'Create a sheet to write data
            pExcel.NumSheets = 1
            pExcel.Sheet = 0

            Dim nRow As Integer = 0
            Dim nCol As Integer = 0


            '< -- 타이틀
            nCol = 0
            ' nCol counts the visible columns here only to bound the automatic column widths at
            ' the end.
            For i = 0 To gridData.ColumnCount - 1
                If gridData.Columns(i).Visible = True Then
                    nCol = nCol + 1
                End If
            Next

            Dim nFontSize As Integer = 220

            Dim colCnt As Integer = 0

            '< -- 타이틀

            Dim column As DataGridViewColumn
            ' Header texts are packed into adjacent sheet columns in visible-column order.
            For Each column In gridData.Columns
                If column.Visible = True Then
                    pExcel.setText(nRow, colCnt, column.HeaderText)
                    colCnt = colCnt + 1
                End If
            Next

            format.Type = 1
            ' This one style, with TopBorder 2 at first, is the only one built here; it is applied
            ' cell by cell to the data.
            Dim datastyle As RangeStyle = format.RangeStyle

            datastyle.FontName = "맑은 고딕"
            datastyle.FontSize = nFontSize
            datastyle.TopBorder = 2
            datastyle.LeftBorder = 1
            datastyle.RightBorder = 1
            datastyle.BottomBorder = 1

            datastyle.HorizontalInsideBorder = 1
            datastyle.VerticalInsideBorder = 1


            datastyle.HorizontalAlignment = 2
            datastyle.VerticalAlignment = 1

            datastyle.CustomFormat = "@"


            '>
            '----- <   데이터


            Try
                For Each row As DataGridViewRow In gridData.Rows
                    If row.IsNewRow Then
                        Continue For
                    End If

                    colCnt = 0
                    For i = 0 To gridData.ColumnCount - 1
                        If gridData.Columns(i).Visible = True Then
                            ' Concatenating with "" turns a Nothing value into an empty string.
                            pExcel.setText(nRow, colCnt, row.Cells(i).Value & "")
                            ' Same alignment choice as the other writers: the column's Middle
                            ' alignment first, then the grid default, then 1.
                            If gridData.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft Then
                                datastyle.HorizontalAlignment = 1
                            ElseIf gridData.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter Then
                                datastyle.HorizontalAlignment = 2
                            ElseIf gridData.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight Then
                                datastyle.HorizontalAlignment = 3
                            Else
                                If gridData.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft Then
                                    datastyle.HorizontalAlignment = 1
                                ElseIf gridData.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter Then
                                    datastyle.HorizontalAlignment = 2
                                ElseIf gridData.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight Then
                                    datastyle.HorizontalAlignment = 3
                                Else
                                    datastyle.HorizontalAlignment = 1
                                End If
                            End If

                            pExcel.setSelection(nRow, colCnt, nRow, colCnt)

                            pExcel.setRangeStyle(datastyle)

                            colCnt = colCnt + 1
                        End If
                    Next
                    nRow = nRow + 1

                    ProgressBar1.Value = ProgressBar1.Value + 1
                    Application.DoEvents()

                    ' From the second data row on, the top border drops to 1.
                    datastyle.TopBorder = 1

                Next

            Catch ex As Exception

            End Try

            ' Widths are fitted after all text is written.
            For i = 0 To nCol - 1
                pExcel.setColWidthAutoSize(i, True)
            Next

            ' The file is written only here, after all rows; the Explorer window opens only if the
            ' file then exists.
            pExcel.writeXLSX(szSaveFileName)
            If IO.File.Exists(szSaveFileName) = True Then
                Process.Start("Explorer.exe", $"/select,{szSaveFileName}")
            End If

            MsgBox("엑셀저장 완료!!!", MsgBoxStyle.OkOnly, "엑셀저장")

        Catch ex As Exception
            MsgBox("엑셀저장 실패!!!" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "엑셀저장")
        End Try

        Me.Close()

    End Sub


    ''' <summary>
    ''' Closes without exporting and without saving the column choice.
    ''' </summary>
    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
