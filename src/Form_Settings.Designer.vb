<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Settings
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
        Me.Btn_Close = New System.Windows.Forms.Panel()
        Me.CB_AskBeforeKill = New System.Windows.Forms.CheckBox()
        Me.CB_SaveLog = New System.Windows.Forms.CheckBox()
        Me.CB_ShowResult = New System.Windows.Forms.CheckBox()
        Me.CB_KillSvc = New System.Windows.Forms.CheckBox()
        Me.CB_CheckUpdate = New System.Windows.Forms.CheckBox()
        Me.CB_KillOnStart = New System.Windows.Forms.CheckBox()
        Me.CB_LoadDescription = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Btn_OpenLogFolder = New System.Windows.Forms.LinkLabel()
        Me.CB_LocationOnStart = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.CB_CheckNotice = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CB_BoostMode = New System.Windows.Forms.ComboBox()
        Me.SuspendLayout()
        '
        'Btn_Close
        '
        Me.Btn_Close.BackColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.Btn_Close.BackgroundImage = My.Resources.Resources.Quit
        Me.Btn_Close.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Btn_Close.Location = New System.Drawing.Point(460, 15)
        Me.Btn_Close.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(25, 25)
        Me.Btn_Close.TabIndex = 1
        '
        'CB_AskBeforeKill
        '
        Me.CB_AskBeforeKill.AutoSize = True
        Me.CB_AskBeforeKill.ForeColor = System.Drawing.Color.White
        Me.CB_AskBeforeKill.Location = New System.Drawing.Point(25, 66)
        Me.CB_AskBeforeKill.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.CB_AskBeforeKill.Name = "CB_AskBeforeKill"
        Me.CB_AskBeforeKill.Size = New System.Drawing.Size(166, 24)
        Me.CB_AskBeforeKill.TabIndex = 2
        Me.CB_AskBeforeKill.Text = "부스트 실행 전 확인"
        Me.ToolTip1.SetToolTip(Me.CB_AskBeforeKill, "부스트하기 전 '정말 부스트하시겠습니까?' 메시지를 띄웁니다.")
        Me.CB_AskBeforeKill.UseVisualStyleBackColor = True
        '
        'CB_SaveLog
        '
        Me.CB_SaveLog.AutoSize = True
        Me.CB_SaveLog.ForeColor = System.Drawing.Color.White
        Me.CB_SaveLog.Location = New System.Drawing.Point(25, 91)
        Me.CB_SaveLog.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.CB_SaveLog.Name = "CB_SaveLog"
        Me.CB_SaveLog.Size = New System.Drawing.Size(166, 24)
        Me.CB_SaveLog.TabIndex = 2
        Me.CB_SaveLog.Text = "부스트 시 로그 저장"
        Me.ToolTip1.SetToolTip(Me.CB_SaveLog, "\KBData\logs 폴더에 로그를 TXT 파일로 저장합니다." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "종료된 프로세스 목록, 회복된 메모리 결과를 담습니다.")
        Me.CB_SaveLog.UseVisualStyleBackColor = True
        '
        'CB_ShowResult
        '
        Me.CB_ShowResult.AutoSize = True
        Me.CB_ShowResult.ForeColor = System.Drawing.Color.White
        Me.CB_ShowResult.Location = New System.Drawing.Point(212, 66)
        Me.CB_ShowResult.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.CB_ShowResult.Name = "CB_ShowResult"
        Me.CB_ShowResult.Size = New System.Drawing.Size(166, 24)
        Me.CB_ShowResult.TabIndex = 2
        Me.CB_ShowResult.Text = "부스트 후 결과 보기"
        Me.ToolTip1.SetToolTip(Me.CB_ShowResult, "부스트 후 종료된 프로세스, 회복된 메모리 결과를 알려 줍니다." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "해당 부스트의 로그를 바로 열 수도 있습니다." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.CB_ShowResult.UseVisualStyleBackColor = True
        '
        'CB_KillSvc
        '
        Me.CB_KillSvc.AutoSize = True
        Me.CB_KillSvc.ForeColor = System.Drawing.Color.White
        Me.CB_KillSvc.Location = New System.Drawing.Point(212, 91)
        Me.CB_KillSvc.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.CB_KillSvc.Name = "CB_KillSvc"
        Me.CB_KillSvc.Size = New System.Drawing.Size(231, 24)
        Me.CB_KillSvc.TabIndex = 2
        Me.CB_KillSvc.Text = "부스트 시 불필요 서비스 중지"
        Me.ToolTip1.SetToolTip(Me.CB_KillSvc, "윈도우 서비스 중 잘 사용되지 않는 서비스를 종료합니다." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "해당 서비스를 사용하려면 수동으로 실행하거나 재부팅해야 합" &
        "니다.")
        Me.CB_KillSvc.UseVisualStyleBackColor = True
        '
        'CB_CheckUpdate
        '
        Me.CB_CheckUpdate.AutoSize = True
        Me.CB_CheckUpdate.ForeColor = System.Drawing.Color.White
        Me.CB_CheckUpdate.Location = New System.Drawing.Point(25, 199)
        Me.CB_CheckUpdate.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.CB_CheckUpdate.Name = "CB_CheckUpdate"
        Me.CB_CheckUpdate.Size = New System.Drawing.Size(161, 24)
        Me.CB_CheckUpdate.TabIndex = 2
        Me.CB_CheckUpdate.Text = "업데이트 자동 확인"
        Me.ToolTip1.SetToolTip(Me.CB_CheckUpdate, "KBoost 업데이트를 자동으로 확인하고," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "업데이트가 있을 경우 메시지를 띄웁니다.")
        Me.CB_CheckUpdate.UseVisualStyleBackColor = True
        '
        'CB_KillOnStart
        '
        Me.CB_KillOnStart.AutoSize = True
        Me.CB_KillOnStart.ForeColor = System.Drawing.Color.White
        Me.CB_KillOnStart.Location = New System.Drawing.Point(212, 199)
        Me.CB_KillOnStart.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.CB_KillOnStart.Name = "CB_KillOnStart"
        Me.CB_KillOnStart.Size = New System.Drawing.Size(231, 24)
        Me.CB_KillOnStart.TabIndex = 2
        Me.CB_KillOnStart.Text = "프로그램 시작 시 바로 부스트"
        Me.ToolTip1.SetToolTip(Me.CB_KillOnStart, "메인 창을 보여주기 전, '부스트 하시겠습니까?'라는 메시지를 띄웁니다." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "'예' 또는 엔터 " &
        "키를 누르면 빠르게 부스트할 수 있습니다.")
        Me.CB_KillOnStart.UseVisualStyleBackColor = True
        '
        'CB_LoadDescription
        '
        Me.CB_LoadDescription.AutoSize = True
        Me.CB_LoadDescription.ForeColor = System.Drawing.Color.White
        Me.CB_LoadDescription.Location = New System.Drawing.Point(25, 224)
        Me.CB_LoadDescription.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.CB_LoadDescription.Name = "CB_LoadDescription"
        Me.CB_LoadDescription.Size = New System.Drawing.Size(311, 24)
        Me.CB_LoadDescription.TabIndex = 2
        Me.CB_LoadDescription.Text = "선택 종료 창에서 프로세스 설명 불러오기"
        Me.ToolTip1.SetToolTip(Me.CB_LoadDescription, "프로세스 관리 창에서 프로세스 설명을 불러옵니다." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "관리자 권한일 경우 더 많은 설명을 불러올 수 " &
        "있습니다." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "관리 창의 프로세스 로딩 속도가 조금 느려집니다.")
        Me.CB_LoadDescription.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("맑은 고딕", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(46, 22)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(116, 25)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "KBoost 설정"
        '
        'Panel1
        '
        Me.Panel1.BackgroundImage = My.Resources.Resources.Settings
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel1.Enabled = False
        Me.Panel1.Location = New System.Drawing.Point(22, 24)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(25, 25)
        Me.Panel1.TabIndex = 4
        '
        'Btn_OpenLogFolder
        '
        Me.Btn_OpenLogFolder.AutoSize = True
        Me.Btn_OpenLogFolder.LinkColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.Btn_OpenLogFolder.Location = New System.Drawing.Point(45, 115)
        Me.Btn_OpenLogFolder.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Btn_OpenLogFolder.Name = "Btn_OpenLogFolder"
        Me.Btn_OpenLogFolder.Size = New System.Drawing.Size(115, 20)
        Me.Btn_OpenLogFolder.TabIndex = 5
        Me.Btn_OpenLogFolder.TabStop = True
        Me.Btn_OpenLogFolder.Text = "로그 폴더 열기.."
        '
        'CB_LocationOnStart
        '
        Me.CB_LocationOnStart.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_LocationOnStart.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CB_LocationOnStart.FormattingEnabled = True
        Me.CB_LocationOnStart.Items.AddRange(New Object() {"시스템 기본", "현재 부스트 창 위치", "화면 정중앙"})
        Me.CB_LocationOnStart.Location = New System.Drawing.Point(202, 288)
        Me.CB_LocationOnStart.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.CB_LocationOnStart.Name = "CB_LocationOnStart"
        Me.CB_LocationOnStart.Size = New System.Drawing.Size(242, 28)
        Me.CB_LocationOnStart.TabIndex = 6
        Me.CB_LocationOnStart.Text = "시스템 기본"
        Me.ToolTip1.SetToolTip(Me.CB_LocationOnStart, "이미 '현재 부스트 창 위치'를 선택했더라도 다시" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "해당 항목을 클릭하면 시작 위치를 다시 설정할 수 있습니다.")
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(22, 292)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(172, 20)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "프로그램 시작 시 위치 : "
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 5000
        Me.ToolTip1.InitialDelay = 10
        Me.ToolTip1.ReshowDelay = 20
        '
        'CB_CheckNotice
        '
        Me.CB_CheckNotice.AutoSize = True
        Me.CB_CheckNotice.ForeColor = System.Drawing.Color.White
        Me.CB_CheckNotice.Location = New System.Drawing.Point(25, 250)
        Me.CB_CheckNotice.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.CB_CheckNotice.Name = "CB_CheckNotice"
        Me.CB_CheckNotice.Size = New System.Drawing.Size(161, 24)
        Me.CB_CheckNotice.TabIndex = 2
        Me.CB_CheckNotice.Text = "공지사항 기능 사용"
        Me.CB_CheckNotice.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(22, 158)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(102, 20)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "부스트 모드 : "
        Me.ToolTip1.SetToolTip(Me.Label3, "준비 중인 기능입니다. 조금만 기다려 주세요ㅠㅠ")
        '
        'CB_BoostMode
        '
        Me.CB_BoostMode.Enabled = False
        Me.CB_BoostMode.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CB_BoostMode.FormattingEnabled = True
        Me.CB_BoostMode.Items.AddRange(New Object() {"적극 모드", "일반 모드", "안전 모드"})
        Me.CB_BoostMode.Location = New System.Drawing.Point(132, 152)
        Me.CB_BoostMode.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.CB_BoostMode.Name = "CB_BoostMode"
        Me.CB_BoostMode.Size = New System.Drawing.Size(312, 28)
        Me.CB_BoostMode.TabIndex = 6
        Me.CB_BoostMode.Text = "일반 모드"
        '
        'Form_Settings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(120.0!, 120.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(500, 345)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.CB_BoostMode)
        Me.Controls.Add(Me.CB_LocationOnStart)
        Me.Controls.Add(Me.Btn_OpenLogFolder)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.CB_KillSvc)
        Me.Controls.Add(Me.CB_CheckNotice)
        Me.Controls.Add(Me.CB_LoadDescription)
        Me.Controls.Add(Me.CB_SaveLog)
        Me.Controls.Add(Me.CB_KillOnStart)
        Me.Controls.Add(Me.CB_ShowResult)
        Me.Controls.Add(Me.CB_CheckUpdate)
        Me.Controls.Add(Me.CB_AskBeforeKill)
        Me.Controls.Add(Me.Btn_Close)
        Me.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "Form_Settings"
        Me.Text = "KBoost - 설정"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Btn_Close As Panel
    Friend WithEvents CB_AskBeforeKill As CheckBox
    Friend WithEvents CB_SaveLog As CheckBox
    Friend WithEvents CB_ShowResult As CheckBox
    Friend WithEvents CB_KillSvc As CheckBox
    Friend WithEvents CB_CheckUpdate As CheckBox
    Friend WithEvents CB_KillOnStart As CheckBox
    Friend WithEvents CB_LoadDescription As CheckBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Btn_OpenLogFolder As LinkLabel
    Friend WithEvents CB_LocationOnStart As ComboBox
    Friend WithEvents Label2 As Label
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents CB_CheckNotice As CheckBox
    Friend WithEvents Label3 As Label
    Friend WithEvents CB_BoostMode As ComboBox
End Class
