''' <summary>
''' Form that shows a fixed update notice in a text box with a single button that closes it. Load
''' fills the text, and each resize keeps the button under the text box.
''' </summary>
Public Class f업데이트안내

    Private Sub f업데이트안내_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        InitControl()


    End Sub

    Private Sub f업데이트안내_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ' The button's position follows the text box height, so resizing the text box also moves
        ' the button.
        Button1.Top = TextBox1.Top + TextBox1.Height + 7
        ' The result of / is a Double that is rounded into Left: a 400-wide form and 75-wide
        ' button give 162.5, which becomes 162.
        Button1.Left = (Me.Width - Button1.Width) / 2
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub InitControl()

        ' Lines are joined with CRLF so a multiline text box breaks them; the last line has no
        ' trailing break.
        Dim sMessage As String = ""

        '--------------------------------------------------------------'


        sMessage &= "안녕하십니까?" & vbCrLf
        sMessage &= "순찰시스템 전문기업 한결입니다." & vbCrLf
        sMessage &= vbCrLf
        sMessage &= "한결 순찰시스템이 업데이트 되었습니다." & vbCrLf
        sMessage &= "고객님의 요청사항을 반영하여 더욱 발전하는 순찰시스템이 되도록 지속적인 업데이트를 선보이겠습니다." & vbCrLf
        sMessage &= "앞으로도 많은 관심과 사용 부탁드리겠습니다." & vbCrLf
        sMessage &= vbCrLf
        sMessage &= "[2018.01.25]" & vbCrLf
        sMessage &= "1. 보고서 출력 양식이 2가지로 분리 되었습니다. [보고서설정]-[출력양식]에서 선택가능 합니다." & vbCrLf
        sMessage &= " - 양식 1 : 기존 출력 양식" & vbCrLf
        sMessage &= " - 양식 2 : 글자가 작은 출력양식, A4한장에 더 많은 정보가 출력됩니다." & vbCrLf
        sMessage &= vbCrLf
        sMessage &= vbCrLf
        sMessage &= "2. 보고서의 엑셀 변환속도가 향상되었습니다." & vbCrLf
        sMessage &= vbCrLf
        sMessage &= vbCrLf
        sMessage &= "3. 보고서의 엑셀 변화시 원하는 항목을 선택 할 수 있습니다." & vbCrLf
        sMessage &= vbCrLf
        sMessage &= vbCrLf
        sMessage &= "4. 기타 버그가 수정되었습니다."
        '--------------------------------------------------------------'

        TextBox1.Text = sMessage
        ' Caret at the start, with nothing selected, so the notice opens at its top.
        TextBox1.SelectionStart = 0
        TextBox1.SelectionLength = 0
        Button1.Focus()

    End Sub

End Class
