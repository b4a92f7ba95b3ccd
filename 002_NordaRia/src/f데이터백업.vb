''' <summary>
''' Lets the user copy the database file into a Backup folder next to the application, and delete
''' copies from that folder. On load the folder is created and the grid is filled with the .mdb
''' files it holds. Backup and delete both refill the grid afterwards, so the list and the Delete
''' button's enabled state follow what is in the folder. The grid has one column of bare file names,
''' which are joined back to szBackupPath whenever a file is acted on.
''' </summary>
Public Class f데이터백업

    Dim szBackupPath As String = String.Format("{0}\Backup", My.Application.Info.DirectoryPath)

    Private Sub f데이터백업_Load(sender As Object, e As EventArgs) Handles Me.Load
        System.IO.Directory.CreateDirectory(szBackupPath)
        Call LoadBackupList()
    End Sub

    Private Sub LoadBackupList()

        Dim DataGridView As DataGridView = DataGridView1
        '
        DataGridView.Rows.Clear()
        '
        If DataGridView.Columns.Count <= 0 Then
            ' Columns are added only on the first call, so later calls just refill the rows.
            DataGridView.Columns.Add("백업파일", "백업파일")
            DataGridView.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            DataGridView.ColumnHeadersDefaultCellStyle.WrapMode = DataGridViewTriState.NotSet
            DataGridView.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            DataGridView.DefaultCellStyle.WrapMode = DataGridViewTriState.NotSet
            DataGridView.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
        End If
        '
        For Each strValue As String In My.Computer.FileSystem.GetFiles(szBackupPath)
            '
            Try
                Dim strFile As String = System.IO.Path.GetFileName(strValue)
                ' The extension test ignores case, so "a.mdb" and "A.MDB" are both listed and
                ' other files are skipped. An error on one file is swallowed so the rest are still
                ' listed.
                If System.IO.Path.GetExtension(strValue).ToUpper = ".MDB" Then
                    Dim nRowIndex As Integer = DataGridView.Rows.Add()
                    DataGridView.Rows(nRowIndex).Cells(0).Value = strFile
                End If
            Catch ex As Exception

            End Try
        Next

        ' Delete is usable only while at least one backup is listed.
        If DataGridView.RowCount > 0 Then
            btnDelete.Enabled = True
        Else
            btnDelete.Enabled = False
        End If

    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnBackup_Click(sender As Object, e As EventArgs) Handles btnBackup.Click

        Dim szOrgFile As String = DB_FILE
        ' The name is stamped only to the minute, so a second backup in the same minute gets the
        ' same name. The overwrite flag on the copy below then replaces the earlier copy instead
        ' of failing.
        Dim szBkFile As String = String.Format("{0}\Patrol_{1}.mdb", szBackupPath, Format(Now, "yyyyMMddHHmm"))
        '
        If System.IO.File.Exists(szOrgFile) = True Then
            System.IO.File.Copy(szOrgFile, szBkFile, True)

            Call LoadBackupList()

            ' After the refresh, the row holding the new file is made current so the user sees
            ' which backup was just made.
            Dim szFileName As String = System.IO.Path.GetFileName(szBkFile)
            '
            For Each r As DataGridViewRow In DataGridView1.Rows
                '
                If r.Cells(0).Value = szFileName Then
                    DataGridView1.CurrentCell = r.Cells(0)
                    Exit For
                End If
                '
            Next r

            MsgBox("백업이 완료되었습니다.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "알림")
            '
        Else
            MsgBox("데이터파일이 없습니다.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "알림")
        End If

    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        With DataGridView1
            If .RowCount > 0 Then
                ' The file to delete is taken from the current row and rebuilt as a full path
                ' inside the backup folder.
                Dim szFileName As String = CType(.CurrentRow.Cells(0).Value, String)
                Dim szFullPath As String = String.Format("{0}\{1}", szBackupPath, szFileName)
                If MsgBox(String.Format("선택하신 백업파일 [ {0} ]을 삭제하시겠습니까?", szFileName), MsgBoxStyle.Question + MsgBoxStyle.YesNo, "백업삭제") = MsgBoxResult.Yes Then
                    System.IO.File.Delete(szFullPath)
                    ' Refreshing removes the deleted name from the list and disables Delete if
                    ' none remain.
                    Call LoadBackupList()
                    MsgBox("백업파일을 삭제하였습니다.", MsgBoxStyle.Information, "알림")
                End If
            End If

        End With


    End Sub
End Class
