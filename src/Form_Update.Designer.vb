<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Form_Update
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
    '코드 편집기를 사용하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.BtnNo = New System.Windows.Forms.Button()
        Me.TB_UpdateInfo = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.BtnYes = New System.Windows.Forms.Button()
        Me.Btn_Close = New System.Windows.Forms.Panel()
        Me.SuspendLayout()
        '
        'BtnNo
        '
        Me.BtnNo.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.BtnNo.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.BtnNo.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Silver
        Me.BtnNo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnNo.ForeColor = System.Drawing.Color.White
        Me.BtnNo.Location = New System.Drawing.Point(294, 358)
        Me.BtnNo.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnNo.Name = "BtnNo"
        Me.BtnNo.Size = New System.Drawing.Size(138, 34)
        Me.BtnNo.TabIndex = 14
        Me.BtnNo.Text = "지금 안 함"
        Me.BtnNo.UseVisualStyleBackColor = True
        '
        'TB_UpdateInfo
        '
        Me.TB_UpdateInfo.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.TB_UpdateInfo.Location = New System.Drawing.Point(16, 71)
        Me.TB_UpdateInfo.Margin = New System.Windows.Forms.Padding(4)
        Me.TB_UpdateInfo.Multiline = True
        Me.TB_UpdateInfo.Name = "TB_UpdateInfo"
        Me.TB_UpdateInfo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TB_UpdateInfo.Size = New System.Drawing.Size(416, 276)
        Me.TB_UpdateInfo.TabIndex = 13
        '
        'Panel1
        '
        Me.Panel1.BackgroundImage = My.Resources.Resources.Report
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel1.Enabled = False
        Me.Panel1.Location = New System.Drawing.Point(18, 25)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(25, 25)
        Me.Panel1.TabIndex = 11
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("맑은 고딕", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(41, 24)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(216, 25)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "새 업데이트가 있습니다"
        '
        'BtnYes
        '
        Me.BtnYes.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.BtnYes.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.BtnYes.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Silver
        Me.BtnYes.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnYes.ForeColor = System.Drawing.Color.White
        Me.BtnYes.Location = New System.Drawing.Point(149, 358)
        Me.BtnYes.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnYes.Name = "BtnYes"
        Me.BtnYes.Size = New System.Drawing.Size(138, 34)
        Me.BtnYes.TabIndex = 15
        Me.BtnYes.Text = "업데이트"
        Me.BtnYes.UseVisualStyleBackColor = True
        '
        'Btn_Close
        '
        Me.Btn_Close.BackColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.Btn_Close.BackgroundImage = My.Resources.Resources.Quit
        Me.Btn_Close.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Btn_Close.Location = New System.Drawing.Point(406, 15)
        Me.Btn_Close.Margin = New System.Windows.Forms.Padding(4)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(25, 25)
        Me.Btn_Close.TabIndex = 16
        '
        'Form_Update
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(120.0!, 120.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(449, 404)
        Me.Controls.Add(Me.Btn_Close)
        Me.Controls.Add(Me.BtnYes)
        Me.Controls.Add(Me.BtnNo)
        Me.Controls.Add(Me.TB_UpdateInfo)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "Form_Update"
        Me.Text = "KBoost - 업데이트"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents BtnNo As Button
    Friend WithEvents TB_UpdateInfo As TextBox
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Label1 As Label
    Friend WithEvents BtnYes As Button
    Friend WithEvents Btn_Close As Panel
End Class
