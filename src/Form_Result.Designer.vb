<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Result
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label_ProcCount = New System.Windows.Forms.Label()
        Me.Label_MB = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Btn_ShowMore = New System.Windows.Forms.Panel()
        Me.Btn_Close = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("맑은 고딕", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(21, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(152, 40)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "종료된 프로세스 수 : " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "총 회복된 메모리 : "
        '
        'Label_ProcCount
        '
        Me.Label_ProcCount.AutoSize = True
        Me.Label_ProcCount.Font = New System.Drawing.Font("맑은 고딕", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label_ProcCount.ForeColor = System.Drawing.Color.White
        Me.Label_ProcCount.Location = New System.Drawing.Point(164, 20)
        Me.Label_ProcCount.Name = "Label_ProcCount"
        Me.Label_ProcCount.Size = New System.Drawing.Size(57, 23)
        Me.Label_ProcCount.TabIndex = 14
        Me.Label_ProcCount.Text = "100개"
        '
        'Label_MB
        '
        Me.Label_MB.AutoSize = True
        Me.Label_MB.Font = New System.Drawing.Font("맑은 고딕", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label_MB.ForeColor = System.Drawing.Color.White
        Me.Label_MB.Location = New System.Drawing.Point(149, 41)
        Me.Label_MB.Name = "Label_MB"
        Me.Label_MB.Size = New System.Drawing.Size(77, 23)
        Me.Label_MB.TabIndex = 15
        Me.Label_MB.Text = "1000MB"
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 5000
        Me.ToolTip1.InitialDelay = 10
        Me.ToolTip1.ReshowDelay = 20
        '
        'Btn_ShowMore
        '
        Me.Btn_ShowMore.BackColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.Btn_ShowMore.BackgroundImage = My.Resources.Resources.List
        Me.Btn_ShowMore.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Btn_ShowMore.Location = New System.Drawing.Point(11, 49)
        Me.Btn_ShowMore.Name = "Btn_ShowMore"
        Me.Btn_ShowMore.Size = New System.Drawing.Size(20, 20)
        Me.Btn_ShowMore.TabIndex = 11
        Me.ToolTip1.SetToolTip(Me.Btn_ShowMore, "로그 파일을 열어 상세한 결과를 확인합니다.")
        '
        'Btn_Close
        '
        Me.Btn_Close.BackColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.Btn_Close.BackgroundImage = My.Resources.Resources.Quit
        Me.Btn_Close.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Btn_Close.Location = New System.Drawing.Point(11, 21)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(20, 20)
        Me.Btn_Close.TabIndex = 10
        '
        'Panel2
        '
        Me.Panel2.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.Panel2.Controls.Add(Me.Btn_ShowMore)
        Me.Panel2.Controls.Add(Me.Btn_Close)
        Me.Panel2.Location = New System.Drawing.Point(262, -1)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(40, 90)
        Me.Panel2.TabIndex = 12
        '
        'Form_Result
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(41, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(302, 88)
        Me.Controls.Add(Me.Label_MB)
        Me.Controls.Add(Me.Label_ProcCount)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Panel2)
        Me.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "Form_Result"
        Me.Text = "Form_Result"
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As Label
    Friend WithEvents Label_ProcCount As Label
    Friend WithEvents Label_MB As Label
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents Btn_Close As Panel
    Friend WithEvents Btn_ShowMore As Panel
    Friend WithEvents Panel2 As Panel
End Class
