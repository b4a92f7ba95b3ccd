Imports System.IO

''' <summary>
''' Copies the database file (DB_FILE) into a folder the user picks, e.g. a USB drive before the
''' PC is formatted.
''' </summary>
Public Class f자료복사

    Private Sub btnFolder_Click(sender As Object, e As EventArgs) Handles btnFolder.Click
        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
            TextBox1.Text = FolderBrowserDialog1.SelectedPath
        End If
    End Sub

    Private Sub btnCopy_Click(sender As Object, e As EventArgs) Handles btnCopy.Click
        If TextBox1.Text = "" Then
            MsgBox("복사할 폴더를 선택하여 주십시오.", vbExclamation, "알림")
            Exit Sub
        End If
        If File.Exists(DB_FILE) = False Then
            MsgBox("데이터파일이 없습니다.", vbExclamation, "알림")
            Exit Sub
        End If
        ' A copy already in the folder is replaced.
        Dim szTarget As String = String.Format("{0}\{1}", TextBox1.Text, DB_FILE_NAME)
        File.Copy(DB_FILE, szTarget, True)
        MsgBox(String.Format("자료를 복사하였습니다.{0}{1}", vbCrLf, szTarget), vbInformation, "알림")
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
