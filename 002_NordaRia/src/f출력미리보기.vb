''' <summary>
''' Print preview. Callers set ReportViewer1.ReportSource and then call ShowDialog.
''' </summary>
Public Class f출력미리보기
End Class
