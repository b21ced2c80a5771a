''' <summary>
''' Provides a borderless settings window that can be dragged with the left mouse button and that
''' edits shared option values. On load, each check box and combo box is filled from the shared
''' option variables. Btn_Close compares every control against those variables and, only when at
''' least one differs, copies all of them back, calls saveOption and shows a confirmation, then
''' closes either way. The drag handlers share IsFormBeingDragged and the press offsets, so
''' MouseMove moves the form only between a left-button press and release. Picking the special
''' start-location item writes the main window's current position to the INI file at once, apart
''' from the Close button.
''' </summary>
Public Class Form_Settings
    ' Make dragging borderless form
    Dim IsFormBeingDragged As Boolean = False
    ' Capture the cursor's position before MouseDown event
    Dim MouseDownX As Integer
    ''' <summary>
    ''' Together with MouseDownX, holds the point inside the form where the drag began, in client
    ''' coordinates, so the grab point stays under the cursor while moving.
    ''' </summary>
    Dim MouseDownY As Integer


    Private Sub Form_MouseDown(sender As Object, e As MouseEventArgs) Handles MyBase.MouseDown
        ' Form dragging
        If e.Button = MouseButtons.Left Then
            IsFormBeingDragged = True
            MouseDownX = e.X
            MouseDownY = e.Y
        End If
    End Sub

    Private Sub Form_MouseUp(sender As Object, e As MouseEventArgs) Handles MyBase.MouseUp
        If e.Button = MouseButtons.Left Then
            IsFormBeingDragged = False
        End If
    End Sub

    Private Sub Form_MouseMove(sender As Object, e As MouseEventArgs) Handles MyBase.MouseMove
        'Window moving
        If IsFormBeingDragged Then

            Dim temp As Point = New Point
            ' e.X is relative to the form, so its difference from the press point is the cursor's
            ' movement; pressed at X 40 and now at 55, the form shifts right by 15.
            temp.X = Me.Location.X + (e.X - MouseDownX)
            temp.Y = Me.Location.Y + (e.Y - MouseDownY)
            Me.Location = temp
            temp = Nothing
        End If
    End Sub

    Private Sub Form_Settings_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' make settings visible
        CB_AskBeforeKill.Checked = AskBeforeKill
        CB_CheckUpdate.Checked = CheckUpdate
        CB_KillOnStart.Checked = KillOnStart
        CB_KillSvc.Checked = KillServices
        CB_LoadDescription.Checked = LoadDescription
        CB_SaveLog.Checked = SaveLog
        CB_ShowResult.Checked = ShowResult
        CB_LocationOnStart.SelectedItem = LocationOnStart
        CB_BoostMode.SelectedItem = BoostMode
        CB_CheckNotice.Checked = CheckNotice

        Me.Icon = My.Resources.KBoost
    End Sub

    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        ' A single changed control causes the whole set to be rewritten; with no change nothing is
        ' saved and no message appears.
        If Not (CB_AskBeforeKill.Checked = AskBeforeKill And CB_CheckUpdate.Checked = CheckUpdate And CB_KillOnStart.Checked = KillOnStart And CB_KillSvc.Checked = KillServices And CB_LoadDescription.Checked = LoadDescription And CB_SaveLog.Checked = SaveLog And CB_ShowResult.Checked = ShowResult And CB_LocationOnStart.SelectedItem = LocationOnStart And CB_BoostMode.SelectedItem = BoostMode And CB_CheckNotice.Checked = CheckNotice) Then
            AskBeforeKill = CB_AskBeforeKill.Checked
            CheckUpdate = CB_CheckUpdate.Checked
            KillOnStart = CB_KillOnStart.Checked
            KillServices = CB_KillSvc.Checked
            LoadDescription = CB_LoadDescription.Checked
            SaveLog = CB_SaveLog.Checked
            ShowResult = CB_ShowResult.Checked
            ' ToString needs an item selected in each combo box, since SelectedItem is Nothing
            ' without a selection.
            LocationOnStart = CB_LocationOnStart.SelectedItem.ToString
            BoostMode = CB_BoostMode.SelectedItem.ToString
            CheckNotice = CB_CheckNotice.Checked
            saveOption()
            MsgBox("설정을 성공적으로 저장했습니다.", MsgBoxStyle.Information)
        End If
        Me.Close()
    End Sub

    Private Sub Btn_OpenLogFolder_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles Btn_OpenLogFolder.LinkClicked
        Shell("explorer " & Application.StartupPath & "\KBData\logs", AppWinStyle.NormalFocus)
    End Sub

    Private Sub CB_LocationOnStart_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles CB_LocationOnStart.SelectionChangeCommitted, CB_BoostMode.SelectionChangeCommitted
        ' This handler also receives CB_BoostMode events, so the sender check keeps boost mode
        ' changes from recording the position.
        If sender Is CB_LocationOnStart AndAlso CB_LocationOnStart.SelectedItem = "현재 부스트 창 위치" Then
            FormLocationLeft = Form_Main.Left
            FormLocationTop = Form_Main.Top
            ' Written straight to the INI file, so the position is stored even if the form is
            ' later closed without other changes.
            writeIni(SettingsINILocation, "Settings", "FormLocationLeft", FormLocationLeft.ToString)
            writeIni(SettingsINILocation, "Settings", "FormLocationTop", FormLocationTop.ToString)
            MsgBox("프로그램 시작 위치가" & vbCrLf & "현재 부스트 창 위치로 설정되었습니다.", MsgBoxStyle.Information)
        End If
    End Sub
End Class
