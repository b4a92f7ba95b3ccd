<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class f설정_원격데이터백업
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f설정_원격데이터백업))
        Me.btnRemoteBackup = New System.Windows.Forms.Button()
        Me.tbChargeEMail = New System.Windows.Forms.TextBox()
        Me.tbChargeName = New System.Windows.Forms.TextBox()
        Me.tbCompanyName = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tbPresident = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.tbAddress1 = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.tbAddress2 = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.tbPhone2 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.cbSiteName = New System.Windows.Forms.ComboBox()
        Me.tbCompanyNo1 = New System.Windows.Forms.TextBox()
        Me.tbCompanyNo2 = New System.Windows.Forms.TextBox()
        Me.tbCompanyNo3 = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.tbPhone1_1 = New System.Windows.Forms.TextBox()
        Me.tbPhone1_2 = New System.Windows.Forms.TextBox()
        Me.tbPhone1_3 = New System.Windows.Forms.TextBox()
        Me.tbChargeTel1 = New System.Windows.Forms.TextBox()
        Me.tbChargeTel2 = New System.Windows.Forms.TextBox()
        Me.tbChargeTel3 = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'btnRemoteBackup
        '
        Me.btnRemoteBackup.Enabled = False
        Me.btnRemoteBackup.Location = New System.Drawing.Point(424, 547)
        Me.btnRemoteBackup.Name = "btnRemoteBackup"
        Me.btnRemoteBackup.Size = New System.Drawing.Size(100, 35)
        Me.btnRemoteBackup.TabIndex = 18
        Me.btnRemoteBackup.Text = "저장"
        Me.btnRemoteBackup.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnRemoteBackup.UseVisualStyleBackColor = True
        '
        'tbChargeEMail
        '
        Me.tbChargeEMail.Location = New System.Drawing.Point(89, 305)
        Me.tbChargeEMail.Name = "tbChargeEMail"
        Me.tbChargeEMail.Size = New System.Drawing.Size(193, 21)
        Me.tbChargeEMail.TabIndex = 14
        Me.tbChargeEMail.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbChargeName
        '
        Me.tbChargeName.Location = New System.Drawing.Point(89, 251)
        Me.tbChargeName.Name = "tbChargeName"
        Me.tbChargeName.Size = New System.Drawing.Size(193, 21)
        Me.tbChargeName.TabIndex = 10
        Me.tbChargeName.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbCompanyName
        '
        Me.tbCompanyName.Location = New System.Drawing.Point(89, 117)
        Me.tbCompanyName.Name = "tbCompanyName"
        Me.tbCompanyName.Size = New System.Drawing.Size(193, 21)
        Me.tbCompanyName.TabIndex = 3
        Me.tbCompanyName.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(34, 309)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(49, 12)
        Me.Label6.TabIndex = 45
        Me.Label6.Text = "이메일 :"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(34, 282)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(49, 12)
        Me.Label5.TabIndex = 46
        Me.Label5.Text = "핸드폰 :"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(34, 255)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(49, 12)
        Me.Label4.TabIndex = 47
        Me.Label4.Text = "담당자 :"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(10, 175)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(73, 12)
        Me.Label7.TabIndex = 43
        Me.Label7.Text = "사업장구분 :"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(10, 94)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(73, 12)
        Me.Label8.TabIndex = 44
        Me.Label8.Text = "사업자번호 :"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(46, 121)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(37, 12)
        Me.Label9.TabIndex = 42
        Me.Label9.Text = "상호 :"
        '
        'TextBox1
        '
        Me.TextBox1.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.TextBox1.ForeColor = System.Drawing.Color.Gray
        Me.TextBox1.Location = New System.Drawing.Point(12, 359)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox1.Size = New System.Drawing.Size(512, 181)
        Me.TextBox1.TabIndex = 17
        Me.TextBox1.TabStop = False
        Me.TextBox1.Text = resources.GetString("TextBox1.Text")
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Location = New System.Drawing.Point(182, 337)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton1.TabIndex = 15
        Me.RadioButton1.Text = "동의"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Checked = True
        Me.RadioButton2.Location = New System.Drawing.Point(253, 337)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(71, 16)
        Me.RadioButton2.TabIndex = 16
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "동의안함"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(22, 148)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(61, 12)
        Me.Label2.TabIndex = 43
        Me.Label2.Text = "대표자명 :"
        '
        'tbPresident
        '
        Me.tbPresident.Location = New System.Drawing.Point(89, 144)
        Me.tbPresident.Name = "tbPresident"
        Me.tbPresident.Size = New System.Drawing.Size(193, 21)
        Me.tbPresident.TabIndex = 4
        Me.tbPresident.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(46, 201)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(37, 12)
        Me.Label3.TabIndex = 43
        Me.Label3.Text = "주소 :"
        '
        'tbAddress1
        '
        Me.tbAddress1.Location = New System.Drawing.Point(89, 197)
        Me.tbAddress1.Name = "tbAddress1"
        Me.tbAddress1.Size = New System.Drawing.Size(435, 21)
        Me.tbAddress1.TabIndex = 6
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(27, 564)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(43, 12)
        Me.Label10.TabIndex = 43
        Me.Label10.Text = "주소2 :"
        Me.Label10.Visible = False
        '
        'tbAddress2
        '
        Me.tbAddress2.Location = New System.Drawing.Point(76, 560)
        Me.tbAddress2.Name = "tbAddress2"
        Me.tbAddress2.Size = New System.Drawing.Size(99, 21)
        Me.tbAddress2.TabIndex = 5
        Me.tbAddress2.Visible = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(22, 228)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(61, 12)
        Me.Label11.TabIndex = 46
        Me.Label11.Text = "전화번호 :"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(192, 564)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(55, 12)
        Me.Label12.TabIndex = 46
        Me.Label12.Text = "연락처2 :"
        Me.Label12.Visible = False
        '
        'tbPhone2
        '
        Me.tbPhone2.Location = New System.Drawing.Point(253, 560)
        Me.tbPhone2.Name = "tbPhone2"
        Me.tbPhone2.Size = New System.Drawing.Size(93, 21)
        Me.tbPhone2.TabIndex = 7
        Me.tbPhone2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.tbPhone2.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("굴림", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(12, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(438, 16)
        Me.Label1.TabIndex = 49
        Me.Label1.Text = "* 아래 항목은 코파스 순찰관리 프로그램의 성능개선 및 "
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("굴림", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Red
        Me.Label13.Location = New System.Drawing.Point(26, 35)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(498, 16)
        Me.Label13.TabIndex = 49
        Me.Label13.Text = "서비스 품질 향상을 위하여 필수로 입력되어야 하는 항목입니다."
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("굴림", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Red
        Me.Label14.Location = New System.Drawing.Point(26, 57)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(424, 16)
        Me.Label14.TabIndex = 49
        Me.Label14.Text = "반드시 모든 항목을 정확하게 입력해 주시기 바랍니다." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'cbSiteName
        '
        Me.cbSiteName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSiteName.FormattingEnabled = True
        Me.cbSiteName.Items.AddRange(New Object() {"본사", "지사"})
        Me.cbSiteName.Location = New System.Drawing.Point(89, 171)
        Me.cbSiteName.Name = "cbSiteName"
        Me.cbSiteName.Size = New System.Drawing.Size(193, 20)
        Me.cbSiteName.TabIndex = 5
        '
        'tbCompanyNo1
        '
        Me.tbCompanyNo1.Location = New System.Drawing.Point(89, 90)
        Me.tbCompanyNo1.MaxLength = 3
        Me.tbCompanyNo1.Name = "tbCompanyNo1"
        Me.tbCompanyNo1.Size = New System.Drawing.Size(38, 21)
        Me.tbCompanyNo1.TabIndex = 0
        Me.tbCompanyNo1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbCompanyNo2
        '
        Me.tbCompanyNo2.Location = New System.Drawing.Point(150, 90)
        Me.tbCompanyNo2.MaxLength = 2
        Me.tbCompanyNo2.Name = "tbCompanyNo2"
        Me.tbCompanyNo2.Size = New System.Drawing.Size(35, 21)
        Me.tbCompanyNo2.TabIndex = 1
        Me.tbCompanyNo2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbCompanyNo3
        '
        Me.tbCompanyNo3.Location = New System.Drawing.Point(208, 90)
        Me.tbCompanyNo3.MaxLength = 5
        Me.tbCompanyNo3.Name = "tbCompanyNo3"
        Me.tbCompanyNo3.Size = New System.Drawing.Size(74, 21)
        Me.tbCompanyNo3.TabIndex = 2
        Me.tbCompanyNo3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(133, 94)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(11, 12)
        Me.Label15.TabIndex = 44
        Me.Label15.Text = "-"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(191, 94)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(11, 12)
        Me.Label16.TabIndex = 44
        Me.Label16.Text = "-"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(133, 228)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(11, 12)
        Me.Label17.TabIndex = 44
        Me.Label17.Text = "-"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(191, 228)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(11, 12)
        Me.Label18.TabIndex = 44
        Me.Label18.Text = "-"
        '
        'tbPhone1_1
        '
        Me.tbPhone1_1.Location = New System.Drawing.Point(89, 224)
        Me.tbPhone1_1.MaxLength = 3
        Me.tbPhone1_1.Name = "tbPhone1_1"
        Me.tbPhone1_1.Size = New System.Drawing.Size(38, 21)
        Me.tbPhone1_1.TabIndex = 7
        Me.tbPhone1_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbPhone1_2
        '
        Me.tbPhone1_2.Location = New System.Drawing.Point(150, 224)
        Me.tbPhone1_2.MaxLength = 4
        Me.tbPhone1_2.Name = "tbPhone1_2"
        Me.tbPhone1_2.Size = New System.Drawing.Size(35, 21)
        Me.tbPhone1_2.TabIndex = 8
        Me.tbPhone1_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbPhone1_3
        '
        Me.tbPhone1_3.Location = New System.Drawing.Point(208, 224)
        Me.tbPhone1_3.MaxLength = 4
        Me.tbPhone1_3.Name = "tbPhone1_3"
        Me.tbPhone1_3.Size = New System.Drawing.Size(74, 21)
        Me.tbPhone1_3.TabIndex = 9
        Me.tbPhone1_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbChargeTel1
        '
        Me.tbChargeTel1.Location = New System.Drawing.Point(89, 278)
        Me.tbChargeTel1.MaxLength = 3
        Me.tbChargeTel1.Name = "tbChargeTel1"
        Me.tbChargeTel1.Size = New System.Drawing.Size(38, 21)
        Me.tbChargeTel1.TabIndex = 11
        Me.tbChargeTel1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbChargeTel2
        '
        Me.tbChargeTel2.Location = New System.Drawing.Point(150, 278)
        Me.tbChargeTel2.MaxLength = 4
        Me.tbChargeTel2.Name = "tbChargeTel2"
        Me.tbChargeTel2.Size = New System.Drawing.Size(35, 21)
        Me.tbChargeTel2.TabIndex = 12
        Me.tbChargeTel2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbChargeTel3
        '
        Me.tbChargeTel3.Location = New System.Drawing.Point(208, 278)
        Me.tbChargeTel3.MaxLength = 4
        Me.tbChargeTel3.Name = "tbChargeTel3"
        Me.tbChargeTel3.Size = New System.Drawing.Size(74, 21)
        Me.tbChargeTel3.TabIndex = 13
        Me.tbChargeTel3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(133, 282)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(11, 12)
        Me.Label19.TabIndex = 44
        Me.Label19.Text = "-"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(191, 282)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(11, 12)
        Me.Label20.TabIndex = 44
        Me.Label20.Text = "-"
        '
        'f설정_원격데이터백업
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(539, 594)
        Me.Controls.Add(Me.cbSiteName)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.RadioButton2)
        Me.Controls.Add(Me.RadioButton1)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.tbChargeEMail)
        Me.Controls.Add(Me.tbPhone2)
        Me.Controls.Add(Me.tbChargeName)
        Me.Controls.Add(Me.tbAddress2)
        Me.Controls.Add(Me.tbAddress1)
        Me.Controls.Add(Me.tbPresident)
        Me.Controls.Add(Me.tbChargeTel3)
        Me.Controls.Add(Me.tbPhone1_3)
        Me.Controls.Add(Me.tbCompanyNo3)
        Me.Controls.Add(Me.tbChargeTel2)
        Me.Controls.Add(Me.tbPhone1_2)
        Me.Controls.Add(Me.tbCompanyNo2)
        Me.Controls.Add(Me.tbChargeTel1)
        Me.Controls.Add(Me.tbPhone1_1)
        Me.Controls.Add(Me.tbCompanyNo1)
        Me.Controls.Add(Me.tbCompanyName)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.btnRemoteBackup)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "f설정_원격데이터백업"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "데이터 백업 설정"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents btnRemoteBackup As Button
    Friend WithEvents tbChargeEMail As TextBox
    Friend WithEvents tbChargeName As TextBox
    Friend WithEvents tbCompanyName As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents RadioButton1 As RadioButton
    Friend WithEvents RadioButton2 As RadioButton
    Friend WithEvents Label2 As Label
    Friend WithEvents tbPresident As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents tbAddress1 As TextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents tbAddress2 As TextBox
    Friend WithEvents Label11 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents tbPhone2 As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents cbSiteName As ComboBox
    Friend WithEvents tbCompanyNo1 As TextBox
    Friend WithEvents tbCompanyNo2 As TextBox
    Friend WithEvents tbCompanyNo3 As TextBox
    Friend WithEvents Label15 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents tbPhone1_1 As TextBox
    Friend WithEvents tbPhone1_2 As TextBox
    Friend WithEvents tbPhone1_3 As TextBox
    Friend WithEvents tbChargeTel1 As TextBox
    Friend WithEvents tbChargeTel2 As TextBox
    Friend WithEvents tbChargeTel3 As TextBox
    Friend WithEvents Label19 As Label
    Friend WithEvents Label20 As Label
End Class
