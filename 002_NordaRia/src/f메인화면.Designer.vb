<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f메인화면
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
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

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f메인화면))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.시스템설정ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.사업장정보등록ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.운영자설정ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.순찰리더기등록ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.순찰자등록ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.순찰지점등록ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.순찰이상상황등록ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.시스템설정ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.순찰기록ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.순찰기록다운로드ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.일반검색ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.회차별순찰기록ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.순찰자별검색ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.시차별순찰기록ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.기기별검색ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.기간별검색ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.일자별미순찰ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.기간별미순찰누락보고서ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.기간별이상상황ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.데이터ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PC포맷전자료복사ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.데이터백업ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.데이터복구ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.순찰기록삭제ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.경로지정ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.도우미ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Adobe리더PDF다운로드ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.USB드라이버설치하기ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.장치관리자ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.코파스원격관리ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.메뉴얼보기ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.순찰기초기화ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.소프트웨어저작권ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.홈페이지ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PC포맷전자료복사ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.btnConnectStop = New System.Windows.Forms.Button()
        Me.btnConnectStart = New System.Windows.Forms.Button()
        Me.MonthCalendar1 = New System.Windows.Forms.MonthCalendar()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.pbLed2 = New System.Windows.Forms.PictureBox()
        Me.pbLed1 = New System.Windows.Forms.PictureBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Timer_Notify = New System.Windows.Forms.Timer(Me.components)
        Me.Timer_LED = New System.Windows.Forms.Timer(Me.components)
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.VsImageButton1 = New NordaRia.VSImageButton()
        Me.VsImageButton2 = New NordaRia.VSImageButton()
        Me.VsImageButton3 = New NordaRia.VSImageButton()
        Me.VsImageButton4 = New NordaRia.VSImageButton()
        Me.VsImageButton5 = New NordaRia.VSImageButton()
        Me.VsImageButton6 = New NordaRia.VSImageButton()
        Me.Timer_Start = New System.Windows.Forms.Timer(Me.components)
        Me.VsTabControl1 = New NordaRia.VSTabControl()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.UcLogo1 = New NordaRia.ucLogo()
        Me.MenuStrip1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.pbLed2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbLed1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.VsTabControl1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.시스템설정ToolStripMenuItem, Me.순찰기록ToolStripMenuItem, Me.데이터ToolStripMenuItem, Me.도우미ToolStripMenuItem, Me.PC포맷전자료복사ToolStripMenuItem1})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1264, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        '시스템설정ToolStripMenuItem
        '
        Me.시스템설정ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.사업장정보등록ToolStripMenuItem, Me.운영자설정ToolStripMenuItem, Me.ToolStripSeparator1, Me.순찰리더기등록ToolStripMenuItem, Me.순찰자등록ToolStripMenuItem, Me.순찰지점등록ToolStripMenuItem, Me.순찰이상상황등록ToolStripMenuItem, Me.ToolStripSeparator5, Me.시스템설정ToolStripMenuItem1})
        Me.시스템설정ToolStripMenuItem.Name = "시스템설정ToolStripMenuItem"
        Me.시스템설정ToolStripMenuItem.Size = New System.Drawing.Size(83, 20)
        Me.시스템설정ToolStripMenuItem.Text = "시스템 설정"
        '
        '사업장정보등록ToolStripMenuItem
        '
        Me.사업장정보등록ToolStripMenuItem.Name = "사업장정보등록ToolStripMenuItem"
        Me.사업장정보등록ToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.사업장정보등록ToolStripMenuItem.Text = "사업장 등록"
        '
        '운영자설정ToolStripMenuItem
        '
        Me.운영자설정ToolStripMenuItem.Name = "운영자설정ToolStripMenuItem"
        Me.운영자설정ToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.운영자설정ToolStripMenuItem.Text = "관리자 등록"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(171, 6)
        '
        '순찰리더기등록ToolStripMenuItem
        '
        Me.순찰리더기등록ToolStripMenuItem.Name = "순찰리더기등록ToolStripMenuItem"
        Me.순찰리더기등록ToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.순찰리더기등록ToolStripMenuItem.Text = "순찰 리더기 등록"
        '
        '순찰자등록ToolStripMenuItem
        '
        Me.순찰자등록ToolStripMenuItem.Name = "순찰자등록ToolStripMenuItem"
        Me.순찰자등록ToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.순찰자등록ToolStripMenuItem.Text = "순찰자 등록"
        '
        '순찰지점등록ToolStripMenuItem
        '
        Me.순찰지점등록ToolStripMenuItem.Name = "순찰지점등록ToolStripMenuItem"
        Me.순찰지점등록ToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.순찰지점등록ToolStripMenuItem.Text = "순찰 지점 등록"
        '
        '순찰이상상황등록ToolStripMenuItem
        '
        Me.순찰이상상황등록ToolStripMenuItem.Name = "순찰이상상황등록ToolStripMenuItem"
        Me.순찰이상상황등록ToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.순찰이상상황등록ToolStripMenuItem.Text = "순찰이상 상황등록"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(171, 6)
        '
        '시스템설정ToolStripMenuItem1
        '
        Me.시스템설정ToolStripMenuItem1.Name = "시스템설정ToolStripMenuItem1"
        Me.시스템설정ToolStripMenuItem1.Size = New System.Drawing.Size(174, 22)
        Me.시스템설정ToolStripMenuItem1.Text = "보고서 설정"
        '
        '순찰기록ToolStripMenuItem
        '
        Me.순찰기록ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.순찰기록다운로드ToolStripMenuItem, Me.ToolStripSeparator6, Me.일반검색ToolStripMenuItem, Me.회차별순찰기록ToolStripMenuItem, Me.순찰자별검색ToolStripMenuItem, Me.시차별순찰기록ToolStripMenuItem, Me.기기별검색ToolStripMenuItem, Me.기간별검색ToolStripMenuItem, Me.일자별미순찰ToolStripMenuItem, Me.기간별미순찰누락보고서ToolStripMenuItem, Me.기간별이상상황ToolStripMenuItem})
        Me.순찰기록ToolStripMenuItem.Name = "순찰기록ToolStripMenuItem"
        Me.순찰기록ToolStripMenuItem.Size = New System.Drawing.Size(67, 20)
        Me.순찰기록ToolStripMenuItem.Text = "순찰기록"
        '
        '순찰기록다운로드ToolStripMenuItem
        '
        Me.순찰기록다운로드ToolStripMenuItem.Name = "순찰기록다운로드ToolStripMenuItem"
        Me.순찰기록다운로드ToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.순찰기록다운로드ToolStripMenuItem.Text = "순찰기록 수집"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(159, 6)
        '
        '일반검색ToolStripMenuItem
        '
        Me.일반검색ToolStripMenuItem.Name = "일반검색ToolStripMenuItem"
        Me.일반검색ToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.일반검색ToolStripMenuItem.Text = "종합 검색"
        '
        '회차별순찰기록ToolStripMenuItem
        '
        Me.회차별순찰기록ToolStripMenuItem.Name = "회차별순찰기록ToolStripMenuItem"
        Me.회차별순찰기록ToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.회차별순찰기록ToolStripMenuItem.Text = "회차별 검색"
        '
        '순찰자별검색ToolStripMenuItem
        '
        Me.순찰자별검색ToolStripMenuItem.Name = "순찰자별검색ToolStripMenuItem"
        Me.순찰자별검색ToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.순찰자별검색ToolStripMenuItem.Text = "순찰자별 검색"
        '
        '시차별순찰기록ToolStripMenuItem
        '
        Me.시차별순찰기록ToolStripMenuItem.Name = "시차별순찰기록ToolStripMenuItem"
        Me.시차별순찰기록ToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.시차별순찰기록ToolStripMenuItem.Text = "시간별 검색"
        '
        '기기별검색ToolStripMenuItem
        '
        Me.기기별검색ToolStripMenuItem.Name = "기기별검색ToolStripMenuItem"
        Me.기기별검색ToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.기기별검색ToolStripMenuItem.Text = "기기별 검색"
        '
        '기간별검색ToolStripMenuItem
        '
        Me.기간별검색ToolStripMenuItem.Name = "기간별검색ToolStripMenuItem"
        Me.기간별검색ToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.기간별검색ToolStripMenuItem.Text = "기간별 검색"
        '
        '일자별미순찰ToolStripMenuItem
        '
        Me.일자별미순찰ToolStripMenuItem.Name = "일자별미순찰ToolStripMenuItem"
        Me.일자별미순찰ToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.일자별미순찰ToolStripMenuItem.Text = "일자별 미순찰"
        '
        '기간별미순찰누락보고서ToolStripMenuItem
        '
        Me.기간별미순찰누락보고서ToolStripMenuItem.Name = "기간별미순찰누락보고서ToolStripMenuItem"
        Me.기간별미순찰누락보고서ToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.기간별미순찰누락보고서ToolStripMenuItem.Text = "기간별 미순찰"
        '
        '기간별이상상황ToolStripMenuItem
        '
        Me.기간별이상상황ToolStripMenuItem.Name = "기간별이상상황ToolStripMenuItem"
        Me.기간별이상상황ToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.기간별이상상황ToolStripMenuItem.Text = "기간별 이상상황"
        '
        '데이터ToolStripMenuItem
        '
        Me.데이터ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PC포맷전자료복사ToolStripMenuItem, Me.ToolStripSeparator2, Me.데이터백업ToolStripMenuItem, Me.데이터복구ToolStripMenuItem, Me.ToolStripSeparator3, Me.순찰기록삭제ToolStripMenuItem, Me.ToolStripSeparator7, Me.경로지정ToolStripMenuItem})
        Me.데이터ToolStripMenuItem.Name = "데이터ToolStripMenuItem"
        Me.데이터ToolStripMenuItem.Size = New System.Drawing.Size(55, 20)
        Me.데이터ToolStripMenuItem.Text = "데이터"
        '
        'PC포맷전자료복사ToolStripMenuItem
        '
        Me.PC포맷전자료복사ToolStripMenuItem.Name = "PC포맷전자료복사ToolStripMenuItem"
        Me.PC포맷전자료복사ToolStripMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.PC포맷전자료복사ToolStripMenuItem.Text = "PC 포맷 전 자료복사"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(182, 6)
        '
        '데이터백업ToolStripMenuItem
        '
        Me.데이터백업ToolStripMenuItem.Name = "데이터백업ToolStripMenuItem"
        Me.데이터백업ToolStripMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.데이터백업ToolStripMenuItem.Text = "데이터 백업"
        '
        '데이터복구ToolStripMenuItem
        '
        Me.데이터복구ToolStripMenuItem.Name = "데이터복구ToolStripMenuItem"
        Me.데이터복구ToolStripMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.데이터복구ToolStripMenuItem.Text = "데이터 복구"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(182, 6)
        '
        '순찰기록삭제ToolStripMenuItem
        '
        Me.순찰기록삭제ToolStripMenuItem.Name = "순찰기록삭제ToolStripMenuItem"
        Me.순찰기록삭제ToolStripMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.순찰기록삭제ToolStripMenuItem.Text = "순찰기록 삭제"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(182, 6)
        '
        '경로지정ToolStripMenuItem
        '
        Me.경로지정ToolStripMenuItem.Name = "경로지정ToolStripMenuItem"
        Me.경로지정ToolStripMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.경로지정ToolStripMenuItem.Text = "경로 설정"
        '
        '도우미ToolStripMenuItem
        '
        Me.도우미ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Adobe리더PDF다운로드ToolStripMenuItem, Me.USB드라이버설치하기ToolStripMenuItem, Me.장치관리자ToolStripMenuItem, Me.코파스원격관리ToolStripMenuItem, Me.메뉴얼보기ToolStripMenuItem, Me.순찰기초기화ToolStripMenuItem, Me.ToolStripSeparator4, Me.소프트웨어저작권ToolStripMenuItem, Me.홈페이지ToolStripMenuItem})
        Me.도우미ToolStripMenuItem.Name = "도우미ToolStripMenuItem"
        Me.도우미ToolStripMenuItem.Size = New System.Drawing.Size(55, 20)
        Me.도우미ToolStripMenuItem.Text = "도우미"
        '
        'Adobe리더PDF다운로드ToolStripMenuItem
        '
        Me.Adobe리더PDF다운로드ToolStripMenuItem.Name = "Adobe리더PDF다운로드ToolStripMenuItem"
        Me.Adobe리더PDF다운로드ToolStripMenuItem.Size = New System.Drawing.Size(215, 22)
        Me.Adobe리더PDF다운로드ToolStripMenuItem.Text = "Adobe리더(PDF) 다운로드"
        '
        'USB드라이버설치하기ToolStripMenuItem
        '
        Me.USB드라이버설치하기ToolStripMenuItem.Name = "USB드라이버설치하기ToolStripMenuItem"
        Me.USB드라이버설치하기ToolStripMenuItem.Size = New System.Drawing.Size(215, 22)
        Me.USB드라이버설치하기ToolStripMenuItem.Text = "USB드라이버 설치하기"
        '
        '장치관리자ToolStripMenuItem
        '
        Me.장치관리자ToolStripMenuItem.Name = "장치관리자ToolStripMenuItem"
        Me.장치관리자ToolStripMenuItem.Size = New System.Drawing.Size(215, 22)
        Me.장치관리자ToolStripMenuItem.Text = "장치관리자"
        '
        '코파스원격관리ToolStripMenuItem
        '
        Me.코파스원격관리ToolStripMenuItem.Name = "코파스원격관리ToolStripMenuItem"
        Me.코파스원격관리ToolStripMenuItem.Size = New System.Drawing.Size(215, 22)
        Me.코파스원격관리ToolStripMenuItem.Text = "galvania 원격관리"
        '
        '메뉴얼보기ToolStripMenuItem
        '
        Me.메뉴얼보기ToolStripMenuItem.Name = "메뉴얼보기ToolStripMenuItem"
        Me.메뉴얼보기ToolStripMenuItem.Size = New System.Drawing.Size(215, 22)
        Me.메뉴얼보기ToolStripMenuItem.Text = "메뉴얼보기"
        '
        '순찰기초기화ToolStripMenuItem
        '
        Me.순찰기초기화ToolStripMenuItem.Name = "순찰기초기화ToolStripMenuItem"
        Me.순찰기초기화ToolStripMenuItem.Size = New System.Drawing.Size(215, 22)
        Me.순찰기초기화ToolStripMenuItem.Text = "순찰기 초기화"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(212, 6)
        '
        '소프트웨어저작권ToolStripMenuItem
        '
        Me.소프트웨어저작권ToolStripMenuItem.Name = "소프트웨어저작권ToolStripMenuItem"
        Me.소프트웨어저작권ToolStripMenuItem.Size = New System.Drawing.Size(215, 22)
        Me.소프트웨어저작권ToolStripMenuItem.Text = "소프트웨어 저작권"
        '
        '홈페이지ToolStripMenuItem
        '
        Me.홈페이지ToolStripMenuItem.Name = "홈페이지ToolStripMenuItem"
        Me.홈페이지ToolStripMenuItem.Size = New System.Drawing.Size(215, 22)
        Me.홈페이지ToolStripMenuItem.Text = "홈페이지"
        '
        'PC포맷전자료복사ToolStripMenuItem1
        '
        Me.PC포맷전자료복사ToolStripMenuItem1.Name = "PC포맷전자료복사ToolStripMenuItem1"
        Me.PC포맷전자료복사ToolStripMenuItem1.Size = New System.Drawing.Size(122, 20)
        Me.PC포맷전자료복사ToolStripMenuItem1.Text = "PC포맷전 자료복사"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Transparent
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.btnConnectStop)
        Me.Panel3.Controls.Add(Me.btnConnectStart)
        Me.Panel3.Location = New System.Drawing.Point(3, 88)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(220, 42)
        Me.Panel3.TabIndex = 5
        '
        'btnConnectStop
        '
        Me.btnConnectStop.Enabled = False
        Me.btnConnectStop.Image = Global.NordaRia.My.Resources.Resources.btnDisconnect
        Me.btnConnectStop.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnConnectStop.Location = New System.Drawing.Point(112, 3)
        Me.btnConnectStop.Name = "btnConnectStop"
        Me.btnConnectStop.Size = New System.Drawing.Size(101, 33)
        Me.btnConnectStop.TabIndex = 5
        Me.btnConnectStop.Text = " 중지"
        Me.btnConnectStop.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnConnectStop.UseVisualStyleBackColor = True
        '
        'btnConnectStart
        '
        Me.btnConnectStart.BackColor = System.Drawing.Color.Transparent
        Me.btnConnectStart.Image = Global.NordaRia.My.Resources.Resources.btnConnect
        Me.btnConnectStart.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnConnectStart.Location = New System.Drawing.Point(5, 3)
        Me.btnConnectStart.Name = "btnConnectStart"
        Me.btnConnectStart.Size = New System.Drawing.Size(101, 33)
        Me.btnConnectStart.TabIndex = 5
        Me.btnConnectStart.Text = " 연결"
        Me.btnConnectStart.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnConnectStart.UseVisualStyleBackColor = False
        '
        'MonthCalendar1
        '
        Me.MonthCalendar1.Location = New System.Drawing.Point(3, 430)
        Me.MonthCalendar1.Name = "MonthCalendar1"
        Me.MonthCalendar1.TabIndex = 1
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.TextBox2)
        Me.Panel2.Controls.Add(Me.TextBox4)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.TextBox1)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Location = New System.Drawing.Point(3, 136)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(220, 40)
        Me.Panel2.TabIndex = 0
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(120, 9)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ReadOnly = True
        Me.TextBox2.Size = New System.Drawing.Size(93, 21)
        Me.TextBox2.TabIndex = 1
        Me.TextBox2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(73, -13)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.ReadOnly = True
        Me.TextBox4.Size = New System.Drawing.Size(140, 21)
        Me.TextBox4.TabIndex = 1
        Me.TextBox4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBox4.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(18, -10)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(48, 12)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "장치ID :"
        Me.Label4.Visible = False
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(73, 9)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(41, 21)
        Me.TextBox1.TabIndex = 1
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(17, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(49, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "순찰기 :"
        '
        'Button1
        '
        Me.Button1.ForeColor = System.Drawing.Color.Black
        Me.Button1.Location = New System.Drawing.Point(3, 3)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(220, 25)
        Me.Button1.TabIndex = 6
        Me.Button1.Text = "시간 전송 (PC→리더기)"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.ForeColor = System.Drawing.Color.Black
        Me.Button2.Location = New System.Drawing.Point(3, 30)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(220, 25)
        Me.Button2.TabIndex = 6
        Me.Button2.Text = "현재 시간"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.ForeColor = System.Drawing.Color.Black
        Me.Button3.Location = New System.Drawing.Point(3, 57)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(220, 25)
        Me.Button3.TabIndex = 6
        Me.Button3.Text = "순찰 기록 수"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.ForeColor = System.Drawing.Color.Black
        Me.Button4.Location = New System.Drawing.Point(3, 84)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(220, 25)
        Me.Button4.TabIndex = 6
        Me.Button4.Text = "순찰리더기 버젼(ver.) 확인"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.ForeColor = System.Drawing.Color.Black
        Me.Button5.Location = New System.Drawing.Point(3, 111)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(220, 25)
        Me.Button5.TabIndex = 7
        Me.Button5.Text = "순찰기 전체 기록 삭제"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel4.Controls.Add(Me.pbLed2)
        Me.Panel4.Controls.Add(Me.pbLed1)
        Me.Panel4.Controls.Add(Me.Panel1)
        Me.Panel4.Controls.Add(Me.Label5)
        Me.Panel4.Controls.Add(Me.Panel3)
        Me.Panel4.Controls.Add(Me.Panel11)
        Me.Panel4.Controls.Add(Me.Panel2)
        Me.Panel4.Controls.Add(Me.MonthCalendar1)
        Me.Panel4.Location = New System.Drawing.Point(0, 80)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(229, 596)
        Me.Panel4.TabIndex = 4
        '
        'pbLed2
        '
        Me.pbLed2.Image = Global.NordaRia.My.Resources.Resources.LedOrange
        Me.pbLed2.Location = New System.Drawing.Point(200, 201)
        Me.pbLed2.Name = "pbLed2"
        Me.pbLed2.Size = New System.Drawing.Size(22, 22)
        Me.pbLed2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pbLed2.TabIndex = 11
        Me.pbLed2.TabStop = False
        '
        'pbLed1
        '
        Me.pbLed1.Image = Global.NordaRia.My.Resources.Resources.LedBlue
        Me.pbLed1.Location = New System.Drawing.Point(200, 179)
        Me.pbLed1.Name = "pbLed1"
        Me.pbLed1.Size = New System.Drawing.Size(22, 22)
        Me.pbLed1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pbLed1.TabIndex = 11
        Me.pbLed1.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.Button2)
        Me.Panel1.Controls.Add(Me.Button3)
        Me.Panel1.Controls.Add(Me.Button5)
        Me.Panel1.Controls.Add(Me.Button4)
        Me.Panel1.Location = New System.Drawing.Point(0, 291)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(225, 140)
        Me.Panel1.TabIndex = 10
        '
        'Label5
        '
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Blue
        Me.Label5.Location = New System.Drawing.Point(5, 179)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(191, 112)
        Me.Label5.TabIndex = 9
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel11
        '
        Me.Panel11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel11.Controls.Add(Me.TableLayoutPanel1)
        Me.Panel11.Location = New System.Drawing.Point(3, 3)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(220, 79)
        Me.Panel11.TabIndex = 8
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.PictureBox2, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.PictureBox3, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label2, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label3, 1, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 18.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(218, 77)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'PictureBox2
        '
        Me.PictureBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox2.Image = Global.NordaRia.My.Resources.Resources.LightGray
        Me.PictureBox2.Location = New System.Drawing.Point(3, 3)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(103, 53)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox2.TabIndex = 0
        Me.PictureBox2.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox3.Image = Global.NordaRia.My.Resources.Resources.LightRed
        Me.PictureBox3.Location = New System.Drawing.Point(112, 3)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(103, 53)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox3.TabIndex = 1
        Me.PictureBox3.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label2.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label2.Location = New System.Drawing.Point(3, 59)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(103, 18)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "연결 성공"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label3.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label3.Location = New System.Drawing.Point(112, 59)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(103, 18)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "연결 실패"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Timer_Notify
        '
        '
        'Timer_LED
        '
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FlowLayoutPanel1.BackColor = System.Drawing.Color.Transparent
        Me.FlowLayoutPanel1.BackgroundImage = Global.NordaRia.My.Resources.Resources.Background
        Me.FlowLayoutPanel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FlowLayoutPanel1.Controls.Add(Me.VsImageButton1)
        Me.FlowLayoutPanel1.Controls.Add(Me.VsImageButton2)
        Me.FlowLayoutPanel1.Controls.Add(Me.VsImageButton3)
        Me.FlowLayoutPanel1.Controls.Add(Me.VsImageButton4)
        Me.FlowLayoutPanel1.Controls.Add(Me.VsImageButton5)
        Me.FlowLayoutPanel1.Controls.Add(Me.VsImageButton6)
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(0, 25)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(1265, 53)
        Me.FlowLayoutPanel1.TabIndex = 3
        '
        'VsImageButton1
        '
        Me.VsImageButton1.Border = False
        Me.VsImageButton1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(179, Byte), Integer), CType(CType(176, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.VsImageButton1.BorderWidth = 0
        Me.VsImageButton1.GroupKey = Nothing
        Me.VsImageButton1.HoverColor = System.Drawing.Color.Transparent
        Me.VsImageButton1.HoverForeColor = System.Drawing.Color.Empty
        Me.VsImageButton1.HoverImage = Global.NordaRia.My.Resources.Resources.순찰리더기등록_R
        Me.VsImageButton1.Image = Global.NordaRia.My.Resources.Resources.순찰리더기등록_W
        Me.VsImageButton1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.VsImageButton1.Location = New System.Drawing.Point(3, 3)
        Me.VsImageButton1.Name = "VsImageButton1"
        Me.VsImageButton1.PressedImage = Global.NordaRia.My.Resources.Resources.순찰리더기등록_B
        Me.VsImageButton1.Selected = False
        Me.VsImageButton1.SelectedColor = System.Drawing.Color.LightGray
        Me.VsImageButton1.Size = New System.Drawing.Size(158, 45)
        Me.VsImageButton1.TabIndex = 15
        Me.VsImageButton1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'VsImageButton2
        '
        Me.VsImageButton2.Border = False
        Me.VsImageButton2.BorderColor = System.Drawing.Color.FromArgb(CType(CType(179, Byte), Integer), CType(CType(176, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.VsImageButton2.BorderWidth = 0
        Me.VsImageButton2.GroupKey = Nothing
        Me.VsImageButton2.HoverColor = System.Drawing.Color.Transparent
        Me.VsImageButton2.HoverForeColor = System.Drawing.Color.Empty
        Me.VsImageButton2.HoverImage = Global.NordaRia.My.Resources.Resources.순찰자등록_R
        Me.VsImageButton2.Image = Global.NordaRia.My.Resources.Resources.순찰자등록_W
        Me.VsImageButton2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.VsImageButton2.Location = New System.Drawing.Point(167, 3)
        Me.VsImageButton2.Name = "VsImageButton2"
        Me.VsImageButton2.PressedImage = Global.NordaRia.My.Resources.Resources.순찰자등록_B
        Me.VsImageButton2.Selected = False
        Me.VsImageButton2.SelectedColor = System.Drawing.Color.LightGray
        Me.VsImageButton2.Size = New System.Drawing.Size(158, 45)
        Me.VsImageButton2.TabIndex = 16
        Me.VsImageButton2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'VsImageButton3
        '
        Me.VsImageButton3.Border = False
        Me.VsImageButton3.BorderColor = System.Drawing.Color.FromArgb(CType(CType(179, Byte), Integer), CType(CType(176, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.VsImageButton3.BorderWidth = 0
        Me.VsImageButton3.GroupKey = Nothing
        Me.VsImageButton3.HoverColor = System.Drawing.Color.Transparent
        Me.VsImageButton3.HoverForeColor = System.Drawing.Color.Empty
        Me.VsImageButton3.HoverImage = Global.NordaRia.My.Resources.Resources.순찰지점등록_R
        Me.VsImageButton3.Image = Global.NordaRia.My.Resources.Resources.순찰지점등록_W
        Me.VsImageButton3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.VsImageButton3.Location = New System.Drawing.Point(331, 3)
        Me.VsImageButton3.Name = "VsImageButton3"
        Me.VsImageButton3.PressedImage = Global.NordaRia.My.Resources.Resources.순찰지점등록_B
        Me.VsImageButton3.Selected = False
        Me.VsImageButton3.SelectedColor = System.Drawing.Color.LightGray
        Me.VsImageButton3.Size = New System.Drawing.Size(158, 45)
        Me.VsImageButton3.TabIndex = 17
        Me.VsImageButton3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'VsImageButton4
        '
        Me.VsImageButton4.Border = False
        Me.VsImageButton4.BorderColor = System.Drawing.Color.FromArgb(CType(CType(179, Byte), Integer), CType(CType(176, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.VsImageButton4.BorderWidth = 0
        Me.VsImageButton4.GroupKey = Nothing
        Me.VsImageButton4.HoverColor = System.Drawing.Color.Transparent
        Me.VsImageButton4.HoverForeColor = System.Drawing.Color.Empty
        Me.VsImageButton4.HoverImage = Global.NordaRia.My.Resources.Resources.순찰기록다운로드_R
        Me.VsImageButton4.Image = Global.NordaRia.My.Resources.Resources.순찰기록다운로드_W
        Me.VsImageButton4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.VsImageButton4.Location = New System.Drawing.Point(495, 3)
        Me.VsImageButton4.Name = "VsImageButton4"
        Me.VsImageButton4.PressedImage = Global.NordaRia.My.Resources.Resources.순찰기록다운로드_B
        Me.VsImageButton4.Selected = False
        Me.VsImageButton4.SelectedColor = System.Drawing.Color.LightGray
        Me.VsImageButton4.Size = New System.Drawing.Size(158, 45)
        Me.VsImageButton4.TabIndex = 18
        Me.VsImageButton4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'VsImageButton5
        '
        Me.VsImageButton5.Border = False
        Me.VsImageButton5.BorderColor = System.Drawing.Color.FromArgb(CType(CType(179, Byte), Integer), CType(CType(176, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.VsImageButton5.BorderWidth = 0
        Me.VsImageButton5.GroupKey = Nothing
        Me.VsImageButton5.HoverColor = System.Drawing.Color.Transparent
        Me.VsImageButton5.HoverForeColor = System.Drawing.Color.Empty
        Me.VsImageButton5.HoverImage = Global.NordaRia.My.Resources.Resources.순찰기록검색_R
        Me.VsImageButton5.Image = Global.NordaRia.My.Resources.Resources.순찰기록검색_W
        Me.VsImageButton5.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.VsImageButton5.Location = New System.Drawing.Point(659, 3)
        Me.VsImageButton5.Name = "VsImageButton5"
        Me.VsImageButton5.PressedImage = Global.NordaRia.My.Resources.Resources.순찰기록검색_B
        Me.VsImageButton5.Selected = False
        Me.VsImageButton5.SelectedColor = System.Drawing.Color.LightGray
        Me.VsImageButton5.Size = New System.Drawing.Size(158, 45)
        Me.VsImageButton5.TabIndex = 19
        Me.VsImageButton5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'VsImageButton6
        '
        Me.VsImageButton6.Border = False
        Me.VsImageButton6.BorderColor = System.Drawing.Color.FromArgb(CType(CType(179, Byte), Integer), CType(CType(176, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.VsImageButton6.BorderWidth = 0
        Me.VsImageButton6.GroupKey = Nothing
        Me.VsImageButton6.HoverColor = System.Drawing.Color.Transparent
        Me.VsImageButton6.HoverForeColor = System.Drawing.Color.Empty
        Me.VsImageButton6.HoverImage = Global.NordaRia.My.Resources.Resources.종료_R
        Me.VsImageButton6.Image = Global.NordaRia.My.Resources.Resources.종료_W
        Me.VsImageButton6.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.VsImageButton6.Location = New System.Drawing.Point(823, 3)
        Me.VsImageButton6.Name = "VsImageButton6"
        Me.VsImageButton6.PressedImage = Global.NordaRia.My.Resources.Resources.종료_B
        Me.VsImageButton6.Selected = False
        Me.VsImageButton6.SelectedColor = System.Drawing.Color.LightGray
        Me.VsImageButton6.Size = New System.Drawing.Size(158, 45)
        Me.VsImageButton6.TabIndex = 20
        Me.VsImageButton6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Timer_Start
        '
        '
        'VsTabControl1
        '
        Me.VsTabControl1.AllowDrop = True
        Me.VsTabControl1.Controls.Add(Me.TabPage2)
        Me.VsTabControl1.Location = New System.Drawing.Point(231, 84)
        Me.VsTabControl1.Name = "VsTabControl1"
        Me.VsTabControl1.SelectedIndex = 0
        Me.VsTabControl1.Size = New System.Drawing.Size(781, 383)
        Me.VsTabControl1.TabIndex = 6
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.White
        Me.TabPage2.Controls.Add(Me.UcLogo1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(773, 357)
        Me.TabPage2.TabIndex = 0
        Me.TabPage2.Text = "NORLEREL"
        '
        'UcLogo1
        '
        Me.UcLogo1.BackColor = System.Drawing.Color.White
        Me.UcLogo1.Location = New System.Drawing.Point(155, 89)
        Me.UcLogo1.Name = "UcLogo1"
        Me.UcLogo1.Size = New System.Drawing.Size(467, 147)
        Me.UcLogo1.TabIndex = 0
        '
        'f메인화면
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1264, 676)
        Me.Controls.Add(Me.VsTabControl1)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.FlowLayoutPanel1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MinimumSize = New System.Drawing.Size(1024, 715)
        Me.Name = "f메인화면"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "galvania 패트롤"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.pbLed2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbLed1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel11.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.VsTabControl1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents 시스템설정ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 순찰기록ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 데이터ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MonthCalendar1 As System.Windows.Forms.MonthCalendar
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnConnectStop As System.Windows.Forms.Button
    Friend WithEvents btnConnectStart As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents 회차별순찰기록ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 시차별순찰기록ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 사업장정보등록ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 운영자설정ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 시스템설정ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 기간별미순찰누락보고서ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PC포맷전자료복사ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 데이터백업ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 데이터복구ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 순찰이상상황등록ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 순찰기록삭제ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PC포맷전자료복사ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer_Notify As System.Windows.Forms.Timer
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 순찰리더기등록ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 순찰자등록ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 순찰지점등록ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 도우미ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 순찰기록다운로드ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 일반검색ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 순찰자별검색ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 기기별검색ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 기간별검색ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 기간별이상상황ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents VsTabControl1 As VSTabControl
    Friend WithEvents Adobe리더PDF다운로드ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 메뉴얼보기ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents USB드라이버설치하기ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 코파스원격관리ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 소프트웨어저작권ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 장치관리자ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents pbLed2 As System.Windows.Forms.PictureBox
    Friend WithEvents pbLed1 As System.Windows.Forms.PictureBox
    Friend WithEvents Timer_LED As System.Windows.Forms.Timer
    Friend WithEvents 순찰기초기화ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UcLogo1 As ucLogo
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 경로지정ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VsImageButton1 As NordaRia.VSImageButton
    Friend WithEvents VsImageButton2 As NordaRia.VSImageButton
    Friend WithEvents VsImageButton3 As NordaRia.VSImageButton
    Friend WithEvents VsImageButton4 As NordaRia.VSImageButton
    Friend WithEvents VsImageButton5 As NordaRia.VSImageButton
    Friend WithEvents VsImageButton6 As NordaRia.VSImageButton
    Friend WithEvents Timer_Start As System.Windows.Forms.Timer
    Friend WithEvents 홈페이지ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 일자별미순찰ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
