''' <summary>
''' Collects a business's registration and contact details for a remote data backup service,
''' validates them and writes them to the local Access database. Clicking the submit button calls
''' ServiceRequest, which passes each input through FieldCheck, stops at the first missing required
''' field, then rewrites the NORLEREL_BACKUP_ config keys and the TBCOMPANY table. ConfigSave is
''' shared between ServiceRequest and the FormClosing handler: the form refuses to close until a
''' save sets it, and UpdateFlag is set at the same moment. The two radio buttons enable or disable
''' the submit button.
''' </summary>
Public Class f설정_원격데이터백업
    Property UpdateFlag As Boolean = False
    ''' <summary>
    ''' Public backing field of ConfigSave, so callers can set it either directly or through the
    ''' property. While it is False the form cannot close.
    ''' </summary>
    Public _ConfigSave As Boolean = False

    Public Property ConfigSave As Boolean
        Get
            Return _ConfigSave
        End Get
        Set(value As Boolean)
            _ConfigSave = value
        End Set
    End Property

    Private Sub f설정_원격데이터백업_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' Cancels every close request, including the title-bar button, until ServiceRequest
        ' completes a save or outside code sets ConfigSave to True.
        If ConfigSave = False Then
            e.Cancel = True
        End If
    End Sub

    Private Sub f설정_원격데이터백업_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Preselects the first site entry, so the site-name check in ServiceRequest passes unless
        ' the user clears the combo text.
        cbSiteName.SelectedIndex = 0
    End Sub

    Private Sub btnRemoteBackup_Click(sender As Object, e As EventArgs) Handles btnRemoteBackup.Click
        ServiceRequest()
    End Sub

    Private Function FieldCheck(szSrc) As String
        ' Concatenating with an empty string turns Nothing into "" before Replace runs. The ASCII
        ' characters =, ', {, } and ; are swapped for full-width forms or a backtick, so a name
        ' typed as O'Neil is stored as O`Neil and no single quote reaches the quoted SQL literals
        ' built in ServiceRequest.
        Return (szSrc & "").Replace("=", "＝").Replace("'", "`").Replace("{", "｛").Replace("}", "｝").Replace(";", "；")
    End Function

    Private Sub ServiceRequest()
        ' The hyphens are always present, so blank boxes give "--". The emptiness check below
        ' strips them.
        Dim companyNo As String = String.Format("{0}-{1}-{2}", FieldCheck(tbCompanyNo1.Text), FieldCheck(tbCompanyNo2.Text), FieldCheck(tbCompanyNo3.Text))
        Dim companyName As String = FieldCheck(tbCompanyName.Text)
        Dim president As String = FieldCheck(tbPresident.Text)
        Dim siteName As String = FieldCheck(cbSiteName.Text)
        Dim address1 As String = FieldCheck(tbAddress1.Text)
        Dim address2 As String = FieldCheck(tbAddress2.Text)
        Dim phone1 As String = String.Format("{0}-{1}-{2}", FieldCheck(tbPhone1_1.Text), FieldCheck(tbPhone1_2.Text), FieldCheck(tbPhone1_3.Text))
        Dim phone2 As String = FieldCheck(tbPhone2.Text)
        Dim charge As String = FieldCheck(tbChargeName.Text)
        Dim chargeTel As String = String.Format("{0}-{1}-{2}", FieldCheck(tbChargeTel1.Text), FieldCheck(tbChargeTel2.Text), FieldCheck(tbChargeTel3.Text))
        Dim chargeEmail As String = FieldCheck(tbChargeEMail.Text)
        Dim sProduct As String = String.Format("{0} - {1}", My.Application.Info.AssemblyName, My.Application.Info.Version.ToString)

        ' Checks run in field order and stop at the first failure, moving focus to that control.
        ' Address2 and phone2 are never checked. Spaces are stripped too, so boxes holding only
        ' spaces fail, while one filled box such as "02" passes as "02--".
        If companyNo.Replace("-", "").Replace(" ", "") = "" Then
            MsgBox("사업자등록번호가 입력되지 않았습니다.", MsgBoxStyle.Exclamation, "알림")
            tbCompanyNo1.Focus()
            Exit Sub
        End If
        If companyName = "" Then
            MsgBox("사업자상호가 입력되지 않았습니다.", MsgBoxStyle.Exclamation, "알림")
            tbCompanyName.Focus()
            Exit Sub
        End If
        If president = "" Then
            MsgBox("대표자명이 입력되지 않았습니다", MsgBoxStyle.Exclamation, "알림")
            tbPresident.Focus()
            Exit Sub
        End If
        If siteName = "" Then
            MsgBox("사업장 구분이 입력되지 않았습니다.", MsgBoxStyle.Exclamation, "알림")
            cbSiteName.Focus()
            Exit Sub
        End If
        If address1 = "" Then
            MsgBox("주소가 입력되지 않았습니다.", MsgBoxStyle.Exclamation, "알림")
            tbAddress1.Focus()
            Exit Sub
        End If
        If phone1.Replace("-", "").Replace(" ", "") = "" Then
            MsgBox("전화번호가 입력되지 않았습니다.", MsgBoxStyle.Exclamation, "알림")
            tbPhone1_1.Focus()
            Exit Sub
        End If
        If charge = "" Then
            MsgBox("담당자가 입력되지 않았습니다.", MsgBoxStyle.Exclamation, "알림")
            tbChargeName.Focus()
            Exit Sub
        End If
        If chargeTel.Replace("-", "").Replace(" ", "") = "" Then
            MsgBox("담당자 연락처가 입력되지 않았습니다.", MsgBoxStyle.Exclamation, "알림")
            tbChargeTel1.Focus()
            Exit Sub
        End If
        If chargeEmail = "" Then
            MsgBox("담당자 이메일이 입력되지 않았습니다.", MsgBoxStyle.Exclamation, "알림")
            tbChargeEMail.Focus()
            Exit Sub
        End If
        ' Consent is tested here as well as through the button's Enabled state, so nothing is
        ' written unless RadioButton1 is checked at the moment of submission.
        If RadioButton1.Checked = False Then
            MsgBox("데이터 백업 서비스에 [동의]하지 않으셨습니다.", MsgBoxStyle.Exclamation, "알림")
            Exit Sub
        End If

        ' save data
        Dim db As New CLibrary.MSACCESS(modVariant.DB_FILE, "DB_PASSWORD_PLACEHOLDER")
        Dim query As String = ""


        ' Clearing every NORLEREL_BACKUP_ row first makes a repeated save replace the keys rather
        ' than add to them.
        query = "DELETE FROM tbConfig WHERE ConfigID LIKE 'NORLEREL_BACKUP_%'"
        db.ExecuteSQL(query)
        ' SITEID is always stored as 0 and RUN as 1. String.Format puts both inside quotes, so
        ' every config value is written as text.
        query = String.Format("INSERT INTO tbConfig (ConfigID, ConfigValue) VALUES ('NORLEREL_BACKUP_SITEID', '{0}')", 0)
        db.ExecuteSQL(query)
        query = String.Format("INSERT INTO tbConfig (ConfigID, ConfigValue) VALUES ('NORLEREL_BACKUP_RUN', '{0}')", 1)
        db.ExecuteSQL(query)
        query = String.Format("INSERT INTO tbConfig (ConfigID, ConfigValue) VALUES ('NORLEREL_BACKUP_COMPANYNO', '{0}')", companyNo)
        db.ExecuteSQL(query)
        query = String.Format("INSERT INTO tbConfig (ConfigID, ConfigValue) VALUES ('NORLEREL_BACKUP_COMPANYNAME', '{0}')", companyName)
        db.ExecuteSQL(query)
        query = String.Format("INSERT INTO tbConfig (ConfigID, ConfigValue) VALUES ('NORLEREL_BACKUP_PRESIDENT', '{0}')", president)
        db.ExecuteSQL(query)
        query = String.Format("INSERT INTO tbConfig (ConfigID, ConfigValue) VALUES ('NORLEREL_BACKUP_SITENAME', '{0}')", siteName)
        db.ExecuteSQL(query)
        query = String.Format("INSERT INTO tbConfig (ConfigID, ConfigValue) VALUES ('NORLEREL_BACKUP_ADDRESS1', '{0}')", address1)
        db.ExecuteSQL(query)
        query = String.Format("INSERT INTO tbConfig (ConfigID, ConfigValue) VALUES ('NORLEREL_BACKUP_ADDRESS2', '{0}')", address2)
        db.ExecuteSQL(query)
        query = String.Format("INSERT INTO tbConfig (ConfigID, ConfigValue) VALUES ('NORLEREL_BACKUP_TEL1', '{0}')", phone1)
        db.ExecuteSQL(query)
        query = String.Format("INSERT INTO tbConfig (ConfigID, ConfigValue) VALUES ('NORLEREL_BACKUP_TEL2', '{0}')", phone2)
        db.ExecuteSQL(query)
        query = String.Format("INSERT INTO tbConfig (ConfigID, ConfigValue) VALUES ('NORLEREL_BACKUP_CHARGENAME', '{0}')", charge)
        db.ExecuteSQL(query)
        query = String.Format("INSERT INTO tbConfig (ConfigID, ConfigValue) VALUES ('NORLEREL_BACKUP_CHARGETEL', '{0}')", chargeTel)
        db.ExecuteSQL(query)
        query = String.Format("INSERT INTO tbConfig (ConfigID, ConfigValue) VALUES ('NORLEREL_BACKUP_CHARGEEMAIL', '{0}')", chargeEmail)
        db.ExecuteSQL(query)
        query = String.Format("INSERT INTO tbConfig (ConfigID, ConfigValue) VALUES ('NORLEREL_BACKUP_CHARGEEMAIL', '{0}')", chargeEmail)
        db.ExecuteSQL(query)
        ' REMOTE_BACKUP_CHECKED falls outside the NORLEREL_BACKUP_ pattern deleted above, so
        ' earlier rows with this ID survive. The UPDATE below then sets every such row, old and
        ' new, to 1.
        query = String.Format("INSERT INTO tbConfig (ConfigID, ConfigValue) VALUES ('REMOTE_BACKUP_CHECKED', '{0}')", 1)
        db.ExecuteSQL(query)

        query = String.Format("UPDATE TBCONFIG SET CONFIGVALUE = '{0}' WHERE CONFIGID = 'REMOTE_BACKUP_CHECKED'", 1)
        db.ExecuteSQL(query)

        ' Emptying TBCOMPANY first leaves only the row inserted below. That row is built from the
        ' same validated values, with the company number in COM_RESI and COM_PHOTO left empty.
        query = "DELETE FROM TBCOMPANY"
        db.ExecuteSQL(query)
        query = String.Format("INSERT INTO TBCOMPANY (COM_NM, COMPRSNT_NM, COM_RESI, COM_ADDR1, COM_ADDR2, COM_TEL1, COM_TEL2, COM_PHOTO) " &
                    "VALUES ('{0}', '{1}', '{2}', '{3}', '{4}', '{5}', '{6}', '{7}')", companyName, president, companyNo, address1, address2, phone1, phone2, "")
        db.ExecuteSQL(query)

        ' ConfigSave must be True before Close, or the FormClosing handler would cancel the close.
        ' UpdateFlag records that the stored settings were rewritten.
        ConfigSave = True
        UpdateFlag = True
        Me.Close()
    End Sub

    Private Sub RadioButton1_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton1.CheckedChanged
        ' Each handler acts only when its own button becomes checked, so together they set
        ' btnRemoteBackup.Enabled: agreeing enables submission.
        If RadioButton1.Checked Then
            btnRemoteBackup.Enabled = True
        End If
    End Sub

    Private Sub RadioButton2_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton2.CheckedChanged
        ' Choosing the other option disables submission. The handler for RadioButton1 re-enables
        ' it only when RadioButton1 is checked again.
        If RadioButton2.Checked Then
            btnRemoteBackup.Enabled = False
        End If
    End Sub
End Class
