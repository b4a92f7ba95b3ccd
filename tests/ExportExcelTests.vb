Imports OfficeOpenXml

Public Class ExportExcelTests
    ''' <summary>Drives the form as a user does: unticks NAME, presses Export and cancels the save dialog (the form
    ''' stays open and keeps no choice), presses Export again and gives the dialog a temporary file; the form closes
    ''' itself after the export.</summary>
    <Fact>
    Public Sub ExportWritesTheSheetAndKeepsTheColumnChoice()
        ' The random suffix keeps the sheet title, the saved column choice and the temporary file
        ' apart from those of any earlier run.
        Dim szTitle As String = "시험보고서" & Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim szFile As String = Path.Combine(Path.GetTempPath(), szTitle & ".xlsx")
        Dim pGrid As New DataGridView()
        pGrid.Columns.Add("CODE", "코드")
        pGrid.Columns.Add("NAME", "이름")
        pGrid.Columns.Add("QTY", "수량")
        pGrid.Rows.Add("001", "가", "5")
        pGrid.Rows.Add("002", "나", "7")
        ' Each row is a label and its value; they end up in A3:B4 of the sheet.
        Dim szCondition(,) As String = {{"순찰기간 :", "2026-01-01 - 2026-01-31"}, {"순찰자 :", "홍길동"}}

        Dim frm As New frmExportExcel(), bOpenAfterExport As Boolean = True
        ' The flags start at the opposite of what the asserts expect, so a pass proves the handler
        ' set them.
        Dim bCancel As Boolean = True, bOpenAfterCancel As Boolean, szChoiceAfterCancel As String = Nothing
        frm.ExportToString(szTitle, szCondition, pGrid)
        ' As the start does: the Explorer stand-in shows the saved file.
        Dim szPath As String = Environment.GetEnvironmentVariable("PATH")
        ' The stub folder goes first on PATH, joined with the Unix separator, and PATH is restored
        ' in Finally.
        Environment.SetEnvironmentVariable("PATH", Path.Combine(ProjectRoot(), "stubs", "explorer") & ":" & szPath)
        Dim szTexts As List(Of String)
        Try
            ' Dialogs answers each message box with OK, hands each modal form to this handler and
            ' returns the message texts.
            szTexts = Dialogs(DialogResult.OK, Sub() frm.ShowDialog(),
                Sub(pForm As Form)
                    If pForm Is frm Then
                        ' The second check box in FlowLayoutPanel1 belongs to the NAME column.
                        CType(frm.Controls.Find("FlowLayoutPanel1", True)(0).Controls(1), CheckBox).Checked = False
                        Dim pExport As Button = frm.Controls.Find("btnExport", True)(0)
                        pExport.PerformClick()
                        bOpenAfterCancel = frm.Visible
                        ' A cancelled save must store no column choice, so the config value is
                        ' still empty.
                        szChoiceAfterCancel = New frmExportExcel().GetConfigValue("EXCELEXPORT", szTitle)
                        bCancel = False
                        pExport.PerformClick()
                        bOpenAfterExport = frm.Visible
                        frm.Close()
                    ElseIf bCancel Then
                        ' The first save dialog is cancelled; after bCancel is cleared, the second
                        ' one is accepted.
                        pForm.CancelButton.PerformClick()
                    Else
                        ' The combo box that shows the title as the default file name is given the
                        ' full temporary path.
                        pForm.Controls.OfType(Of ComboBox).First(Function(c) c.Text = szTitle).Text = szFile
                        pForm.AcceptButton.PerformClick()
                    End If
                End Sub)
        Finally
            Environment.SetEnvironmentVariable("PATH", szPath)
        End Try

        Assert.True(bOpenAfterCancel)
        Assert.Equal("", szChoiceAfterCancel)
        Assert.False(bOpenAfterExport)
        Assert.Equal({"엑셀저장 완료!!!"}, szTexts)
        Using pPackage As New ExcelPackage(New FileInfo(szFile))
            Dim pSheet = pPackage.Workbook.Worksheets(1)
            Assert.Equal(szTitle, pSheet.Name)
            Assert.Equal(szTitle, pSheet.Cells("A1").Text)
            Assert.Equal({"순찰기간 :", "2026-01-01 - 2026-01-31", "순찰자 :", "홍길동"}, {pSheet.Cells("A3").Text, pSheet.Cells("B3").Text, pSheet.Cells("A4").Text, pSheet.Cells("B4").Text})
            ' With NAME left out, QTY moves to column B and C6 stays empty; headers are in row 6
            ' and data in rows 7 and 8.
            Assert.Equal({"코드", "수량", "001", "5", "002", "7", ""}, {pSheet.Cells("A6").Text, pSheet.Cells("B6").Text, pSheet.Cells("A7").Text, pSheet.Cells("B7").Text, pSheet.Cells("A8").Text, pSheet.Cells("B8").Text, pSheet.Cells("C6").Text})
        End Using
        File.Delete(szFile)
        ' After the export the chosen columns are saved under the title, joined with a bar.
        Assert.Equal("CODE|QTY", New frmExportExcel().GetConfigValue("EXCELEXPORT", szTitle))
    End Sub
End Class
