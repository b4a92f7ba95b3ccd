<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class f데이터서버백업
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.btnServerBackup = New System.Windows.Forms.Button()
        Me.Timer_ServerBackup = New System.Windows.Forms.Timer(Me.components)
        Me.tbServerBackupLog = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(10, 17)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(105, 12)
        Me.Label3.TabIndex = 39
        Me.Label3.Text = "프로그램 종료 중 :"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(121, 12)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(348, 23)
        Me.ProgressBar1.TabIndex = 36
        '
        'btnServerBackup
        '
        Me.btnServerBackup.Font = New System.Drawing.Font("굴림", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnServerBackup.Location = New System.Drawing.Point(12, 111)
        Me.btnServerBackup.Name = "btnServerBackup"
        Me.btnServerBackup.Size = New System.Drawing.Size(124, 77)
        Me.btnServerBackup.TabIndex = 35
        Me.btnServerBackup.Text = " 백업"
        Me.btnServerBackup.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnServerBackup.UseVisualStyleBackColor = True
        Me.btnServerBackup.Visible = False
        '
        'Timer_ServerBackup
        '
        '
        'tbServerBackupLog
        '
        Me.tbServerBackupLog.Location = New System.Drawing.Point(185, 111)
        Me.tbServerBackupLog.Multiline = True
        Me.tbServerBackupLog.Name = "tbServerBackupLog"
        Me.tbServerBackupLog.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.tbServerBackupLog.Size = New System.Drawing.Size(66, 138)
        Me.tbServerBackupLog.TabIndex = 37
        Me.tbServerBackupLog.Visible = False
        '
        'f데이터서버백업
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(482, 43)
        Me.Controls.Add(Me.tbServerBackupLog)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.btnServerBackup)
        Me.Controls.Add(Me.ProgressBar1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "f데이터서버백업"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "프로그램 종료"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnServerBackup As Button
    Friend WithEvents ProgressBar1 As ProgressBar
    Friend WithEvents Timer_ServerBackup As Timer
    Friend WithEvents Label3 As Label
    Friend WithEvents tbServerBackupLog As TextBox
End Class
