' Lets the user view and change the database file path held in DB_FILE. Loading shows the current
' value, the browse button fills the text box from a file dialog, and saving checks the save
' grant, a non-empty path and that the file exists before updating DB_FILE and passing it to
' SetConfigValue.
Imports System.IO

Public Class f데이터베이스경로지정

    Private Sub f데이터베이스경로지정_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.tbDBFile.Text = DB_FILE
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim ofdDB As New OpenFileDialog
        With ofdDB
            ' The dialog opens in the folder of the current DB_FILE.
            .InitialDirectory = Path.GetDirectoryName(DB_FILE)
            .Filter = "데이터베이스 파일 (*.mdb)|*.mdb"
            .FilterIndex = 1
            .Title = "데이터베이스 파일 선택"
            .AddExtension = True
            .DefaultExt = "mdb"
            .RestoreDirectory = True
            ' A name that does not exist is accepted here; whether the file exists is checked only
            ' when saving.
            .CheckFileExists = False
            .CheckPathExists = True

            If .ShowDialog() = DialogResult.OK Then
                Try
                    Me.tbDBFile.Text = .FileName

                Catch ex As Exception

                End Try
            End If
        End With
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click

        If pUserGrant.Grant_Save = False Then
            MsgBox("권한이 없습니다.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "알림")
            Exit Sub
        End If

        Dim szDBFile As String = Me.tbDBFile.Text

        ' Text made only of spaces passes this check and is caught by the existence test below.
        If szDBFile = "" Then
            MsgBox("DB경로를 입력해 주세요", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "알림")
            Me.tbDBFile.Focus()
            Exit Sub
        End If

        ' On a missing file nothing is stored, so DB_FILE keeps its previous value.
        If File.Exists(szDBFile) = True Then
            DB_FILE = Me.tbDBFile.Text
            SetConfigValue("DATABASE", "FILE", DB_FILE)
        Else
            MsgBox("입력하신 DB 파일은 존재하지 않습니다.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "알림")
            Me.tbDBFile.Focus()
        End If
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
