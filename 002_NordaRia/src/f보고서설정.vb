''' <summary>
''' A Windows Forms dialog that loads report and patrol-schedule settings from an Access database
''' into its controls and writes them back on save. On load, InitControl reads single values from
''' TBCONFIG by CONFIGID and the rows of tbPatrolSchedule, and finds the matching controls by names
''' built from a number, such as dtpStart{n} or tbRptTitle{n}. btnSave_Click checks the save
''' permission, writes each value back with UPDATE statements, rebuilds the REPORTTITLE_ rows by
''' deleting and re-inserting them, then closes the form. The change handlers keep the time pickers,
''' approval title boxes and title panel enabled or visible to match the current selections.
''' </summary>
Public Class f보고서설정

    Private Sub f보고서설정_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' A starting choice only; the last step of InitControl picks RadioButton1 or RadioButton2
        ' again, depending on whether any stored report title was loaded.
        RadioButton1.Checked = True

        Call InitControl()

    End Sub

    Private Sub InitControl()
        Dim msa As New CLibrary.MSACCESS(DB_FILE, "<DB_PASSWORD>")

        Dim query As String = ""

        Dim reportTimeStart As String
        Dim reportTimeEnd As String

        Dim confirmCount As Integer

        query = "SELECT CONFIGVALUE FROM TBCONFIG WHERE CONFIGID = 'REPORT_TIME_START'"
        ' The & "" always gives a String, even when the lookup returns no value, so later string
        ' handling cannot get Nothing.
        reportTimeStart = msa.GetDataValue(query, 0, Nothing, Nothing) & ""
        query = "SELECT CONFIGVALUE FROM TBCONFIG WHERE CONFIGID = 'REPORT_TIME_END'"
        reportTimeEnd = msa.GetDataValue(query, 0, Nothing, Nothing) & ""

        ' Only a time of day is stored, so a fixed date is put in front to make a string that
        ' converts to a Date; for example "08:30:00" becomes 2015-01-01 08:30:00. The save code
        ' writes back only HH:mm:ss, so the date part never matters.
        DateTimePicker1.Value = "2015-01-01 " + reportTimeStart
        DateTimePicker2.Value = "2015-01-01 " + reportTimeEnd
        ' 보고서 출력양식 설정
        query = "SELECT CONFIGVALUE FROM TBCONFIG WHERE CONFIGID = 'REPORT_FORM'"
        ' Val returns 0 for an empty or non-numeric value, so a missing REPORT_FORM selects
        ' RadioButton4, which the save code writes as 2.
        Dim reportForm As Integer = Val(msa.GetDataValue(query, 0, Nothing, Nothing) & "")

        If reportForm = 1 Then
            RadioButton3.Checked = True
        Else
            RadioButton4.Checked = True
        End If


        ' 결재란
        ComboBox1.Items.Add("사용안함")
        ' List positions map to approval-box counts: index 0 means none, and indices 1 to 3 mean
        ' 2, 3 and 4 boxes. btnSave_Click reverses the same mapping.
        ComboBox1.Items.Add("2개")
        ComboBox1.Items.Add("3개")
        ComboBox1.Items.Add("4개")

        query = "SELECT CONFIGVALUE FROM TBCONFIG WHERE CONFIGID = 'CONFIRM_COUNT'"
        confirmCount = Val(msa.GetDataValue(query, 0, Nothing, Nothing) & "")

        ' Setting SelectedIndex raises ComboBox1_SelectedIndexChanged, which shows or hides the
        ' title boxes. A stored count such as 1 or 5 leaves nothing selected, and the save code
        ' then writes 0.
        If confirmCount = 0 Then
            ComboBox1.SelectedIndex = 0
        ElseIf confirmCount = 2 Then
            ComboBox1.SelectedIndex = 1
        ElseIf confirmCount = 3 Then
            ComboBox1.SelectedIndex = 2
        ElseIf confirmCount = 4 Then
            ComboBox1.SelectedIndex = 3
        End If

        query = "SELECT CONFIGVALUE FROM TBCONFIG WHERE CONFIGID = 'CONFIRM_TITLE_1'"
        TextBox1.Text = msa.GetDataValue(query, 0, Nothing, Nothing) & ""
        query = "SELECT CONFIGVALUE FROM TBCONFIG WHERE CONFIGID = 'CONFIRM_TITLE_2'"
        TextBox2.Text = msa.GetDataValue(query, 0, Nothing, Nothing) & ""
        query = "SELECT CONFIGVALUE FROM TBCONFIG WHERE CONFIGID = 'CONFIRM_TITLE_3'"
        TextBox3.Text = msa.GetDataValue(query, 0, Nothing, Nothing) & ""
        query = "SELECT CONFIGVALUE FROM TBCONFIG WHERE CONFIGID = 'CONFIRM_TITLE_4'"
        TextBox4.Text = msa.GetDataValue(query, 0, Nothing, Nothing) & ""


        '---------------------------------------------------------------------------------------
        ' 스케줄 1~12 초기화
        For Each ctrl In TabPage2.Controls
            ' Setting each checkbox to True and then False makes its CheckedChanged handler run
            ' whatever its designer state was, so every schedule's time pickers start disabled
            ' until a stored row turns them on.
            If TypeOf ctrl Is CheckBox Then
                Dim cb As CheckBox = ctrl
                cb.Checked = True
                cb.Checked = False
            End If
        Next

        query = "SELECT ScheduleNo, ScheduleUsed, StartTime, EndTime FROM tbPatrolSchedule ORDER BY ScheduleNo"
        Using dt As DataTable = msa.GetDataTable(query, Nothing, Nothing)
            For Each row As DataRow In dt.Rows
                ' Each row's ScheduleNo builds the control names for that schedule, e.g. 3 gives
                ' cbSehedule3, dtpStart3 and dtpEnd3. A row with no matching controls changes
                ' nothing.
                Dim scheduleNo As Integer = Val(row(0) & "")
                Dim scheduleUse As Integer = Val(row(1) & "")
                Dim starttime As String = row(2) & ""
                Dim endtime As String = row(3) & ""

                Dim cbname As String = String.Format("cbSehedule{0}", scheduleNo)
                Dim dtpstart As String = String.Format("dtpStart{0}", scheduleNo)
                Dim dtpend As String = String.Format("dtpEnd{0}", scheduleNo)

                For Each ctrl In TabPage2.Controls
                    If TypeOf ctrl Is CheckBox Then
                        Dim cb As CheckBox = ctrl
                        If cb.Name = cbname Then
                            ' The integer converts to Boolean, so any nonzero value checks the
                            ' box, and the CheckedChanged handler then enables that schedule's
                            ' pickers.
                            cb.Checked = scheduleUse
                        End If
                    ElseIf TypeOf ctrl Is DateTimePicker Then
                        Dim dtp As DateTimePicker = ctrl

                        If dtp.Name = dtpstart Then
                            dtp.Value = "2015-01-01 " + starttime
                        ElseIf dtp.Name = dtpend Then
                            dtp.Value = "2015-01-01 " + endtime
                        End If
                    End If
                Next
            Next
        End Using

        '---------------------------------------------------------------------------------------

        ' 보고서 제목
        Dim reportTitleCount As Integer = 0

        query = "SELECT CONFIGID, CONFIGVALUE FROM TBCONFIG WHERE CONFIGID LIKE 'REPORTTITLE_%'"
        Using dt As DataTable = msa.GetDataTable(query, Nothing, Nothing)
            For Each row As DataRow In dt.Rows
                ' The prefix is removed and Val drops leading zeros, so REPORTTITLE_007 gives 7,
                ' which matches tbRptTitle7. The save code writes the number back padded to three
                ' digits.
                Dim reporttitleNo As String = Val(row(0).ToString.Replace("REPORTTITLE_", "") + "")
                Dim reporttitleText As String = row(1) & ""

                For Each ctrl In Panel1.Controls
                    If TypeOf ctrl Is TextBox Then
                        Dim tb As TextBox = ctrl

                        If tb.Name = String.Format("tbRptTitle{0}", reporttitleNo) Then
                            tb.Text = reporttitleText
                            ' Only titles that found a textbox are counted, and Exit For stops the
                            ' search after the first match.
                            reportTitleCount += 1
                            Exit For
                        End If
                    End If
                Next
            Next
        End Using

        ' No loaded titles means the titles are not in use, so RadioButton1 disables the title
        ' panel through its change handler.
        If reportTitleCount = 0 Then
            RadioButton1.Checked = True
        Else
            RadioButton2.Checked = True
        End If



    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        '------------------------------------------------------
        ' 권한을 체크한다.
        If Not pUserGrant.Grant_Save Then
            MsgBox("권한이 없습니다.", MsgBoxStyle.Exclamation, "알림")
            Exit Sub
        End If

        Dim msa As New CLibrary.MSACCESS(DB_FILE, "<DB_PASSWORD>")

        Dim query As String = ""

        Dim reportTimeStart As String
        Dim reportTimeEnd As String

        reportTimeStart = Format(DateTimePicker1.Value, "HH:mm:ss")
        reportTimeEnd = Format(DateTimePicker2.Value, "HH:mm:ss")

        ' An UPDATE changes only rows that already exist, so this key must already be in TBCONFIG
        ' for the value to be stored.
        query = String.Format("UPDATE TBCONFIG SET CONFIGVALUE = '{0}' WHERE CONFIGID = 'REPORT_TIME_START'", reportTimeStart)
        msa.ExecuteSQL(query, Nothing, Nothing)
        query = String.Format("UPDATE TBCONFIG SET CONFIGVALUE = '{0}' WHERE CONFIGID = 'REPORT_TIME_END'", reportTimeEnd)
        msa.ExecuteSQL(query, Nothing, Nothing)

        '--------------------------------------------------------
        ' 보고서 출력 양식
        Dim reportForm As Integer = 2
        If RadioButton3.Checked Then
            reportForm = 1
        End If
        ' The INSERT creates the REPORT_FORM row when it has never been stored, and the UPDATE
        ' that follows sets the value when the row was already there.
        query = String.Format("INSERT INTO TBCONFIG (CONFIGID, CONFIGVALUE) VALUES ('REPORT_FORM', '{0}')", reportForm)
        msa.ExecuteSQL(query, Nothing, Nothing)
        query = String.Format("UPDATE TBCONFIG SET CONFIGVALUE = '{0}' WHERE CONFIGID = 'REPORT_FORM'", reportForm)
        msa.ExecuteSQL(query, Nothing, Nothing)
        '--------------------------------------------------------
        Dim confirmCount As Integer = 0
        ' Reverses the load mapping from count to index. With no selection (-1) the count stays 0.
        If ComboBox1.SelectedIndex = 0 Then
            confirmCount = 0
        ElseIf ComboBox1.SelectedIndex = 1 Then
            confirmCount = 2
        ElseIf ComboBox1.SelectedIndex = 2 Then
            confirmCount = 3
        ElseIf ComboBox1.SelectedIndex = 3 Then
            confirmCount = 4
        End If
        query = String.Format("UPDATE TBCONFIG SET CONFIGVALUE = '{0}' WHERE CONFIGID = 'CONFIRM_COUNT'", confirmCount)
        msa.ExecuteSQL(query, Nothing, Nothing)
        ' Single quotes are doubled so the text stays inside the SQL string literal; for example
        ' O'Neil is written as O''Neil.
        query = String.Format("UPDATE TBCONFIG SET CONFIGVALUE = '{0}' WHERE CONFIGID = 'CONFIRM_TITLE_1'", TextBox1.Text.Replace("'", "''"))
        msa.ExecuteSQL(query, Nothing, Nothing)
        query = String.Format("UPDATE TBCONFIG SET CONFIGVALUE = '{0}' WHERE CONFIGID = 'CONFIRM_TITLE_2'", TextBox2.Text.Replace("'", "''"))
        msa.ExecuteSQL(query, Nothing, Nothing)
        query = String.Format("UPDATE TBCONFIG SET CONFIGVALUE = '{0}' WHERE CONFIGID = 'CONFIRM_TITLE_3'", TextBox3.Text.Replace("'", "''"))
        msa.ExecuteSQL(query, Nothing, Nothing)
        query = String.Format("UPDATE TBCONFIG SET CONFIGVALUE = '{0}' WHERE CONFIGID = 'CONFIRM_TITLE_4'", TextBox4.Text.Replace("'", "''"))
        msa.ExecuteSQL(query, Nothing, Nothing)

        '-----------------------------------
        ' 스케줄
        For i As Integer = 1 To 12
            Dim cbname As String = String.Format("cbSehedule{0}", i)
            Dim dtpstart As String = String.Format("dtpStart{0}", i)
            Dim dtpend As String = String.Format("dtpEnd{0}", i)

            ' These defaults are written when no matching control is found: the schedule is saved
            ' as unused with empty times.
            Dim useSchedule As Integer = 0
            Dim ScheduleStartTime As String = ""
            Dim ScheduleEndTime As String = ""

            For Each ctrl In TabPage2.Controls
                If TypeOf ctrl Is CheckBox Then
                    Dim cb As CheckBox = ctrl

                    If cb.Name = cbname Then
                        If cb.Checked Then
                            useSchedule = 1
                        End If
                    End If
                ElseIf TypeOf ctrl Is DateTimePicker Then
                    Dim dtp As DateTimePicker = ctrl

                    If dtp.Name = dtpstart Then
                        ScheduleStartTime = Format(dtp.Value, "HH:mm:ss")
                    ElseIf dtp.Name = dtpend Then
                        ScheduleEndTime = Format(dtp.Value, "HH:mm:ss")
                    End If
                End If
            Next

            ' Placeholder {0} is the schedule number and is used only in the WHERE clause; {1} to
            ' {3} carry the use flag and the two times.
            query = String.Format("update tbPatrolSchedule set ScheduleUsed = {1}, StartTime = '{2}', EndTime = '{3}' where ScheduleNo = {0}", i, useSchedule, ScheduleStartTime, ScheduleEndTime)
            msa.ExecuteSQL(query, Nothing, Nothing)

        Next

        InitPatrolSchedule()
        '-----------------------------------
        ' 제목설정
        query = "DELETE FROM TBCONFIG WHERE CONFIGID LIKE 'REPORTTITLE_%'"
        msa.ExecuteSQL(query, Nothing, Nothing)
        If RadioButton2.Checked Then
            For Each ctrl In Panel1.Controls
                If TypeOf ctrl Is TextBox Then
                    Dim tb As TextBox = ctrl

                    ' The number comes from the textbox name and is padded to three digits, e.g.
                    ' tbRptTitle7 is stored as REPORTTITLE_007.
                    Dim rptTitleNo As Integer = Val(tb.Name.ToString.Replace("tbRptTitle", "") + "")
                    Dim rptTitleText As String = tb.Text + ""

                    ' Blank boxes are skipped, so only filled titles get a row and count toward
                    ' RadioButton2 on the next load.
                    If rptTitleText <> "" Then
                        query = String.Format("INSERT INTO TBCONFIG (CONFIGID, CONFIGVALUE) VALUES ('REPORTTITLE_{0}', '{1}')", rptTitleNo.ToString("000"), rptTitleText.Replace("'", "''"))
                        msa.ExecuteSQL(query, Nothing, Nothing)
                    End If
                End If
            Next
        End If

        MsgBox("설정이 저장되었습니다.", MsgBoxStyle.Information, "알림")

        Me.Close()
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' Hidden boxes are also cleared, so the save writes empty titles for approval slots that
        ' are not in use. TextBox11 to TextBox14 are shown or hidden in step with TextBox1 to
        ' TextBox4.
        If ComboBox1.SelectedIndex = 0 Then
            TextBox1.Text = ""
            TextBox1.Visible = False
            TextBox2.Text = ""
            TextBox2.Visible = False
            TextBox3.Text = ""
            TextBox3.Visible = False
            TextBox4.Text = ""
            TextBox4.Visible = False

            TextBox11.Visible = False
            TextBox12.Visible = False
            TextBox13.Visible = False
            TextBox14.Visible = False
        ElseIf ComboBox1.SelectedIndex = 1 Then
            TextBox1.Visible = True
            TextBox2.Visible = True
            TextBox3.Text = ""
            TextBox3.Visible = False
            TextBox4.Text = ""
            TextBox4.Visible = False

            TextBox11.Visible = True
            TextBox12.Visible = True
            TextBox13.Visible = False
            TextBox14.Visible = False
        ElseIf ComboBox1.SelectedIndex = 2 Then
            TextBox1.Visible = True
            TextBox2.Visible = True
            TextBox3.Visible = True
            TextBox4.Text = ""
            TextBox4.Visible = False

            TextBox11.Visible = True
            TextBox12.Visible = True
            TextBox13.Visible = True
            TextBox14.Visible = False
        ElseIf ComboBox1.SelectedIndex = 3 Then
            TextBox1.Visible = True
            TextBox2.Visible = True
            TextBox3.Visible = True
            TextBox4.Visible = True

            TextBox11.Visible = True
            TextBox12.Visible = True
            TextBox13.Visible = True
            TextBox14.Visible = True
        End If
    End Sub

    Private Sub cbSehedule_CheckedChanged(sender As Object, e As EventArgs) Handles _
        cbSehedule1.CheckedChanged, cbSehedule2.CheckedChanged, cbSehedule3.CheckedChanged, _
        cbSehedule4.CheckedChanged, cbSehedule5.CheckedChanged, cbSehedule6.CheckedChanged, _
        cbSehedule7.CheckedChanged, cbSehedule8.CheckedChanged, cbSehedule9.CheckedChanged, _
        cbSehedule10.CheckedChanged, cbSehedule11.CheckedChanged, cbSehedule12.CheckedChanged

        ' One handler serves all twelve schedule checkboxes, so the sender tells which schedule
        ' changed.
        Dim cb As CheckBox = sender

        ' The schedule number is read back from the checkbox name, e.g. cbSehedule10 gives 10,
        ' which names dtpStart10 and dtpEnd10.
        Dim scheduleNo As Integer = Val(cb.Name.ToString.Replace("cbSehedule", ""))
        Dim dtpstart As String = String.Format("dtpStart{0}", scheduleNo)
        Dim dtpend As String = String.Format("dtpEnd{0}", scheduleNo)

        For Each ctrl In TabPage2.Controls
            If TypeOf ctrl Is DateTimePicker Then
                Dim dtp As DateTimePicker = ctrl

                If dtp.Name = dtpstart Then
                    dtp.Enabled = cb.Checked
                ElseIf dtp.Name = dtpend Then
                    dtp.Enabled = cb.Checked
                End If
            End If
        Next
    End Sub

    Private Sub RadioButton1_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton1.CheckedChanged
        ' When titles are not in use, the title panel is disabled and its two labels are hidden;
        ' choosing the other option enables and shows them again.
        If RadioButton1.Checked Then
            Panel1.Enabled = False
            Label16.Visible = False
            Label17.Visible = False
        Else
            Panel1.Enabled = True
            Label16.Visible = True
            Label17.Visible = True
        End If
    End Sub


End Class
