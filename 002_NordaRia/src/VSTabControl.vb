Partial Public Class VSTabControl
    Inherits System.Windows.Forms.TabControl

    ''' <summary>
    ''' Runs InitializeComponent so the tab control is set up before use.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
