<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Manager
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
        Me.components = New System.ComponentModel.Container()
        Me.Btn_Refresh = New System.Windows.Forms.Panel()
        Me.Btn_Close = New System.Windows.Forms.Panel()
        Me.lvView = New System.Windows.Forms.ListView()
        Me.chname = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.chpid = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.chmemory = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Menu1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.Menu_KillSelectedProc = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_AddException = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Search = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Refresh = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Btn_Kill = New System.Windows.Forms.Panel()
        Me.Btn_AddException = New System.Windows.Forms.Panel()
        Me.Btn_EditException = New System.Windows.Forms.Panel()
        Me.Btn_Search = New System.Windows.Forms.Panel()
        Me.SizeDragger = New System.Windows.Forms.Panel()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Menu1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Btn_Refresh
        '
        Me.Btn_Refresh.BackColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.Btn_Refresh.BackgroundImage = My.Resources.Resources.refresh
        Me.Btn_Refresh.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Btn_Refresh.Location = New System.Drawing.Point(401, 67)
        Me.Btn_Refresh.Name = "Btn_Refresh"
        Me.Btn_Refresh.Size = New System.Drawing.Size(20, 20)
        Me.Btn_Refresh.TabIndex = 13
        Me.ToolTip1.SetToolTip(Me.Btn_Refresh, "프로세스 목록을 새로 고칩니다.")
        '
        'Btn_Close
        '
        Me.Btn_Close.BackColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.Btn_Close.BackgroundImage = My.Resources.Resources.Quit
        Me.Btn_Close.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Btn_Close.Location = New System.Drawing.Point(401, 12)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(20, 20)
        Me.Btn_Close.TabIndex = 12
        Me.ToolTip1.SetToolTip(Me.Btn_Close, "이 창을 닫습니다.")
        '
        'lvView
        '
        Me.lvView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.chname, Me.chpid, Me.chmemory})
        Me.lvView.ContextMenuStrip = Me.Menu1
        Me.lvView.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lvView.FullRowSelect = True
        Me.lvView.GridLines = True
        Me.lvView.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvView.Location = New System.Drawing.Point(9, 48)
        Me.lvView.MultiSelect = False
        Me.lvView.Name = "lvView"
        Me.lvView.Size = New System.Drawing.Size(382, 183)
        Me.lvView.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.lvView.TabIndex = 31
        Me.lvView.UseCompatibleStateImageBehavior = False
        Me.lvView.View = System.Windows.Forms.View.Details
        '
        'chname
        '
        Me.chname.Text = "프로세스 이름"
        Me.chname.Width = 129
        '
        'chpid
        '
        Me.chpid.Text = "프로세스 설명"
        Me.chpid.Width = 120
        '
        'chmemory
        '
        Me.chmemory.Text = "RAM 사용"
        Me.chmemory.Width = 80
        '
        'Menu1
        '
        Me.Menu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Menu_KillSelectedProc, Me.Menu_AddException, Me.Menu_Search, Me.Menu_Refresh})
        Me.Menu1.Name = "ContextMenuStrip1"
        Me.Menu1.Size = New System.Drawing.Size(287, 92)
        '
        'Menu_KillSelectedProc
        '
        Me.Menu_KillSelectedProc.Name = "Menu_KillSelectedProc"
        Me.Menu_KillSelectedProc.Size = New System.Drawing.Size(286, 22)
        Me.Menu_KillSelectedProc.Text = "해당 프로세스 종료"
        '
        'Menu_AddException
        '
        Me.Menu_AddException.Name = "Menu_AddException"
        Me.Menu_AddException.Size = New System.Drawing.Size(286, 22)
        Me.Menu_AddException.Text = "해당 프로세스를 종료 제외 목록에 추가"
        '
        'Menu_Search
        '
        Me.Menu_Search.Name = "Menu_Search"
        Me.Menu_Search.Size = New System.Drawing.Size(286, 22)
        Me.Menu_Search.Text = "해당 프로세스를 구글에 검색"
        '
        'Menu_Refresh
        '
        Me.Menu_Refresh.Name = "Menu_Refresh"
        Me.Menu_Refresh.Size = New System.Drawing.Size(286, 22)
        Me.Menu_Refresh.Text = "프로세스 리스트 새로 고침"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("맑은 고딕", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(29, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(104, 20)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "프로세스 관리"
        '
        'Panel1
        '
        Me.Panel1.BackgroundImage = My.Resources.Resources.List
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel1.Enabled = False
        Me.Panel1.Location = New System.Drawing.Point(10, 14)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(20, 20)
        Me.Panel1.TabIndex = 15
        '
        'Btn_Kill
        '
        Me.Btn_Kill.BackColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.Btn_Kill.BackgroundImage = My.Resources.Resources.remove
        Me.Btn_Kill.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Btn_Kill.Location = New System.Drawing.Point(401, 102)
        Me.Btn_Kill.Name = "Btn_Kill"
        Me.Btn_Kill.Size = New System.Drawing.Size(20, 20)
        Me.Btn_Kill.TabIndex = 13
        Me.ToolTip1.SetToolTip(Me.Btn_Kill, "선택한 프로세스를 종료합니다.")
        '
        'Btn_AddException
        '
        Me.Btn_AddException.BackColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.Btn_AddException.BackgroundImage = My.Resources.Resources.add
        Me.Btn_AddException.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Btn_AddException.Location = New System.Drawing.Point(401, 137)
        Me.Btn_AddException.Name = "Btn_AddException"
        Me.Btn_AddException.Size = New System.Drawing.Size(20, 20)
        Me.Btn_AddException.TabIndex = 13
        Me.ToolTip1.SetToolTip(Me.Btn_AddException, "선택한 프로세스를" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "종료 제외 목록에 추가합니다.")
        '
        'Btn_EditException
        '
        Me.Btn_EditException.BackColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.Btn_EditException.BackgroundImage = My.Resources.Resources.edit
        Me.Btn_EditException.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Btn_EditException.Location = New System.Drawing.Point(401, 172)
        Me.Btn_EditException.Name = "Btn_EditException"
        Me.Btn_EditException.Size = New System.Drawing.Size(20, 20)
        Me.Btn_EditException.TabIndex = 13
        Me.ToolTip1.SetToolTip(Me.Btn_EditException, "종료 제외 프로세스 목록을" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "메모장으로 직접 편집합니다.")
        '
        'Btn_Search
        '
        Me.Btn_Search.BackColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.Btn_Search.BackgroundImage = My.Resources.Resources.search
        Me.Btn_Search.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Btn_Search.Location = New System.Drawing.Point(401, 208)
        Me.Btn_Search.Name = "Btn_Search"
        Me.Btn_Search.Size = New System.Drawing.Size(20, 20)
        Me.Btn_Search.TabIndex = 13
        Me.ToolTip1.SetToolTip(Me.Btn_Search, "선택한 프로세스를 구글로 검색합니다.")
        '
        'SizeDragger
        '
        Me.SizeDragger.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.SizeDragger.Cursor = System.Windows.Forms.Cursors.SizeNESW
        Me.SizeDragger.Location = New System.Drawing.Point(-1, 235)
        Me.SizeDragger.Name = "SizeDragger"
        Me.SizeDragger.Size = New System.Drawing.Size(430, 5)
        Me.SizeDragger.TabIndex = 32
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 5000
        Me.ToolTip1.InitialDelay = 10
        Me.ToolTip1.ReshowDelay = 20
        '
        'Form_Manager
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(430, 240)
        Me.Controls.Add(Me.SizeDragger)
        Me.Controls.Add(Me.lvView)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Btn_Search)
        Me.Controls.Add(Me.Btn_EditException)
        Me.Controls.Add(Me.Btn_AddException)
        Me.Controls.Add(Me.Btn_Kill)
        Me.Controls.Add(Me.Btn_Refresh)
        Me.Controls.Add(Me.Btn_Close)
        Me.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "Form_Manager"
        Me.Text = "KBoost - 프로세스 관리"
        Me.Menu1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Btn_Refresh As Panel
    Friend WithEvents Btn_Close As Panel
    Friend WithEvents lvView As ListView
    Private WithEvents chname As ColumnHeader
    Private WithEvents chpid As ColumnHeader
    Private WithEvents chmemory As ColumnHeader
    Friend WithEvents Label1 As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Btn_Kill As Panel
    Friend WithEvents Btn_AddException As Panel
    Friend WithEvents Btn_EditException As Panel
    Friend WithEvents Btn_Search As Panel
    Friend WithEvents SizeDragger As Panel
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents Menu1 As ContextMenuStrip
    Friend WithEvents Menu_KillSelectedProc As ToolStripMenuItem
    Friend WithEvents Menu_AddException As ToolStripMenuItem
    Friend WithEvents Menu_Search As ToolStripMenuItem
    Friend WithEvents Menu_Refresh As ToolStripMenuItem
End Class
