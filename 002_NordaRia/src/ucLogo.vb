Partial Public Class ucLogo
    Inherits System.Windows.Forms.UserControl

    Public Sub New()
        InitializeComponent()
        ' This runs after InitializeComponent, so it replaces any background image set there.
        Me.BackgroundImage = My.Resources.NorlerelLogo
    End Sub

End Class
