''' <summary>
''' Restores the database file from a backup picked out of the same Backup folder that the backup
''' form fills. The grid lists the .mdb files there. On restore, the current database file is first
''' renamed aside with a seconds-stamped name in its own folder, and then the chosen backup is
''' copied into its place. If that copy fails, the aside file is moved back and the error falls to
''' the outer handler, which shows a failure message. This form does not create the folder, so a
''' missing folder leaves the list empty and Restore disabled.
''' </summary>
Public Class f데이터복구

    Dim szBackupPath As String = String.Format("{0}\Backup", My.Application.Info.DirectoryPath)

    Private Sub f데이터복구_Load(sender As Object, e As EventArgs) Handles Me.Load
        LoadBackupList()
    End Sub

    Private Sub LoadBackupList()

        Dim DataGridView As DataGridView = DataGridView1
        '
        DataGridView.Rows.Clear()
        '
        If DataGridView.Columns.Count <= 0 Then
            DataGridView.Columns.Add("백업파일", "백업파일")
            DataGridView.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            DataGridView.ColumnHeadersDefaultCellStyle.WrapMode = DataGridViewTriState.NotSet
            DataGridView.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            DataGridView.DefaultCellStyle.WrapMode = DataGridViewTriState.NotSet
            DataGridView.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
        End If
        '
        If System.IO.Directory.Exists(szBackupPath) Then
            For Each strValue As String In My.Computer.FileSystem.GetFiles(szBackupPath)
                '
                Try
                    Dim strFile As String = System.IO.Path.GetFileName(strValue)
                    If System.IO.Path.GetExtension(strValue).ToUpper = ".MDB" Then
                        Dim nRowIndex As Integer = DataGridView.Rows.Add()
                        DataGridView.Rows(nRowIndex).Cells(0).Value = strFile
                    End If
                Catch ex As Exception

                End Try
            Next
        End If

        ' Restore is usable only while at least one backup is listed.
        If DataGridView.RowCount > 0 Then
            btnRestore.Enabled = True
        Else
            btnRestore.Enabled = False
        End If

    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnRestore_Click(sender As Object, e As EventArgs) Handles btnRestore.Click
        Try
            ' Appending "" turns a Nothing cell value into an empty string, so the path can still
            ' be built.
            Dim szBackupFullPath As String = String.Format("{0}\{1}", szBackupPath, DataGridView1.CurrentRow.Cells(0).Value & "")
            Dim szDBFullPath As String = DB_FILE
            ' The name is stamped to the second, so repeated restores within one minute still get
            ' distinct aside names.
            Dim szDBBK_FullPath As String = String.Format("{0}\Patrol_{1}.mdb", System.IO.Path.GetDirectoryName(DB_FILE), Format(Now, "yyyyMMddHHmmss"))
            '
            If System.IO.File.Exists(szDBFullPath) = True Then
                ' Moving rather than copying frees the database's name, so the Copy below, which
                ' has no overwrite flag, can create it. If there is no database file, nothing is
                ' set aside.
                System.IO.File.Move(szDBFullPath, szDBBK_FullPath)
            End If
            ' If this fails after the move, the aside file is put back as the live one.
            Try
                System.IO.File.Copy(szBackupFullPath, szDBFullPath)
            Catch ex As Exception
                If System.IO.File.Exists(szDBBK_FullPath) Then
                    ' Any partly written file is removed first because Move will not replace an
                    ' existing target.
                    System.IO.File.Delete(szDBFullPath)
                    System.IO.File.Move(szDBBK_FullPath, szDBFullPath)
                End If
                ' The rethrow sends control to the outer handler, so the failure message is shown
                ' instead of the success message.
                Throw
            End Try
            '
            MsgBox("데이터 파일 복구가 완료되었습니다.", MsgBoxStyle.Information, "알림")
        Catch ex As Exception
            MsgBox("데이터 파일 복구 도중 장애가 발생하였습니다.", MsgBoxStyle.Exclamation, "알림")
        End Try

    End Sub
End Class
