' Maintains the patrol point table TBPATROLPOINT. The grid lists its rows, clicking a row copies
' it into four text boxes, and save or delete acts on those boxes after a permission check and a
' confirmation. After every write the list is reloaded from the database. On Load the form
' subscribes to the main form's evtFormClose so the main form can close it, and it unsubscribes on
' FormClosed. ReadTagNo brings tag IDs from another thread onto the UI thread and selects the
' matching row; print and Excel export both use the grid's current data.
Imports CLibrary

Public Class f순찰지점등록

  ''' <summary>
  ''' Backing field for Title, which btnClose_Click passes in the TabClose event.
  ''' </summary>
  Private _Title As String = ""
  Public Property Title As String
    Set(ByVal value As String)
      _Title = value
    End Set
    Get
      Return _Title
    End Get
  End Property

  ' 탭에서 닫기를 안하고 폼창을 닫을때 호출
  Public Event TabClose(ByVal szButton As String)

  ''' <summary>
  ''' Subscribed to f메인화면.evtFormClose in Load, so the main form can close this tab's form.
  ''' </summary>
  Public Sub OnEvtFormClose()
    Me.Close()
  End Sub


  ''' <summary>
  ''' Clears the status text and LED that Button1 may have set, then removes the Load subscription
  ''' so the main form's event no longer calls this closed instance.
  ''' </summary>
  Private Sub f순찰지점등록_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
    f메인화면.StatusText("")
    f메인화면.ShowLED(False)
    RemoveHandler f메인화면.evtFormClose, AddressOf Me.OnEvtFormClose
  End Sub

  Private Sub f순찰지점등록_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
    AddHandler f메인화면.evtFormClose, AddressOf Me.OnEvtFormClose
    LoadPositionList()
  End Sub

  ' /////////////////////////////////////////////////////////////////////////////
  ' 목록 조회
  Private Sub LoadPositionList()
    Dim db As New CLibrary.MSACCESS(DB_FILE, "DB_PASSWORD")
    ' The Korean aliases are the column names that later code looks up. IIF shows a sequence of 0
    ' as blank, and save writes a blank sequence as Val("") = 0, so the blank round-trips.
    Dim query As String = String.Format("SELECT PT_ID AS 순찰지점ID, IIF (PT_NO = 0, '', STR(PT_NO)) AS 순찰순번, PT_PNAME AS 순찰지점명칭, PT_PREMARK AS 참조사항 " +
                                        "FROM TBPATROLPOINT ORDER BY PT_NO")
    DataGridView1.DataSource = db.GetDataTable(query)
    DataGridView1.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
    DataGridView1.ColumnHeadersDefaultCellStyle.WrapMode = DataGridViewTriState.NotSet
    DataGridView1.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
    ' The remark column fills the leftover width while the other columns size to their content.
    DataGridView1.Columns("참조사항").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
    DataGridView1.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
    DataGridView1.Columns("참조사항").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
  End Sub

  ' 목록의 한행을 선택했을 때
  Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
    ' A header click gives RowIndex -1, which has no data row.
    If e.RowIndex < 0 Then Return

    Dim row As DataGridViewRow = DataGridView1.Rows(e.RowIndex)
    ' Appending "" turns a DBNull or Nothing cell into an empty string instead of failing on
    ' assignment.
    TextBox1.Text = row.Cells("순찰지점ID").Value & ""
    TextBox2.Text = row.Cells("순찰순번").Value & ""
    TextBox3.Text = row.Cells("순찰지점명칭").Value & ""
    TextBox4.Text = row.Cells("참조사항").Value & ""
  End Sub

  ' /////////////////////////////////////////////////////////////////////////////
  ' 신규 버튼 클릭함
  Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
    TextBox1.Text = ""
    TextBox2.Text = ""
    TextBox3.Text = ""
    TextBox4.Text = ""
  End Sub

  ' /////////////////////////////////////////////////////////////////////////////
  ' 저장버튼 클릭함
  Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
    If Not pUserGrant.Grant_Save Then
      MsgBox("권한이 없습니다.", MsgBoxStyle.Exclamation, "알림")
      Return
    End If

    ' Only the ID and name are required; the sequence and remark may be empty.
    Dim szPT_ID As String = TextBox1.Text & ""
    Dim szPT_NO As String = TextBox2.Text & ""
    Dim szPT_PNAME As String = TextBox3.Text & ""
    Dim szPT_PREMARK As String = TextBox4.Text & ""

    If szPT_ID = "" Then
      MsgBox("순찰지점ID가 입력되지 않았습니다.", MsgBoxStyle.Exclamation, "저장실패")
      TextBox1.Focus()
      Return
    End If

    If szPT_PNAME = "" Then
      MsgBox("순찰지점명칭이 입력되지 않았습니다.", MsgBoxStyle.Exclamation, "저장실패")
      TextBox3.Focus()
      Return
    End If

    If MsgBox("순찰지점 정보를 저장하시겠습니까?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "저장확인") = MsgBoxResult.Yes Then
      Dim db As New CLibrary.MSACCESS(DB_FILE, "DB_PASSWORD")
      Dim query As String
      ' A row count for the ID decides between INSERT and UPDATE, so one button both creates and
      ' edits. Single quotes are doubled so names such as O'Neil stay inside the SQL literal.
      If CInt(Val(db.GetDataValue(String.Format("SELECT COUNT(*) FROM TBPATROLPOINT WHERE PT_ID = '{0}'", szPT_ID.Replace("'", "''"))) & "")) = 0 Then
        ' Val makes the sequence numeric: "12" gives 12, "12ab" gives 12, and "" or "abc" give 0,
        ' which the list then shows blank.
        query = String.Format("INSERT INTO TBPATROLPOINT (PT_ID, PT_NO , PT_PNAME, PT_PREMARK) VALUES ('{0}', {1}, '{2}', '{3}')", szPT_ID.Replace("'", "''"), Val(szPT_NO), szPT_PNAME.Replace("'", "''"), szPT_PREMARK.Replace("'", "''"))
      Else
        query = String.Format("UPDATE TBPATROLPOINT SET PT_NO = {1}, PT_PNAME = '{2}', PT_PREMARK = '{3}' WHERE PT_ID = '{0}'", szPT_ID.Replace("'", "''"), Val(szPT_NO), szPT_PNAME.Replace("'", "''"), szPT_PREMARK.Replace("'", "''"))
      End If
      db.ExecuteSQL(query)
      LoadPositionList()

      ' After the reload the old selection is gone, so the saved row is found by ID and made
      ' current. Return stops at the first match.
      For Each row As DataGridViewRow In DataGridView1.Rows
        If row.Cells("순찰지점ID").Value = szPT_ID Then
          DataGridView1.CurrentCell = row.Cells(0)
          Return
        End If
      Next
    End If
  End Sub

  ' /////////////////////////////////////////////////////////////////////////////
  ' 삭제버튼 클릭함
  Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
    If Not pUserGrant.Grant_Delete Then
      MsgBox("권한이 없습니다.", MsgBoxStyle.Exclamation, "알림")
      Return
    End If

    Dim szPT_ID As String = TextBox1.Text & ""

    If szPT_ID = "" Then
      MsgBox("순찰지점ID가 입력되지 않았습니다.", MsgBoxStyle.Exclamation, "저장실패")
      TextBox1.Focus()
      Return
    End If

    Dim db As New CLibrary.MSACCESS(DB_FILE, "DB_PASSWORD")
    ' Delete is refused for an ID that has no row, so a typed-in unknown ID gives a message
    ' instead of a silent no-op.
    If CInt(Val(db.GetDataValue(String.Format("SELECT COUNT(*) FROM TBPATROLPOINT WHERE PT_ID = '{0}'", szPT_ID.Replace("'", "''"))) & "")) = 0 Then
      Call MsgBox("등록된 순찰지점ID가 아닙니다.", MsgBoxStyle.Exclamation, "삭제실패")
      Return
    End If

    If MsgBox("순찰지점 정보를 삭제하시겠습니까?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "삭제확인") = MsgBoxResult.Yes Then
      Dim query As String = String.Format("DELETE FROM TBPATROLPOINT WHERE PT_ID = '{0}'", szPT_ID.Replace("'", "''"))
      db.ExecuteSQL(query)
      LoadPositionList()
      ' Reuses the New handler to clear the text boxes, which still hold the deleted point.
      btnNew_Click(Nothing, EventArgs.Empty)
    End If
  End Sub

  Private Sub btnExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcel.Click
    If Not pUserGrant.Grant_Print Then
      MsgBox("권한이 없습니다.", MsgBoxStyle.Exclamation, "알림")
      Return
    End If

    Me.Cursor = Cursors.WaitCursor
    Try
      ' An empty 2x2 header array is passed to the exporter together with the grid.
      Dim Head(1, 1) As String

      Dim strTitle As String = "순찰지점 등록 정보"
      strTitle = GetReportTitle(strTitle)

      Dim frmExcel As New frmExportExcel
      frmExcel.ExportToString(strTitle, Head, DataGridView1)
      frmExcel.ShowDialog()
    Catch ex As Exception
      MsgBox("엑셀저장 실패!!!" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "엑셀저장")
    End Try
    ' This runs after both success and a caught failure, so the wait cursor is always reset.
    Me.Cursor = Cursors.Arrow
  End Sub

  Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
    ' Closes first, then raises TabClose with Title so the owner can remove the matching tab.
    Me.Close()
    RaiseEvent TabClose(Title)
  End Sub

  Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
    ' 디바이스 연결확인
    If Not pDeviceComm.IsDeviceConnect Then
      MsgBox("순찰리더기가 연결되어 있지 않습니다.", MsgBoxStyle.Exclamation, "알림")
      Return
    End If
    ' Enters receive mode: Button3 (cancel) is enabled, and Button1 and batch registration
    ' (Button2) are disabled until cancel. ReadTagNo does not check this state.
    Button1.Text = " ID 받는중"
    Button1.Enabled = False
    Button2.Enabled = False
    Button3.Enabled = True
    f메인화면.StatusText("순찰지점ID 받는중")
    f메인화면.ShowLED(True)
  End Sub

  Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
    ' Undoes every change Button1 made, including the status text and LED.
    Button1.Text = " 순찰지점ID 받기"
    f메인화면.StatusText("")
    f메인화면.ShowLED(False)
    Button1.Enabled = True
    Button2.Enabled = True
    Button3.Enabled = False
  End Sub

  Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
    If Not pDeviceComm.IsDeviceConnect Then
      MsgBox("순찰리더기가 연결되어 있지 않습니다.", MsgBoxStyle.Exclamation, "알림")
      Return
    End If
    ' Batch registration runs as a modal dialog, and the list reloads only if it reports changes
    ' through bUpdate.
    Dim form As New f순찰지점일괄등록
    form.ShowDialog()
    If form.bUpdate Then
      LoadPositionList()
    End If
  End Sub

  Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
    If Not pUserGrant.Grant_Print Then
      MsgBox("권한이 없습니다.", MsgBoxStyle.Exclamation, "알림")
      Return
    End If
    Me.Cursor = Cursors.WaitCursor

    Dim form As f출력미리보기 = New f출력미리보기()

    Dim Report = New rpt순찰지점()
    ' The report uses the same DataTable as the grid, so it prints the list as last loaded.
    Report.DataSource = DataGridView1.DataSource

    Dim db As New CLibrary.MSACCESS(DB_FILE, "DB_PASSWORD")

    Dim query As String = "SELECT COM_NM FROM TBCOMPANY ORDER BY COM_NM "
    ' The company name is whatever value GetDataValue returns for this query, ordered by name.
    Report.tbCompany.Value = db.GetDataValue(query) & ""
    Report.tbTitle.Value = GetReportTitle(Report.tbTitle.Value)

    Dim instanceReportSource As New Telerik.Reporting.InstanceReportSource()
    instanceReportSource.ReportDocument = Report
    form.ReportViewer1.ReportSource = instanceReportSource
    Me.Cursor = Cursors.Arrow
    form.ShowDialog()
  End Sub

  ' ////////////////////////////////////////////////////////////////////////////
  ' 정보수신에서 호출 Thread -----
  Public Delegate Sub ReadTagNoCallback(ByVal szTagNo As String)

  ''' <summary>
  ''' When called off the UI thread, it re-invokes itself on the UI thread through Invoke with the
  ''' same tag and returns after that call finishes.
  ''' </summary>
  Private Sub ReadTagNo(ByVal szTagNo As String)
    If (Me.InvokeRequired) Then
      Dim callback As New ReadTagNoCallback(AddressOf ReadTagNo)
      Me.Invoke(callback, New Object() {szTagNo})
    Else
      Try
        ' Tags that are not exactly 10 characters are ignored. A 10-character tag always replaces
        ' the ID box. The other boxes are filled only if a grid row has that ID; otherwise they
        ' keep their previous values.
        If szTagNo.Length = 10 Then
          TextBox1.Text = szTagNo
          For Each row As DataGridViewRow In DataGridView1.Rows
            ' Cells are read by position, which follows the query's column order: ID, sequence,
            ' name, remark.
            If row.Cells(0).Value = TextBox1.Text Then
              TextBox2.Text = row.Cells(1).Value & ""
              TextBox3.Text = row.Cells(2).Value & ""
              TextBox4.Text = row.Cells(3).Value & ""

              DataGridView1.CurrentCell = row.Cells(0)

              Exit For
            End If
          Next
        End If
      Catch ex As Exception

      End Try

    End If
  End Sub
  ' ////////////////////////////////////////////////////////////////////////////

End Class
