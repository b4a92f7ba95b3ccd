Imports System.IO
Imports CLibrary

''' <summary>
''' Edits the one TBCOMPANY row. COM_PHOTO holds the path of the logo file that LoginForm1 shows.
''' </summary>
Public Class f사업장등록

    ''' <summary>
    ''' Fills the boxes from the first TBCOMPANY row; with no row they keep their design text and
    ''' only the logo check runs.
    ''' </summary>
    Private Sub f사업장등록_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim ms As New MSACCESS(DB_FILE, DB_PWD)
        Dim szSQL As String = "SELECT COM_NM, COMPRSNT_NM, COM_RESI, COM_ADDR1, COM_ADDR2, COM_TEL1, COM_TEL2, COM_PHOTO FROM TBCOMPANY"
        Using dt As DataTable = ms.GetDataTable(szSQL, Nothing, Nothing)
            If dt.Rows.Count > 0 Then
                ' The array order must match the SELECT column order; TextBox8 receives COM_PHOTO,
                ' the logo path.
                Dim arrText() As TextBox = {TextBox1, TextBox2, TextBox3, TextBox4, TextBox5, TextBox6, TextBox7, TextBox8}
                For i As Integer = 0 To arrText.Length - 1
                    ' Appending "" turns a DBNull value into an empty string.
                    arrText(i).Text = dt.Rows(0)(i) & ""
                Next
            End If
        End Using
        Call ShowLogo()
    End Sub

    ''' <summary>
    ''' A blank or vanished path clears the picture instead of throwing.
    ''' </summary>
    Private Sub ShowLogo()
        If File.Exists(TextBox8.Text) Then
            PictureBox1.Image = Image.FromFile(TextBox8.Text)
        Else
            PictureBox1.Image = Nothing
        End If
    End Sub

    Private Sub btnFile_Click(sender As Object, e As EventArgs) Handles btnFile.Click
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            TextBox8.Text = OpenFileDialog1.FileName
            Call ShowLogo()
        End If
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        If pUserGrant.Grant_Save = False Then
            MsgBox("권한이 없습니다.", vbExclamation, "알림")
            Exit Sub
        End If
        ' The name in TextBox1 is the only field required before saving.
        If TextBox1.Text.Trim = "" Then
            MsgBox("상호가 입력되지 않았습니다.", vbExclamation, "알림")
            TextBox1.Focus()
            Exit Sub
        End If

        ' The table keeps one row: it is emptied and the row written again.
        ExecuteParamSQL("DELETE FROM TBCOMPANY")
        ' Only the path is stored, not the image; TextBox8 is left untrimmed so the path stays
        ' exactly as chosen.
        ExecuteParamSQL("INSERT INTO TBCOMPANY (COM_NM, COMPRSNT_NM, COM_RESI, COM_ADDR1, COM_ADDR2, COM_TEL1, COM_TEL2, COM_PHOTO) VALUES (?, ?, ?, ?, ?, ?, ?, ?)",
                        TextBox1.Text.Trim, TextBox2.Text.Trim, TextBox3.Text.Trim, TextBox4.Text.Trim,
                        TextBox5.Text.Trim, TextBox6.Text.Trim, TextBox7.Text.Trim, TextBox8.Text)
        MsgBox("사업장 정보가 저장되었습니다.", vbInformation, "알림")
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
