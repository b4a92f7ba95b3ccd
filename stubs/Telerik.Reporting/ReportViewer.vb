' Stand-in for Telerik Reporting's WinForms report viewer (not served): a control that shows its
' report as plain text in a read-only text box filling it (see Report.RenderText).
Namespace Telerik.ReportViewer.WinForms

    Public Class ReportViewer
        Inherits System.Windows.Forms.UserControl

        Private ReadOnly m_tbReport As New System.Windows.Forms.TextBox With {
            .Multiline = True, .ReadOnly = True, .WordWrap = False,
            .ScrollBars = System.Windows.Forms.ScrollBars.Both, .Dock = System.Windows.Forms.DockStyle.Fill}
        Private m_pSource As Telerik.Reporting.InstanceReportSource

        Public Sub New()
            Controls.Add(m_tbReport)
        End Sub

        ''' <summary>Setting it shows the report as it is at that moment; the text is also the control's Text.</summary>
        Public Property ReportSource As Telerik.Reporting.InstanceReportSource
            Get
                Return m_pSource
            End Get
            Set(ByVal value As Telerik.Reporting.InstanceReportSource)
                m_pSource = value
                m_tbReport.Text = If(value Is Nothing OrElse value.ReportDocument Is Nothing, "", value.ReportDocument.RenderText())
                Text = m_tbReport.Text
            End Set
        End Property
    End Class
End Namespace
