Imports OfficeOpenXml

Public Class ExportExcelTests
    ''' <summary>Drives the form as a user does: unticks NAME, presses Export, gives the save
    ''' dialog a temporary file and closes the message box, all from a timer. Mono ignores the
    ''' form's own Close while it is disabled, so the timer closes it when the export is over.</summary>
    <Fact>
    Public Sub ExportWritesTheSheetAndKeepsTheColumnChoice()
        Dim szTitle As String = "시험보고서" & Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim szFile As String = Path.Combine(Path.GetTempPath(), szTitle & ".xlsx")
        Dim pGrid As New DataGridView()
        pGrid.Columns.Add("CODE", "코드")
        pGrid.Columns.Add("NAME", "이름")
        pGrid.Columns.Add("QTY", "수량")
        pGrid.Rows.Add("001", "가", "5")
        pGrid.Rows.Add("002", "나", "7")
        Dim szCondition(,) As String = {{"순찰기간 :", "2026-01-01 - 2026-01-31"}, {"순찰자 :", "홍길동"}}

        Dim frm As New frmExportExcel()
        frm.ExportToString(szTitle, szCondition, pGrid)
        Dim bClicked As Boolean = False
        Dim pTimer As New Timer() With {.Interval = 200}
        AddHandler pTimer.Tick,
            Sub()
                For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                    If f Is frm Then
                        If bClicked AndAlso f.Enabled AndAlso Application.OpenForms.Count = 1 Then f.Close()
                        If bClicked OrElse Not f.Visible Then Continue For
                        bClicked = True
                        CType(f.Controls.Find("FlowLayoutPanel1", True)(0).Controls(1), CheckBox).Checked = False
                        f.BeginInvoke(New MethodInvoker(AddressOf CType(f.Controls.Find("btnExport", True)(0), Button).PerformClick))
                    ElseIf f.Controls.OfType(Of ComboBox).Any(Function(c) c.Text = szTitle) Then
                        f.Controls.OfType(Of ComboBox).First(Function(c) c.Text = szTitle).Text = szFile
                        f.BeginInvoke(New MethodInvoker(AddressOf f.AcceptButton.PerformClick))
                    Else
                        f.Close()
                    End If
                Next
            End Sub
        pTimer.Start()
        frm.ShowDialog()
        pTimer.Stop()

        Using pPackage As New ExcelPackage(New FileInfo(szFile))
            Dim pSheet = pPackage.Workbook.Worksheets(1)
            Assert.Equal(szTitle, pSheet.Name)
            Assert.Equal(szTitle, pSheet.Cells("A1").Text)
            Assert.Equal({"순찰기간 :", "2026-01-01 - 2026-01-31", "순찰자 :", "홍길동"}, {pSheet.Cells("A3").Text, pSheet.Cells("B3").Text, pSheet.Cells("A4").Text, pSheet.Cells("B4").Text})
            Assert.Equal({"코드", "수량", "001", "5", "002", "7", ""}, {pSheet.Cells("A6").Text, pSheet.Cells("B6").Text, pSheet.Cells("A7").Text, pSheet.Cells("B7").Text, pSheet.Cells("A8").Text, pSheet.Cells("B8").Text, pSheet.Cells("C6").Text})
        End Using
        File.Delete(szFile)
        Assert.Equal("CODE|QTY", New frmExportExcel().GetConfigValue("EXCELEXPORT", szTitle))
    End Sub
End Class
