''' <summary>rpt시간별순찰기록_F1 in its denser form.</summary>
Public Class rpt시간별순찰기록_F2
    Inherits rpt시간별순찰기록_F1

    ''' <summary>
    ''' The F1 constructor builds the layout first; MakeDense then shrinks it.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.Name = "rpt시간별순찰기록_F2"
        MakeDense(Me)
    End Sub
End Class

''' <summary>rpt기간별미순찰기록_F1 in its denser form.</summary>
Public Class rpt기간별미순찰기록_F2
    Inherits rpt기간별미순찰기록_F1

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.Name = "rpt기간별미순찰기록_F2"
        MakeDense(Me)
    End Sub
End Class
