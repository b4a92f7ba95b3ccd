''' <summary>
''' Asks for confirmation, then writes both date pickers as yyyy-MM-dd into the public fields
''' szRecoveryStart and szRecoveryEnd and closes with OK. Answering No keeps the form open, and the
''' close button returns Cancel without setting the fields, so callers should read them only after
''' OK.
''' </summary>
Public Class f순찰기록복구선택
    Public szRecoveryStart As String = ""
    Public szRecoveryEnd As String = ""

    Private Sub btnBackuLog_Click(sender As Object, e As EventArgs) Handles btnBackuLog.Click

        Dim iRes As MsgBoxResult
        iRes = MsgBox("자료 복구를 수행할 경우 컴퓨터 환경에 따라 시간이 오래 걸릴수 있습니다. 계속 진행하시겠습니까?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "자료복구")

        If iRes = MsgBoxResult.Yes Then
            szRecoveryStart = Format(Me.DateTimePicker1.Value, "yyyy-MM-dd")
            szRecoveryEnd = Format(Me.DateTimePicker2.Value, "yyyy-MM-dd")

            DialogResult = DialogResult.OK
            Close()
        End If
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        DialogResult = DialogResult.Cancel
        Close()
    End Sub
End Class
