Imports CLibrary

''' <summary>
''' Edits 이상상황 (DEPT_NM) and 조치결과 (COM_NM) of one TBRCVDATA record, or deletes it. Save
''' returns OK, delete Retry and close Cancel to f순찰보고서, which searches again on OK and Retry.
''' </summary>
Public Class f순찰기록수정
    ' The record's RCV_DT (yyyyMMdd), RCV_TM (HHmmss) and CRD_RDR, set by f순찰보고서.
    Public szDate As String = ""
    Public szTime As String = ""
    Public szDevice As String = ""

    Private Sub f순찰기록수정_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim ms As New MSACCESS(DB_FILE, DB_PWD)
        ' The empty entry clears the 이상상황 of a record.
        ComboBox1.Items.Add("")
        Using dt As DataTable = ms.GetDataTable("SELECT CHECKNAME FROM TBCHECKCD ORDER BY CHECKCODE", Nothing, Nothing)
            For Each row As DataRow In dt.Rows
                ComboBox1.Items.Add(row(0) & "")
            Next
        End Using

        TextBox1.Text = Format(Val(szDate), "0000-00-00")
        TextBox2.Text = Format(Val(szTime), "00:00:00")
        Dim szSQL As String = "SELECT TBPATROLMC.PT_NAME, TBRCVDATA.RDR_NM, TBRCVDATA.EMP_NM, TBRCVDATA.DEPT_NM, TBRCVDATA.COM_NM " &
                              "FROM TBRCVDATA LEFT JOIN TBPATROLMC ON TBRCVDATA.CRD_RDR = TBPATROLMC.PT_NID " &
                              "WHERE RCV_DT = ? AND RCV_TM = ? AND CRD_RDR = ?"
        Using dt As DataTable = GetParamTable(szSQL, szDate, szTime, szDevice)
            If dt.Rows.Count > 0 Then
                TextBox3.Text = dt.Rows(0)(0) & ""
                TextBox4.Text = dt.Rows(0)(1) & ""
                TextBox5.Text = dt.Rows(0)(2) & ""
                ' A name no longer in TBCHECKCD is still shown, so a save keeps it.
                Dim szCheck As String = dt.Rows(0)(3) & ""
                If ComboBox1.Items.IndexOf(szCheck) < 0 Then ComboBox1.Items.Add(szCheck)
                ComboBox1.SelectedItem = szCheck
                TextBox6.Text = dt.Rows(0)(4) & ""
            End If
        End Using
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        If pUserGrant.Grant_Save = False Then
            MsgBox("권한이 없습니다.", vbExclamation, "알림")
            Exit Sub
        End If
        ExecuteParamSQL("UPDATE TBRCVDATA SET DEPT_NM = ?, COM_NM = ? WHERE RCV_DT = ? AND RCV_TM = ? AND CRD_RDR = ?",
                        ComboBox1.Text, TextBox6.Text.Trim, szDate, szTime, szDevice)
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        If pUserGrant.Grant_Delete = False Then
            MsgBox("권한이 없습니다.", vbExclamation, "알림")
            Exit Sub
        End If
        If MsgBox("순찰기록을 삭제하시겠습니까?", vbQuestion + vbYesNo + vbDefaultButton2, "삭제확인") = vbYes Then
            ExecuteParamSQL("DELETE FROM TBRCVDATA WHERE RCV_DT = ? AND RCV_TM = ? AND CRD_RDR = ?", szDate, szTime, szDevice)
            Me.DialogResult = DialogResult.Retry
        End If
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub
End Class
