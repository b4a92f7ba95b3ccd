<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fADPopup
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ADShowToday = New System.Windows.Forms.CheckBox()
        Me.ADImage = New System.Windows.Forms.PictureBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.ADImage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ADShowToday
        '
        Me.ADShowToday.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ADShowToday.AutoSize = True
        Me.ADShowToday.Location = New System.Drawing.Point(88, 76)
        Me.ADShowToday.Name = "ADShowToday"
        Me.ADShowToday.Size = New System.Drawing.Size(132, 16)
        Me.ADShowToday.TabIndex = 32
        Me.ADShowToday.Text = "오늘 하루 보지 않음"
        Me.ADShowToday.UseVisualStyleBackColor = True
        '
        'ADImage
        '
        Me.ADImage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ADImage.Location = New System.Drawing.Point(12, 12)
        Me.ADImage.Name = "ADImage"
        Me.ADImage.Size = New System.Drawing.Size(50, 38)
        Me.ADImage.TabIndex = 0
        Me.ADImage.TabStop = False
        '
        'fADPopup
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(206, 104)
        Me.Controls.Add(Me.ADImage)
        Me.Controls.Add(Me.ADShowToday)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "fADPopup"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "코파스 광고"
        CType(Me.ADImage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ADShowToday As CheckBox
    Friend WithEvents ADImage As PictureBox
    Friend WithEvents Timer1 As Timer
End Class
