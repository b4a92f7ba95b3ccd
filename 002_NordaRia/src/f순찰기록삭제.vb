''' <summary>
''' Deletes the TBRCVDATA records whose RCV_DT lies in the chosen range, both days included.
''' </summary>
Public Class f순찰기록삭제

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        If pUserGrant.Grant_Delete = False Then
            MsgBox("권한이 없습니다.", vbExclamation, "알림")
            Exit Sub
        End If
        ' RCV_DT is 8-digit date text, so the bounds compare as text, e.g. "20240305".
        Dim szFrom As String = Format(DateTimePicker1.Value, "yyyyMMdd")
        Dim szTo As String = Format(DateTimePicker2.Value, "yyyyMMdd")
        Dim szSQL As String = "SELECT COUNT(*) FROM TBRCVDATA WHERE RCV_DT >= ? AND RCV_DT <= ?"
        Dim nCount As Integer = Val(GetParamValue(szSQL, szFrom, szTo) & "")
        If nCount = 0 Then
            MsgBox("선택하신 기간에 순찰기록이 없습니다.", vbInformation, "알림")
            Exit Sub
        End If
        If MsgBox(String.Format("{0} - {1} 순찰기록 {2}건을 삭제하시겠습니까?", Format(DateTimePicker1.Value, "yyyy-MM-dd"), Format(DateTimePicker2.Value, "yyyy-MM-dd"), nCount),
                  vbQuestion + vbYesNo + vbDefaultButton2, "삭제확인") = vbYes Then
            nCount = ExecuteParamSQL("DELETE FROM TBRCVDATA WHERE RCV_DT >= ? AND RCV_DT <= ?", szFrom, szTo)
            MsgBox(String.Format("순찰기록 {0}건을 삭제하였습니다.", nCount), vbInformation, "알림")
        End If
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
