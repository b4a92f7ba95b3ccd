<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f보고서설정
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DateTimePicker2 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.dtpStart1 = New System.Windows.Forms.DateTimePicker()
        Me.dtpEnd1 = New System.Windows.Forms.DateTimePicker()
        Me.dtpStart2 = New System.Windows.Forms.DateTimePicker()
        Me.dtpEnd2 = New System.Windows.Forms.DateTimePicker()
        Me.dtpStart3 = New System.Windows.Forms.DateTimePicker()
        Me.dtpEnd3 = New System.Windows.Forms.DateTimePicker()
        Me.dtpStart4 = New System.Windows.Forms.DateTimePicker()
        Me.dtpEnd4 = New System.Windows.Forms.DateTimePicker()
        Me.dtpStart5 = New System.Windows.Forms.DateTimePicker()
        Me.dtpEnd5 = New System.Windows.Forms.DateTimePicker()
        Me.dtpStart6 = New System.Windows.Forms.DateTimePicker()
        Me.dtpEnd6 = New System.Windows.Forms.DateTimePicker()
        Me.dtpStart7 = New System.Windows.Forms.DateTimePicker()
        Me.dtpEnd7 = New System.Windows.Forms.DateTimePicker()
        Me.dtpStart8 = New System.Windows.Forms.DateTimePicker()
        Me.dtpEnd8 = New System.Windows.Forms.DateTimePicker()
        Me.dtpStart9 = New System.Windows.Forms.DateTimePicker()
        Me.dtpEnd9 = New System.Windows.Forms.DateTimePicker()
        Me.dtpStart10 = New System.Windows.Forms.DateTimePicker()
        Me.dtpEnd10 = New System.Windows.Forms.DateTimePicker()
        Me.dtpStart11 = New System.Windows.Forms.DateTimePicker()
        Me.dtpEnd11 = New System.Windows.Forms.DateTimePicker()
        Me.dtpStart12 = New System.Windows.Forms.DateTimePicker()
        Me.dtpEnd12 = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.cbSehedule1 = New System.Windows.Forms.CheckBox()
        Me.cbSehedule2 = New System.Windows.Forms.CheckBox()
        Me.cbSehedule3 = New System.Windows.Forms.CheckBox()
        Me.cbSehedule4 = New System.Windows.Forms.CheckBox()
        Me.cbSehedule5 = New System.Windows.Forms.CheckBox()
        Me.cbSehedule6 = New System.Windows.Forms.CheckBox()
        Me.cbSehedule7 = New System.Windows.Forms.CheckBox()
        Me.cbSehedule8 = New System.Windows.Forms.CheckBox()
        Me.cbSehedule9 = New System.Windows.Forms.CheckBox()
        Me.cbSehedule10 = New System.Windows.Forms.CheckBox()
        Me.cbSehedule11 = New System.Windows.Forms.CheckBox()
        Me.cbSehedule12 = New System.Windows.Forms.CheckBox()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabControl3 = New System.Windows.Forms.TabControl()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.tbRptTitle4 = New System.Windows.Forms.TextBox()
        Me.tbRptTitle6 = New System.Windows.Forms.TextBox()
        Me.tbRptTitle3 = New System.Windows.Forms.TextBox()
        Me.tbRptTitle5 = New System.Windows.Forms.TextBox()
        Me.tbRptTitle11 = New System.Windows.Forms.TextBox()
        Me.tbRptTitle7 = New System.Windows.Forms.TextBox()
        Me.lbRptTitle10 = New System.Windows.Forms.Label()
        Me.lbRptTitle11 = New System.Windows.Forms.Label()
        Me.tbRptTitle2 = New System.Windows.Forms.TextBox()
        Me.tbRptTitle1 = New System.Windows.Forms.TextBox()
        Me.lbRptTitle9 = New System.Windows.Forms.Label()
        Me.tbRptTitle8 = New System.Windows.Forms.TextBox()
        Me.lbRptTitle1 = New System.Windows.Forms.Label()
        Me.lbRptTitle8 = New System.Windows.Forms.Label()
        Me.lbRptTitle4 = New System.Windows.Forms.Label()
        Me.lbRptTitle3 = New System.Windows.Forms.Label()
        Me.tbRptTitle10 = New System.Windows.Forms.TextBox()
        Me.lbRptTitle7 = New System.Windows.Forms.Label()
        Me.lbRptTitle5 = New System.Windows.Forms.Label()
        Me.tbRptTitle9 = New System.Windows.Forms.TextBox()
        Me.lbRptTitle2 = New System.Windows.Forms.Label()
        Me.lbRptTitle6 = New System.Windows.Forms.Label()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.tbRptTitle12 = New System.Windows.Forms.TextBox()
        Me.GroupBox2.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabControl3.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnClose
        '
        Me.btnClose.Image = My.Resources.Resources.btnClose
        Me.btnClose.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnClose.Location = New System.Drawing.Point(899, 561)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(100, 35)
        Me.btnClose.TabIndex = 10
        Me.btnClose.Text = " 닫기"
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Image = My.Resources.Resources.btnSave
        Me.btnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSave.Location = New System.Drawing.Point(793, 561)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(100, 35)
        Me.btnSave.TabIndex = 9
        Me.btnSave.Text = " 저장"
        Me.btnSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(13, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(61, 12)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "검색시간 :"
        '
        'DateTimePicker2
        '
        Me.DateTimePicker2.CustomFormat = "  HH:mm:ss"
        Me.DateTimePicker2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker2.Location = New System.Drawing.Point(185, 14)
        Me.DateTimePicker2.Name = "DateTimePicker2"
        Me.DateTimePicker2.ShowUpDown = True
        Me.DateTimePicker2.Size = New System.Drawing.Size(82, 21)
        Me.DateTimePicker2.TabIndex = 19
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.CustomFormat = "  HH:mm:ss"
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker1.Location = New System.Drawing.Point(80, 14)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.ShowUpDown = True
        Me.DateTimePicker1.Size = New System.Drawing.Size(82, 21)
        Me.DateTimePicker1.TabIndex = 20
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(168, 18)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(11, 12)
        Me.Label11.TabIndex = 18
        Me.Label11.Text = "-"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(94, 23)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(82, 20)
        Me.ComboBox1.TabIndex = 24
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(256, 56)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(82, 21)
        Me.TextBox4.TabIndex = 23
        Me.TextBox4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(175, 56)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(82, 21)
        Me.TextBox3.TabIndex = 23
        Me.TextBox3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(94, 56)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(82, 21)
        Me.TextBox2.TabIndex = 23
        Me.TextBox2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(13, 56)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(82, 21)
        Me.TextBox1.TabIndex = 23
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(11, 26)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(77, 12)
        Me.Label2.TabIndex = 21
        Me.Label2.Text = "결재란 갯수 :"
        '
        'TextBox14
        '
        Me.TextBox14.BackColor = System.Drawing.Color.White
        Me.TextBox14.Location = New System.Drawing.Point(256, 76)
        Me.TextBox14.MaxLength = 1
        Me.TextBox14.Multiline = True
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.ReadOnly = True
        Me.TextBox14.Size = New System.Drawing.Size(82, 67)
        Me.TextBox14.TabIndex = 27
        Me.TextBox14.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox13
        '
        Me.TextBox13.BackColor = System.Drawing.Color.White
        Me.TextBox13.Location = New System.Drawing.Point(175, 76)
        Me.TextBox13.MaxLength = 1
        Me.TextBox13.Multiline = True
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.ReadOnly = True
        Me.TextBox13.Size = New System.Drawing.Size(82, 67)
        Me.TextBox13.TabIndex = 28
        Me.TextBox13.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox12
        '
        Me.TextBox12.BackColor = System.Drawing.Color.White
        Me.TextBox12.Location = New System.Drawing.Point(94, 76)
        Me.TextBox12.MaxLength = 1
        Me.TextBox12.Multiline = True
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.ReadOnly = True
        Me.TextBox12.Size = New System.Drawing.Size(82, 67)
        Me.TextBox12.TabIndex = 25
        Me.TextBox12.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox11
        '
        Me.TextBox11.BackColor = System.Drawing.Color.White
        Me.TextBox11.Location = New System.Drawing.Point(13, 76)
        Me.TextBox11.MaxLength = 1
        Me.TextBox11.Multiline = True
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.ReadOnly = True
        Me.TextBox11.Size = New System.Drawing.Size(82, 67)
        Me.TextBox11.TabIndex = 26
        Me.TextBox11.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.ComboBox1)
        Me.GroupBox2.Controls.Add(Me.TextBox14)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.TextBox13)
        Me.GroupBox2.Controls.Add(Me.TextBox1)
        Me.GroupBox2.Controls.Add(Me.TextBox12)
        Me.GroupBox2.Controls.Add(Me.TextBox2)
        Me.GroupBox2.Controls.Add(Me.TextBox11)
        Me.GroupBox2.Controls.Add(Me.TextBox3)
        Me.GroupBox2.Controls.Add(Me.TextBox4)
        Me.GroupBox2.Location = New System.Drawing.Point(15, 73)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(353, 156)
        Me.GroupBox2.TabIndex = 29
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = " 결재란 정보 "
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Location = New System.Drawing.Point(12, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(392, 263)
        Me.TabControl1.TabIndex = 22
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.RadioButton4)
        Me.TabPage1.Controls.Add(Me.RadioButton3)
        Me.TabPage1.Controls.Add(Me.Label18)
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.DateTimePicker1)
        Me.TabPage1.Controls.Add(Me.DateTimePicker2)
        Me.TabPage1.Controls.Add(Me.Label11)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(384, 237)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "보고서"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Location = New System.Drawing.Point(139, 46)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(53, 16)
        Me.RadioButton4.TabIndex = 32
        Me.RadioButton4.TabStop = True
        Me.RadioButton4.Text = "양식2"
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Location = New System.Drawing.Point(80, 46)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(53, 16)
        Me.RadioButton3.TabIndex = 31
        Me.RadioButton3.TabStop = True
        Me.RadioButton3.Text = "양식1"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(13, 48)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(61, 12)
        Me.Label18.TabIndex = 30
        Me.Label18.Text = "출력양식 :"
        '
        'dtpStart1
        '
        Me.dtpStart1.CustomFormat = " HH:mm:ss"
        Me.dtpStart1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpStart1.Location = New System.Drawing.Point(89, 18)
        Me.dtpStart1.Name = "dtpStart1"
        Me.dtpStart1.ShowUpDown = True
        Me.dtpStart1.Size = New System.Drawing.Size(84, 21)
        Me.dtpStart1.TabIndex = 30
        '
        'dtpEnd1
        '
        Me.dtpEnd1.CustomFormat = " HH:mm:ss"
        Me.dtpEnd1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpEnd1.Location = New System.Drawing.Point(196, 18)
        Me.dtpEnd1.Name = "dtpEnd1"
        Me.dtpEnd1.ShowUpDown = True
        Me.dtpEnd1.Size = New System.Drawing.Size(84, 21)
        Me.dtpEnd1.TabIndex = 30
        '
        'dtpStart2
        '
        Me.dtpStart2.CustomFormat = " HH:mm:ss"
        Me.dtpStart2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpStart2.Location = New System.Drawing.Point(89, 54)
        Me.dtpStart2.Name = "dtpStart2"
        Me.dtpStart2.ShowUpDown = True
        Me.dtpStart2.Size = New System.Drawing.Size(84, 21)
        Me.dtpStart2.TabIndex = 30
        '
        'dtpEnd2
        '
        Me.dtpEnd2.CustomFormat = " HH:mm:ss"
        Me.dtpEnd2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpEnd2.Location = New System.Drawing.Point(196, 54)
        Me.dtpEnd2.Name = "dtpEnd2"
        Me.dtpEnd2.ShowUpDown = True
        Me.dtpEnd2.Size = New System.Drawing.Size(84, 21)
        Me.dtpEnd2.TabIndex = 30
        '
        'dtpStart3
        '
        Me.dtpStart3.CustomFormat = " HH:mm:ss"
        Me.dtpStart3.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpStart3.Location = New System.Drawing.Point(89, 90)
        Me.dtpStart3.Name = "dtpStart3"
        Me.dtpStart3.ShowUpDown = True
        Me.dtpStart3.Size = New System.Drawing.Size(84, 21)
        Me.dtpStart3.TabIndex = 30
        '
        'dtpEnd3
        '
        Me.dtpEnd3.CustomFormat = " HH:mm:ss"
        Me.dtpEnd3.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpEnd3.Location = New System.Drawing.Point(196, 90)
        Me.dtpEnd3.Name = "dtpEnd3"
        Me.dtpEnd3.ShowUpDown = True
        Me.dtpEnd3.Size = New System.Drawing.Size(84, 21)
        Me.dtpEnd3.TabIndex = 30
        '
        'dtpStart4
        '
        Me.dtpStart4.CustomFormat = " HH:mm:ss"
        Me.dtpStart4.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpStart4.Location = New System.Drawing.Point(89, 126)
        Me.dtpStart4.Name = "dtpStart4"
        Me.dtpStart4.ShowUpDown = True
        Me.dtpStart4.Size = New System.Drawing.Size(84, 21)
        Me.dtpStart4.TabIndex = 30
        '
        'dtpEnd4
        '
        Me.dtpEnd4.CustomFormat = " HH:mm:ss"
        Me.dtpEnd4.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpEnd4.Location = New System.Drawing.Point(196, 126)
        Me.dtpEnd4.Name = "dtpEnd4"
        Me.dtpEnd4.ShowUpDown = True
        Me.dtpEnd4.Size = New System.Drawing.Size(84, 21)
        Me.dtpEnd4.TabIndex = 30
        '
        'dtpStart5
        '
        Me.dtpStart5.CustomFormat = " HH:mm:ss"
        Me.dtpStart5.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpStart5.Location = New System.Drawing.Point(89, 162)
        Me.dtpStart5.Name = "dtpStart5"
        Me.dtpStart5.ShowUpDown = True
        Me.dtpStart5.Size = New System.Drawing.Size(84, 21)
        Me.dtpStart5.TabIndex = 30
        '
        'dtpEnd5
        '
        Me.dtpEnd5.CustomFormat = " HH:mm:ss"
        Me.dtpEnd5.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpEnd5.Location = New System.Drawing.Point(196, 162)
        Me.dtpEnd5.Name = "dtpEnd5"
        Me.dtpEnd5.ShowUpDown = True
        Me.dtpEnd5.Size = New System.Drawing.Size(84, 21)
        Me.dtpEnd5.TabIndex = 30
        '
        'dtpStart6
        '
        Me.dtpStart6.CustomFormat = " HH:mm:ss"
        Me.dtpStart6.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpStart6.Location = New System.Drawing.Point(89, 198)
        Me.dtpStart6.Name = "dtpStart6"
        Me.dtpStart6.ShowUpDown = True
        Me.dtpStart6.Size = New System.Drawing.Size(84, 21)
        Me.dtpStart6.TabIndex = 30
        '
        'dtpEnd6
        '
        Me.dtpEnd6.CustomFormat = " HH:mm:ss"
        Me.dtpEnd6.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpEnd6.Location = New System.Drawing.Point(196, 198)
        Me.dtpEnd6.Name = "dtpEnd6"
        Me.dtpEnd6.ShowUpDown = True
        Me.dtpEnd6.Size = New System.Drawing.Size(84, 21)
        Me.dtpEnd6.TabIndex = 30
        '
        'dtpStart7
        '
        Me.dtpStart7.CustomFormat = " HH:mm:ss"
        Me.dtpStart7.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpStart7.Location = New System.Drawing.Point(370, 18)
        Me.dtpStart7.Name = "dtpStart7"
        Me.dtpStart7.ShowUpDown = True
        Me.dtpStart7.Size = New System.Drawing.Size(84, 21)
        Me.dtpStart7.TabIndex = 30
        '
        'dtpEnd7
        '
        Me.dtpEnd7.CustomFormat = " HH:mm:ss"
        Me.dtpEnd7.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpEnd7.Location = New System.Drawing.Point(477, 18)
        Me.dtpEnd7.Name = "dtpEnd7"
        Me.dtpEnd7.ShowUpDown = True
        Me.dtpEnd7.Size = New System.Drawing.Size(84, 21)
        Me.dtpEnd7.TabIndex = 30
        '
        'dtpStart8
        '
        Me.dtpStart8.CustomFormat = " HH:mm:ss"
        Me.dtpStart8.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpStart8.Location = New System.Drawing.Point(370, 54)
        Me.dtpStart8.Name = "dtpStart8"
        Me.dtpStart8.ShowUpDown = True
        Me.dtpStart8.Size = New System.Drawing.Size(84, 21)
        Me.dtpStart8.TabIndex = 30
        '
        'dtpEnd8
        '
        Me.dtpEnd8.CustomFormat = " HH:mm:ss"
        Me.dtpEnd8.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpEnd8.Location = New System.Drawing.Point(477, 54)
        Me.dtpEnd8.Name = "dtpEnd8"
        Me.dtpEnd8.ShowUpDown = True
        Me.dtpEnd8.Size = New System.Drawing.Size(84, 21)
        Me.dtpEnd8.TabIndex = 30
        '
        'dtpStart9
        '
        Me.dtpStart9.CustomFormat = " HH:mm:ss"
        Me.dtpStart9.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpStart9.Location = New System.Drawing.Point(370, 90)
        Me.dtpStart9.Name = "dtpStart9"
        Me.dtpStart9.ShowUpDown = True
        Me.dtpStart9.Size = New System.Drawing.Size(84, 21)
        Me.dtpStart9.TabIndex = 30
        '
        'dtpEnd9
        '
        Me.dtpEnd9.CustomFormat = " HH:mm:ss"
        Me.dtpEnd9.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpEnd9.Location = New System.Drawing.Point(477, 90)
        Me.dtpEnd9.Name = "dtpEnd9"
        Me.dtpEnd9.ShowUpDown = True
        Me.dtpEnd9.Size = New System.Drawing.Size(84, 21)
        Me.dtpEnd9.TabIndex = 30
        '
        'dtpStart10
        '
        Me.dtpStart10.CustomFormat = " HH:mm:ss"
        Me.dtpStart10.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpStart10.Location = New System.Drawing.Point(370, 126)
        Me.dtpStart10.Name = "dtpStart10"
        Me.dtpStart10.ShowUpDown = True
        Me.dtpStart10.Size = New System.Drawing.Size(84, 21)
        Me.dtpStart10.TabIndex = 30
        '
        'dtpEnd10
        '
        Me.dtpEnd10.CustomFormat = " HH:mm:ss"
        Me.dtpEnd10.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpEnd10.Location = New System.Drawing.Point(477, 126)
        Me.dtpEnd10.Name = "dtpEnd10"
        Me.dtpEnd10.ShowUpDown = True
        Me.dtpEnd10.Size = New System.Drawing.Size(84, 21)
        Me.dtpEnd10.TabIndex = 30
        '
        'dtpStart11
        '
        Me.dtpStart11.CustomFormat = " HH:mm:ss"
        Me.dtpStart11.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpStart11.Location = New System.Drawing.Point(370, 162)
        Me.dtpStart11.Name = "dtpStart11"
        Me.dtpStart11.ShowUpDown = True
        Me.dtpStart11.Size = New System.Drawing.Size(84, 21)
        Me.dtpStart11.TabIndex = 30
        '
        'dtpEnd11
        '
        Me.dtpEnd11.CustomFormat = " HH:mm:ss"
        Me.dtpEnd11.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpEnd11.Location = New System.Drawing.Point(477, 162)
        Me.dtpEnd11.Name = "dtpEnd11"
        Me.dtpEnd11.ShowUpDown = True
        Me.dtpEnd11.Size = New System.Drawing.Size(84, 21)
        Me.dtpEnd11.TabIndex = 30
        '
        'dtpStart12
        '
        Me.dtpStart12.CustomFormat = " HH:mm:ss"
        Me.dtpStart12.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpStart12.Location = New System.Drawing.Point(370, 198)
        Me.dtpStart12.Name = "dtpStart12"
        Me.dtpStart12.ShowUpDown = True
        Me.dtpStart12.Size = New System.Drawing.Size(84, 21)
        Me.dtpStart12.TabIndex = 30
        '
        'dtpEnd12
        '
        Me.dtpEnd12.CustomFormat = " HH:mm:ss"
        Me.dtpEnd12.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpEnd12.Location = New System.Drawing.Point(477, 198)
        Me.dtpEnd12.Name = "dtpEnd12"
        Me.dtpEnd12.ShowUpDown = True
        Me.dtpEnd12.Size = New System.Drawing.Size(84, 21)
        Me.dtpEnd12.TabIndex = 30
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(460, 22)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(11, 12)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "-"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(179, 22)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(11, 12)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "-"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(179, 58)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(11, 12)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "-"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(179, 94)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(11, 12)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "-"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(179, 130)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(11, 12)
        Me.Label7.TabIndex = 11
        Me.Label7.Text = "-"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(179, 166)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(11, 12)
        Me.Label8.TabIndex = 11
        Me.Label8.Text = "-"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(179, 202)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(11, 12)
        Me.Label9.TabIndex = 11
        Me.Label9.Text = "-"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(460, 58)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(11, 12)
        Me.Label10.TabIndex = 11
        Me.Label10.Text = "-"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(460, 94)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(11, 12)
        Me.Label12.TabIndex = 11
        Me.Label12.Text = "-"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(460, 130)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(11, 12)
        Me.Label13.TabIndex = 11
        Me.Label13.Text = "-"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(460, 166)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(11, 12)
        Me.Label14.TabIndex = 11
        Me.Label14.Text = "-"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(460, 202)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(11, 12)
        Me.Label15.TabIndex = 11
        Me.Label15.Text = "-"
        '
        'cbSehedule1
        '
        Me.cbSehedule1.AutoSize = True
        Me.cbSehedule1.Location = New System.Drawing.Point(23, 20)
        Me.cbSehedule1.Name = "cbSehedule1"
        Me.cbSehedule1.Size = New System.Drawing.Size(54, 16)
        Me.cbSehedule1.TabIndex = 31
        Me.cbSehedule1.Text = "1회차"
        Me.cbSehedule1.UseVisualStyleBackColor = True
        '
        'cbSehedule2
        '
        Me.cbSehedule2.AutoSize = True
        Me.cbSehedule2.Location = New System.Drawing.Point(23, 56)
        Me.cbSehedule2.Name = "cbSehedule2"
        Me.cbSehedule2.Size = New System.Drawing.Size(54, 16)
        Me.cbSehedule2.TabIndex = 31
        Me.cbSehedule2.Text = "2회차"
        Me.cbSehedule2.UseVisualStyleBackColor = True
        '
        'cbSehedule3
        '
        Me.cbSehedule3.AutoSize = True
        Me.cbSehedule3.Location = New System.Drawing.Point(23, 92)
        Me.cbSehedule3.Name = "cbSehedule3"
        Me.cbSehedule3.Size = New System.Drawing.Size(54, 16)
        Me.cbSehedule3.TabIndex = 31
        Me.cbSehedule3.Text = "3회차"
        Me.cbSehedule3.UseVisualStyleBackColor = True
        '
        'cbSehedule4
        '
        Me.cbSehedule4.AutoSize = True
        Me.cbSehedule4.Location = New System.Drawing.Point(23, 128)
        Me.cbSehedule4.Name = "cbSehedule4"
        Me.cbSehedule4.Size = New System.Drawing.Size(54, 16)
        Me.cbSehedule4.TabIndex = 31
        Me.cbSehedule4.Text = "4회차"
        Me.cbSehedule4.UseVisualStyleBackColor = True
        '
        'cbSehedule5
        '
        Me.cbSehedule5.AutoSize = True
        Me.cbSehedule5.Location = New System.Drawing.Point(23, 164)
        Me.cbSehedule5.Name = "cbSehedule5"
        Me.cbSehedule5.Size = New System.Drawing.Size(54, 16)
        Me.cbSehedule5.TabIndex = 31
        Me.cbSehedule5.Text = "5회차"
        Me.cbSehedule5.UseVisualStyleBackColor = True
        '
        'cbSehedule6
        '
        Me.cbSehedule6.AutoSize = True
        Me.cbSehedule6.Location = New System.Drawing.Point(23, 200)
        Me.cbSehedule6.Name = "cbSehedule6"
        Me.cbSehedule6.Size = New System.Drawing.Size(54, 16)
        Me.cbSehedule6.TabIndex = 31
        Me.cbSehedule6.Text = "6회차"
        Me.cbSehedule6.UseVisualStyleBackColor = True
        '
        'cbSehedule7
        '
        Me.cbSehedule7.AutoSize = True
        Me.cbSehedule7.Location = New System.Drawing.Point(304, 20)
        Me.cbSehedule7.Name = "cbSehedule7"
        Me.cbSehedule7.Size = New System.Drawing.Size(54, 16)
        Me.cbSehedule7.TabIndex = 31
        Me.cbSehedule7.Text = "7회차"
        Me.cbSehedule7.UseVisualStyleBackColor = True
        '
        'cbSehedule8
        '
        Me.cbSehedule8.AutoSize = True
        Me.cbSehedule8.Location = New System.Drawing.Point(304, 56)
        Me.cbSehedule8.Name = "cbSehedule8"
        Me.cbSehedule8.Size = New System.Drawing.Size(54, 16)
        Me.cbSehedule8.TabIndex = 31
        Me.cbSehedule8.Text = "8회차"
        Me.cbSehedule8.UseVisualStyleBackColor = True
        '
        'cbSehedule9
        '
        Me.cbSehedule9.AutoSize = True
        Me.cbSehedule9.Location = New System.Drawing.Point(304, 92)
        Me.cbSehedule9.Name = "cbSehedule9"
        Me.cbSehedule9.Size = New System.Drawing.Size(54, 16)
        Me.cbSehedule9.TabIndex = 31
        Me.cbSehedule9.Text = "9회차"
        Me.cbSehedule9.UseVisualStyleBackColor = True
        '
        'cbSehedule10
        '
        Me.cbSehedule10.AutoSize = True
        Me.cbSehedule10.Location = New System.Drawing.Point(304, 128)
        Me.cbSehedule10.Name = "cbSehedule10"
        Me.cbSehedule10.Size = New System.Drawing.Size(60, 16)
        Me.cbSehedule10.TabIndex = 31
        Me.cbSehedule10.Text = "10회차"
        Me.cbSehedule10.UseVisualStyleBackColor = True
        '
        'cbSehedule11
        '
        Me.cbSehedule11.AutoSize = True
        Me.cbSehedule11.Location = New System.Drawing.Point(304, 164)
        Me.cbSehedule11.Name = "cbSehedule11"
        Me.cbSehedule11.Size = New System.Drawing.Size(60, 16)
        Me.cbSehedule11.TabIndex = 31
        Me.cbSehedule11.Text = "11회차"
        Me.cbSehedule11.UseVisualStyleBackColor = True
        '
        'cbSehedule12
        '
        Me.cbSehedule12.AutoSize = True
        Me.cbSehedule12.Location = New System.Drawing.Point(304, 200)
        Me.cbSehedule12.Name = "cbSehedule12"
        Me.cbSehedule12.Size = New System.Drawing.Size(60, 16)
        Me.cbSehedule12.TabIndex = 31
        Me.cbSehedule12.Text = "12회차"
        Me.cbSehedule12.UseVisualStyleBackColor = True
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.TabPage2)
        Me.TabControl2.Location = New System.Drawing.Point(410, 12)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(593, 263)
        Me.TabControl2.TabIndex = 32
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.dtpStart1)
        Me.TabPage2.Controls.Add(Me.cbSehedule12)
        Me.TabPage2.Controls.Add(Me.dtpStart6)
        Me.TabPage2.Controls.Add(Me.cbSehedule11)
        Me.TabPage2.Controls.Add(Me.dtpEnd5)
        Me.TabPage2.Controls.Add(Me.cbSehedule10)
        Me.TabPage2.Controls.Add(Me.dtpEnd6)
        Me.TabPage2.Controls.Add(Me.cbSehedule9)
        Me.TabPage2.Controls.Add(Me.dtpStart5)
        Me.TabPage2.Controls.Add(Me.cbSehedule8)
        Me.TabPage2.Controls.Add(Me.dtpStart7)
        Me.TabPage2.Controls.Add(Me.cbSehedule7)
        Me.TabPage2.Controls.Add(Me.dtpEnd4)
        Me.TabPage2.Controls.Add(Me.cbSehedule6)
        Me.TabPage2.Controls.Add(Me.dtpEnd7)
        Me.TabPage2.Controls.Add(Me.cbSehedule5)
        Me.TabPage2.Controls.Add(Me.dtpStart4)
        Me.TabPage2.Controls.Add(Me.cbSehedule4)
        Me.TabPage2.Controls.Add(Me.dtpStart8)
        Me.TabPage2.Controls.Add(Me.cbSehedule3)
        Me.TabPage2.Controls.Add(Me.dtpEnd3)
        Me.TabPage2.Controls.Add(Me.cbSehedule2)
        Me.TabPage2.Controls.Add(Me.dtpEnd8)
        Me.TabPage2.Controls.Add(Me.cbSehedule1)
        Me.TabPage2.Controls.Add(Me.dtpStart3)
        Me.TabPage2.Controls.Add(Me.dtpEnd12)
        Me.TabPage2.Controls.Add(Me.dtpStart9)
        Me.TabPage2.Controls.Add(Me.Label9)
        Me.TabPage2.Controls.Add(Me.dtpEnd2)
        Me.TabPage2.Controls.Add(Me.Label8)
        Me.TabPage2.Controls.Add(Me.dtpEnd9)
        Me.TabPage2.Controls.Add(Me.Label7)
        Me.TabPage2.Controls.Add(Me.dtpStart2)
        Me.TabPage2.Controls.Add(Me.Label6)
        Me.TabPage2.Controls.Add(Me.dtpStart10)
        Me.TabPage2.Controls.Add(Me.Label5)
        Me.TabPage2.Controls.Add(Me.dtpEnd1)
        Me.TabPage2.Controls.Add(Me.Label4)
        Me.TabPage2.Controls.Add(Me.dtpEnd10)
        Me.TabPage2.Controls.Add(Me.Label15)
        Me.TabPage2.Controls.Add(Me.dtpStart11)
        Me.TabPage2.Controls.Add(Me.Label14)
        Me.TabPage2.Controls.Add(Me.dtpEnd11)
        Me.TabPage2.Controls.Add(Me.Label13)
        Me.TabPage2.Controls.Add(Me.dtpStart12)
        Me.TabPage2.Controls.Add(Me.Label12)
        Me.TabPage2.Controls.Add(Me.Label3)
        Me.TabPage2.Controls.Add(Me.Label10)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(585, 237)
        Me.TabPage2.TabIndex = 0
        Me.TabPage2.Text = "순찰 회차 시간"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'TabControl3
        '
        Me.TabControl3.Controls.Add(Me.TabPage3)
        Me.TabControl3.Location = New System.Drawing.Point(12, 281)
        Me.TabControl3.Name = "TabControl3"
        Me.TabControl3.SelectedIndex = 0
        Me.TabControl3.Size = New System.Drawing.Size(991, 274)
        Me.TabControl3.TabIndex = 33
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Panel1)
        Me.TabPage3.Controls.Add(Me.RadioButton2)
        Me.TabPage3.Controls.Add(Me.RadioButton1)
        Me.TabPage3.Controls.Add(Me.Label17)
        Me.TabPage3.Controls.Add(Me.Label16)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(983, 248)
        Me.TabPage3.TabIndex = 0
        Me.TabPage3.Text = "보고서 제목"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label19)
        Me.Panel1.Controls.Add(Me.tbRptTitle4)
        Me.Panel1.Controls.Add(Me.tbRptTitle6)
        Me.Panel1.Controls.Add(Me.tbRptTitle12)
        Me.Panel1.Controls.Add(Me.tbRptTitle3)
        Me.Panel1.Controls.Add(Me.tbRptTitle5)
        Me.Panel1.Controls.Add(Me.tbRptTitle11)
        Me.Panel1.Controls.Add(Me.tbRptTitle7)
        Me.Panel1.Controls.Add(Me.lbRptTitle10)
        Me.Panel1.Controls.Add(Me.lbRptTitle11)
        Me.Panel1.Controls.Add(Me.tbRptTitle2)
        Me.Panel1.Controls.Add(Me.tbRptTitle1)
        Me.Panel1.Controls.Add(Me.lbRptTitle9)
        Me.Panel1.Controls.Add(Me.tbRptTitle8)
        Me.Panel1.Controls.Add(Me.lbRptTitle1)
        Me.Panel1.Controls.Add(Me.lbRptTitle8)
        Me.Panel1.Controls.Add(Me.lbRptTitle4)
        Me.Panel1.Controls.Add(Me.lbRptTitle3)
        Me.Panel1.Controls.Add(Me.tbRptTitle10)
        Me.Panel1.Controls.Add(Me.lbRptTitle7)
        Me.Panel1.Controls.Add(Me.lbRptTitle5)
        Me.Panel1.Controls.Add(Me.tbRptTitle9)
        Me.Panel1.Controls.Add(Me.lbRptTitle2)
        Me.Panel1.Controls.Add(Me.lbRptTitle6)
        Me.Panel1.Location = New System.Drawing.Point(6, 61)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(971, 181)
        Me.Panel1.TabIndex = 4
        '
        'tbRptTitle4
        '
        Me.tbRptTitle4.Location = New System.Drawing.Point(170, 13)
        Me.tbRptTitle4.Name = "tbRptTitle4"
        Me.tbRptTitle4.Size = New System.Drawing.Size(289, 21)
        Me.tbRptTitle4.TabIndex = 0
        '
        'tbRptTitle6
        '
        Me.tbRptTitle6.Location = New System.Drawing.Point(170, 69)
        Me.tbRptTitle6.Name = "tbRptTitle6"
        Me.tbRptTitle6.Size = New System.Drawing.Size(289, 21)
        Me.tbRptTitle6.TabIndex = 2
        '
        'tbRptTitle3
        '
        Me.tbRptTitle3.Location = New System.Drawing.Point(654, 153)
        Me.tbRptTitle3.Name = "tbRptTitle3"
        Me.tbRptTitle3.Size = New System.Drawing.Size(289, 21)
        Me.tbRptTitle3.TabIndex = 11
        '
        'tbRptTitle5
        '
        Me.tbRptTitle5.Location = New System.Drawing.Point(170, 41)
        Me.tbRptTitle5.Name = "tbRptTitle5"
        Me.tbRptTitle5.Size = New System.Drawing.Size(289, 21)
        Me.tbRptTitle5.TabIndex = 1
        '
        'tbRptTitle11
        '
        Me.tbRptTitle11.Location = New System.Drawing.Point(654, 69)
        Me.tbRptTitle11.Name = "tbRptTitle11"
        Me.tbRptTitle11.Size = New System.Drawing.Size(289, 21)
        Me.tbRptTitle11.TabIndex = 8
        '
        'tbRptTitle7
        '
        Me.tbRptTitle7.Location = New System.Drawing.Point(170, 97)
        Me.tbRptTitle7.Name = "tbRptTitle7"
        Me.tbRptTitle7.Size = New System.Drawing.Size(289, 21)
        Me.tbRptTitle7.TabIndex = 3
        '
        'lbRptTitle10
        '
        Me.lbRptTitle10.AutoSize = True
        Me.lbRptTitle10.Location = New System.Drawing.Point(513, 17)
        Me.lbRptTitle10.Name = "lbRptTitle10"
        Me.lbRptTitle10.Size = New System.Drawing.Size(135, 12)
        Me.lbRptTitle10.TabIndex = 0
        Me.lbRptTitle10.Text = "일자별 미순찰보고서 =>"
        '
        'lbRptTitle11
        '
        Me.lbRptTitle11.AutoSize = True
        Me.lbRptTitle11.Location = New System.Drawing.Point(473, 73)
        Me.lbRptTitle11.Name = "lbRptTitle11"
        Me.lbRptTitle11.Size = New System.Drawing.Size(175, 12)
        Me.lbRptTitle11.TabIndex = 0
        Me.lbRptTitle11.Text = "기간별 이상상황 순찰보고서 =>"
        '
        'tbRptTitle2
        '
        Me.tbRptTitle2.Location = New System.Drawing.Point(654, 125)
        Me.tbRptTitle2.Name = "tbRptTitle2"
        Me.tbRptTitle2.Size = New System.Drawing.Size(289, 21)
        Me.tbRptTitle2.TabIndex = 10
        '
        'tbRptTitle1
        '
        Me.tbRptTitle1.Location = New System.Drawing.Point(654, 97)
        Me.tbRptTitle1.Name = "tbRptTitle1"
        Me.tbRptTitle1.Size = New System.Drawing.Size(289, 21)
        Me.tbRptTitle1.TabIndex = 9
        '
        'lbRptTitle9
        '
        Me.lbRptTitle9.AutoSize = True
        Me.lbRptTitle9.Location = New System.Drawing.Point(41, 157)
        Me.lbRptTitle9.Name = "lbRptTitle9"
        Me.lbRptTitle9.Size = New System.Drawing.Size(123, 12)
        Me.lbRptTitle9.TabIndex = 0
        Me.lbRptTitle9.Text = "기간별 순찰보고서 =>"
        '
        'tbRptTitle8
        '
        Me.tbRptTitle8.Location = New System.Drawing.Point(170, 125)
        Me.tbRptTitle8.Name = "tbRptTitle8"
        Me.tbRptTitle8.Size = New System.Drawing.Size(289, 21)
        Me.tbRptTitle8.TabIndex = 4
        '
        'lbRptTitle1
        '
        Me.lbRptTitle1.AutoSize = True
        Me.lbRptTitle1.Location = New System.Drawing.Point(509, 101)
        Me.lbRptTitle1.Name = "lbRptTitle1"
        Me.lbRptTitle1.Size = New System.Drawing.Size(139, 12)
        Me.lbRptTitle1.TabIndex = 0
        Me.lbRptTitle1.Text = "순찰리더기 등록 정보 =>"
        '
        'lbRptTitle8
        '
        Me.lbRptTitle8.AutoSize = True
        Me.lbRptTitle8.Location = New System.Drawing.Point(41, 129)
        Me.lbRptTitle8.Name = "lbRptTitle8"
        Me.lbRptTitle8.Size = New System.Drawing.Size(123, 12)
        Me.lbRptTitle8.TabIndex = 0
        Me.lbRptTitle8.Text = "기기별 순찰보고서 =>"
        '
        'lbRptTitle4
        '
        Me.lbRptTitle4.AutoSize = True
        Me.lbRptTitle4.Location = New System.Drawing.Point(53, 17)
        Me.lbRptTitle4.Name = "lbRptTitle4"
        Me.lbRptTitle4.Size = New System.Drawing.Size(111, 12)
        Me.lbRptTitle4.TabIndex = 0
        Me.lbRptTitle4.Text = "종합 순찰보고서 =>"
        '
        'lbRptTitle3
        '
        Me.lbRptTitle3.AutoSize = True
        Me.lbRptTitle3.Location = New System.Drawing.Point(521, 157)
        Me.lbRptTitle3.Name = "lbRptTitle3"
        Me.lbRptTitle3.Size = New System.Drawing.Size(127, 12)
        Me.lbRptTitle3.TabIndex = 0
        Me.lbRptTitle3.Text = "순찰지점 등록 정보 =>"
        '
        'tbRptTitle10
        '
        Me.tbRptTitle10.Location = New System.Drawing.Point(654, 13)
        Me.tbRptTitle10.Name = "tbRptTitle10"
        Me.tbRptTitle10.Size = New System.Drawing.Size(289, 21)
        Me.tbRptTitle10.TabIndex = 6
        '
        'lbRptTitle7
        '
        Me.lbRptTitle7.AutoSize = True
        Me.lbRptTitle7.Location = New System.Drawing.Point(41, 101)
        Me.lbRptTitle7.Name = "lbRptTitle7"
        Me.lbRptTitle7.Size = New System.Drawing.Size(123, 12)
        Me.lbRptTitle7.TabIndex = 0
        Me.lbRptTitle7.Text = "시간별 순찰보고서 =>"
        '
        'lbRptTitle5
        '
        Me.lbRptTitle5.AutoSize = True
        Me.lbRptTitle5.Location = New System.Drawing.Point(41, 45)
        Me.lbRptTitle5.Name = "lbRptTitle5"
        Me.lbRptTitle5.Size = New System.Drawing.Size(123, 12)
        Me.lbRptTitle5.TabIndex = 0
        Me.lbRptTitle5.Text = "회차별 순찰보고서 =>"
        '
        'tbRptTitle9
        '
        Me.tbRptTitle9.Location = New System.Drawing.Point(170, 153)
        Me.tbRptTitle9.Name = "tbRptTitle9"
        Me.tbRptTitle9.Size = New System.Drawing.Size(289, 21)
        Me.tbRptTitle9.TabIndex = 5
        '
        'lbRptTitle2
        '
        Me.lbRptTitle2.AutoSize = True
        Me.lbRptTitle2.Location = New System.Drawing.Point(533, 129)
        Me.lbRptTitle2.Name = "lbRptTitle2"
        Me.lbRptTitle2.Size = New System.Drawing.Size(115, 12)
        Me.lbRptTitle2.TabIndex = 0
        Me.lbRptTitle2.Text = "순찰자 등록 정보 =>"
        '
        'lbRptTitle6
        '
        Me.lbRptTitle6.AutoSize = True
        Me.lbRptTitle6.Location = New System.Drawing.Point(29, 73)
        Me.lbRptTitle6.Name = "lbRptTitle6"
        Me.lbRptTitle6.Size = New System.Drawing.Size(135, 12)
        Me.lbRptTitle6.TabIndex = 0
        Me.lbRptTitle6.Text = "순찰자별 순찰보고서 =>"
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(113, 21)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(71, 16)
        Me.RadioButton2.TabIndex = 1
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "직접입력"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Location = New System.Drawing.Point(36, 21)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(71, 16)
        Me.RadioButton1.TabIndex = 0
        Me.RadioButton1.Text = "기본설정"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("굴림", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Red
        Me.Label17.Location = New System.Drawing.Point(225, 37)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(454, 14)
        Me.Label17.TabIndex = 2
        Me.Label17.Text = "별도의 제목을 입력하지 않은 보고서는 기본설정으로 출력됩니다."
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("굴림", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Red
        Me.Label16.Location = New System.Drawing.Point(225, 15)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(562, 14)
        Me.Label16.TabIndex = 2
        Me.Label16.Text = "제목 변경을 원하는 보고서의 우측 입렵란에 새로운 제목을 입력하시기 바랍니다."
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(513, 45)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(135, 12)
        Me.Label19.TabIndex = 11
        Me.Label19.Text = "기간별 미순찰보고서 =>"
        '
        'tbRptTitle12
        '
        Me.tbRptTitle12.Location = New System.Drawing.Point(654, 41)
        Me.tbRptTitle12.Name = "tbRptTitle12"
        Me.tbRptTitle12.Size = New System.Drawing.Size(289, 21)
        Me.tbRptTitle12.TabIndex = 7
        '
        'f보고서설정
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1009, 608)
        Me.Controls.Add(Me.TabControl3)
        Me.Controls.Add(Me.TabControl2)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnSave)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "f보고서설정"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "보고서 설정"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabControl3.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents dtpEnd7 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpStart7 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpEnd6 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpStart6 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpEnd5 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpStart5 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpEnd4 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpStart4 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpEnd3 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpStart3 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpEnd2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpStart2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpEnd1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpStart1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpStart8 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpEnd8 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpStart9 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpEnd9 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpStart10 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpEnd10 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpStart11 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpEnd11 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpStart12 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpEnd12 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents cbSehedule1 As System.Windows.Forms.CheckBox
    Friend WithEvents cbSehedule2 As System.Windows.Forms.CheckBox
    Friend WithEvents cbSehedule3 As System.Windows.Forms.CheckBox
    Friend WithEvents cbSehedule4 As System.Windows.Forms.CheckBox
    Friend WithEvents cbSehedule5 As System.Windows.Forms.CheckBox
    Friend WithEvents cbSehedule6 As System.Windows.Forms.CheckBox
    Friend WithEvents cbSehedule7 As System.Windows.Forms.CheckBox
    Friend WithEvents cbSehedule8 As System.Windows.Forms.CheckBox
    Friend WithEvents cbSehedule9 As System.Windows.Forms.CheckBox
    Friend WithEvents cbSehedule10 As System.Windows.Forms.CheckBox
    Friend WithEvents cbSehedule11 As System.Windows.Forms.CheckBox
    Friend WithEvents cbSehedule12 As System.Windows.Forms.CheckBox
    Friend WithEvents TabControl2 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabControl3 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents lbRptTitle11 As System.Windows.Forms.Label
    Friend WithEvents lbRptTitle10 As System.Windows.Forms.Label
    Friend WithEvents lbRptTitle9 As System.Windows.Forms.Label
    Friend WithEvents lbRptTitle8 As System.Windows.Forms.Label
    Friend WithEvents lbRptTitle7 As System.Windows.Forms.Label
    Friend WithEvents lbRptTitle6 As System.Windows.Forms.Label
    Friend WithEvents lbRptTitle5 As System.Windows.Forms.Label
    Friend WithEvents lbRptTitle4 As System.Windows.Forms.Label
    Friend WithEvents lbRptTitle3 As System.Windows.Forms.Label
    Friend WithEvents lbRptTitle2 As System.Windows.Forms.Label
    Friend WithEvents lbRptTitle1 As System.Windows.Forms.Label
    Friend WithEvents tbRptTitle11 As System.Windows.Forms.TextBox
    Friend WithEvents tbRptTitle10 As System.Windows.Forms.TextBox
    Friend WithEvents tbRptTitle9 As System.Windows.Forms.TextBox
    Friend WithEvents tbRptTitle8 As System.Windows.Forms.TextBox
    Friend WithEvents tbRptTitle7 As System.Windows.Forms.TextBox
    Friend WithEvents tbRptTitle6 As System.Windows.Forms.TextBox
    Friend WithEvents tbRptTitle5 As System.Windows.Forms.TextBox
    Friend WithEvents tbRptTitle4 As System.Windows.Forms.TextBox
    Friend WithEvents tbRptTitle3 As System.Windows.Forms.TextBox
    Friend WithEvents tbRptTitle2 As System.Windows.Forms.TextBox
    Friend WithEvents tbRptTitle1 As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents tbRptTitle12 As System.Windows.Forms.TextBox
End Class
