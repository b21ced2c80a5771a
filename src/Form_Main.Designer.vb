<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Main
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
        Me.Btn_Report = New System.Windows.Forms.Panel()
        Me.Btn_Settings = New System.Windows.Forms.Panel()
        Me.Btn_Manager = New System.Windows.Forms.Panel()
        Me.Btn_Close = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label_Last_Boost = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ProTip = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.Notice = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.SuspendLayout()
        '
        'Btn_Report
        '
        Me.Btn_Report.BackColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.Btn_Report.BackgroundImage = Global.KBoost.My.Resources.Resources.Report
        Me.Btn_Report.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Btn_Report.Location = New System.Drawing.Point(525, 146)
        Me.Btn_Report.Margin = New System.Windows.Forms.Padding(4)
        Me.Btn_Report.Name = "Btn_Report"
        Me.Btn_Report.Size = New System.Drawing.Size(25, 25)
        Me.Btn_Report.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.Btn_Report, "KBoost에 건의 또는 버그 신고를 보냅니다.")
        '
        'Btn_Settings
        '
        Me.Btn_Settings.BackColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.Btn_Settings.BackgroundImage = Global.KBoost.My.Resources.Resources.Settings
        Me.Btn_Settings.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Btn_Settings.Location = New System.Drawing.Point(525, 102)
        Me.Btn_Settings.Margin = New System.Windows.Forms.Padding(4)
        Me.Btn_Settings.Name = "Btn_Settings"
        Me.Btn_Settings.Size = New System.Drawing.Size(25, 25)
        Me.Btn_Settings.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.Btn_Settings, "설정 창을 엽니다.")
        '
        'Btn_Manager
        '
        Me.Btn_Manager.BackColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.Btn_Manager.BackgroundImage = Global.KBoost.My.Resources.Resources.List
        Me.Btn_Manager.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Btn_Manager.Location = New System.Drawing.Point(525, 62)
        Me.Btn_Manager.Margin = New System.Windows.Forms.Padding(4)
        Me.Btn_Manager.Name = "Btn_Manager"
        Me.Btn_Manager.Size = New System.Drawing.Size(25, 25)
        Me.Btn_Manager.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.Btn_Manager, "프로세스 개별 관리 창을 엽니다." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "제외 프로세스 설정, 선택 종료 등이 가능합니다.")
        '
        'Btn_Close
        '
        Me.Btn_Close.BackColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.Btn_Close.BackgroundImage = Global.KBoost.My.Resources.Resources.Quit
        Me.Btn_Close.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Btn_Close.Location = New System.Drawing.Point(525, 19)
        Me.Btn_Close.Margin = New System.Windows.Forms.Padding(4)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(25, 25)
        Me.Btn_Close.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.Btn_Close, "이 창을 닫습니다.")
        '
        'Panel1
        '
        Me.Panel1.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.Panel1.Enabled = False
        Me.Panel1.Location = New System.Drawing.Point(512, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(50, 188)
        Me.Panel1.TabIndex = 4
        '
        'Label_Last_Boost
        '
        Me.Label_Last_Boost.AutoSize = True
        Me.Label_Last_Boost.ForeColor = System.Drawing.Color.White
        Me.Label_Last_Boost.Location = New System.Drawing.Point(6, 162)
        Me.Label_Last_Boost.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_Last_Boost.Name = "Label_Last_Boost"
        Me.Label_Last_Boost.Size = New System.Drawing.Size(132, 20)
        Me.Label_Last_Boost.TabIndex = 5
        Me.Label_Last_Boost.Text = "최근 부스트 : 없음"
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 5000
        Me.ToolTip1.InitialDelay = 10
        Me.ToolTip1.ReshowDelay = 20
        '
        'ProTip
        '
        Me.ProTip.BalloonTipText = "KBoost를 처음 실행하시거나, 최근 업데이트하셨나요? 여기를 클릭해 사용 도움말을 확인해 보세요."
        Me.ProTip.BalloonTipTitle = "KBoost 도움말을 확인해 보세요!"
        Me.ProTip.Text = "KBoost"
        Me.ProTip.Visible = True
        '
        'Notice
        '
        Me.Notice.Text = "KBoost"
        Me.Notice.Visible = True
        '
        'Form_Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(120.0!, 120.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(43, Byte), Integer))
        Me.BackgroundImage = Global.KBoost.My.Resources.Resources.Unboosted
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ClientSize = New System.Drawing.Size(562, 188)
        Me.Controls.Add(Me.Label_Last_Boost)
        Me.Controls.Add(Me.Btn_Report)
        Me.Controls.Add(Me.Btn_Settings)
        Me.Controls.Add(Me.Btn_Manager)
        Me.Controls.Add(Me.Btn_Close)
        Me.Controls.Add(Me.Panel1)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Form_Main"
        Me.Text = "KBoost - 메인"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Button1 As Button
    Friend WithEvents Btn_Report As Panel
    Friend WithEvents Btn_Settings As Panel
    Friend WithEvents Btn_Manager As Panel
    Friend WithEvents Btn_Close As Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label_Last_Boost As Label
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents ProTip As NotifyIcon
    Friend WithEvents Notice As NotifyIcon
End Class
