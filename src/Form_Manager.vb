''' <summary>
''' Lists running processes that are not on an exclusion list, with name, file description and
''' working-set memory, and lets the user kill, search for or exclude the selected one. ProcessView
''' rebuilds the list when the form is shown, from both refresh controls and after a kill; the
''' ListingRound counter lets a fill that yields through DoEvents notice a newer fill and stop. The
''' form has no border, so it is moved by dragging with the left button, and a dragger control grows
''' its height while keeping the gap between the form's and the list view's heights fixed. Button
''' and context-menu handlers mirror each other, and each reads the first column of the first
''' selected item.
''' </summary>
Public Class Form_Manager

    'Form Move Mode(Make Borderless Form works)
    Dim IsFormBeingDragged As Boolean = False
    Dim MouseDownX As Integer
    Dim MouseDownY As Integer

    ''' <summary>
    ''' Stores the grab point in form client coordinates; MouseMove measures movement against it.
    ''' </summary>
    Private Sub Form_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown

        If e.Button = MouseButtons.Left Then
            IsFormBeingDragged = True
            MouseDownX = e.X
            MouseDownY = e.Y
        End If

    End Sub

    Private Sub Form_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp

        If e.Button = MouseButtons.Left Then
            IsFormBeingDragged = False
        End If

    End Sub

    ''' <summary>
    ''' The form moves with the cursor, so the client-coordinate offset from the grab point is the
    ''' move delta: grabbing at (10,5) and reaching (14,5) shifts the form 4 px right, which puts
    ''' the cursor back at (10,5) relative to the form.
    ''' </summary>
    Private Sub Form_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove

        If IsFormBeingDragged Then
            Dim NewPoint As Point
            NewPoint = Me.Location
            NewPoint.X += e.X - MouseDownX
            NewPoint.Y += e.Y - MouseDownY
            Me.Location = NewPoint
        End If

    End Sub

    ''' <summary>
    ''' Set at load; these give the minimum form height and the fixed difference between the form's
    ''' and the list view's heights.
    ''' </summary>
    Dim originalFormHeight As Integer
    Dim originalListViewHeight As Integer
    Private Sub Form_Manager_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        originalFormHeight = Me.Height
        originalListViewHeight = lvView.Height

        Me.Icon = My.Resources.KBoost
    End Sub

    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub

    Private Sub SizeDragger_MouseMove(sender As Object, e As MouseEventArgs) Handles SizeDragger.MouseMove

        If e.Button = MouseButtons.Left Then
            ' MousePosition is in screen coordinates, so subtracting the form's top gives the
            ' wanted height; heights below the load-time height are ignored, so the form never
            ' gets shorter than it was at load.
            If MousePosition.Y - Me.Location.Y >= originalFormHeight Then 'Limit Dragger by Original Form Size
                Me.Size = New Size(Size.Width, MousePosition.Y - Me.Location.Y)
                ' With form 400 and list 300 at load, dragging the form to 500 sets the list to
                ' 500 - 100 = 400.
                lvView.Size = New Size(lvView.Size.Width, Me.Height - (originalFormHeight - originalListViewHeight))

            End If


        End If

    End Sub

    ' Counts the fills, so that a fill learns when a refresh has started another during its DoEvents.
    Dim ListingRound As Integer
    Private Sub ProcessView()
        ListingRound += 1
        Dim round As Integer = ListingRound
        Me.lvView.Items.Clear()

        ' IndexOf matches process names exactly and case-sensitively against this copy of the
        ' exclusion list.
        Dim except As New List(Of String)
        For Each word In Database.Proclist
            except.Add(word)
        Next

        For Each p As Process In Module1.GetProcesses()
            If except.IndexOf(p.ProcessName) < 0 Then
                Dim FileDesc As String 'File Description
                If Database.LoadDescription = True Then
                    Try
                        ' Reading the main module's path can throw for processes that cannot be
                        ' inspected; those rows show "-".
                        FileDesc = FileVersionInfo.GetVersionInfo(p.Modules(0).FileName).FileDescription
                    Catch ex As Exception
                        FileDesc = "-"
                    End Try
                Else
                    ' Placeholder text shown when description loading is turned off in settings.
                    FileDesc = "X (설정에서 변경)"
                End If
                ' Bytes are divided by 1024 twice and rounded to two decimals, e.g. 52428800 bytes
                ' gives "50MB".
                Dim lvt As String() = {p.ProcessName, FileDesc, Math.Round(((p.WorkingSet64 / 1024) / 1024), 2).ToString & "MB"}
                Dim itm As New ListViewItem(lvt)
                lvView.Items.Add(itm)

                ' Lets the window paint each row, but also lets click handlers run, including one
                ' that starts another fill.
                Application.DoEvents()
                ' A refresh meanwhile has cleared and filled the list anew; this fill stops.
                If round <> ListingRound Then Exit For
            End If
        Next
    End Sub

    Private Sub Btn_Refresh_Click(sender As Object, e As EventArgs) Handles Btn_Refresh.Click
        ProcessView()
    End Sub

    ''' <summary>
    ''' With nothing selected, SelectedItems(0) throws and the bare Catch shows the select-a-process
    ''' message; the name gets ".exe" appended and is escaped before the search opens.
    ''' </summary>
    Private Sub Btn_Search_Click(sender As Object, e As EventArgs) Handles Btn_Search.Click
        Try
            Dim processNameLV As String = lvView.SelectedItems(0).SubItems(0).Text
            Process.Start("http://www.google.co.kr/search?q=" & Uri.EscapeDataString(processNameLV & ".exe"))

        Catch
            MsgBox("검색할 프로세스를 선택해 주세요.", MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub Btn_Kill_Click(sender As Object, e As EventArgs) Handles Btn_Kill.Click
        Try
            ' The list is rebuilt only if the kill call returns without throwing.
            Module1.kill_Process(lvView.SelectedItems(0).SubItems(0).Text)
            MsgBox("선택한 프로세스를 종료했습니다.", MsgBoxStyle.Information)
            ProcessView()
        Catch ex As Exception
            MsgBox("종료할 프로세스를 선택해 주세요.", MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub Btn_AddException_Click(sender As Object, e As EventArgs) Handles Btn_AddException.Click
        Try
            ' Appends the name on a new line of the exclusion file; the list is not refreshed
            ' here.
            My.Computer.FileSystem.WriteAllText(Database.ExceptionTXTLocation, vbNewLine & lvView.SelectedItems(0).SubItems(0).Text, True)
            MsgBox("선택한 프로세스를 추가했습니다.", MsgBoxStyle.Information)
        Catch ex As Exception
            ' The exception type is compared by name: ArgumentOutOfRangeException comes from
            ' SelectedItems(0) when nothing is selected, and any other error is reported as the
            ' file being inaccessible.
            If ex.GetType.ToString = "System.ArgumentOutOfRangeException" Then
                MsgBox("제외 목록에 추가할 프로세스를 선택해 주세요.", MsgBoxStyle.Critical)
            Else
                MsgBox("제외 목록 파일에 접근할 수 없습니다.", MsgBoxStyle.Critical)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Optionally opens a reference page in the browser, then opens the exclusion file through
    ''' explorer for editing.
    ''' </summary>
    Private Sub Btn_EditException_Click(sender As Object, e As EventArgs) Handles Btn_EditException.Click
        If MsgBox("잘 알려진 프로그램들의 프로세스 목록을 확인하시겠습니까?" & vbNewLine & "복사-붙여넣기로 해당 프로그램을 쉽게 제외할 수 있습니다.", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Shell("explorer http://tools.example/300", AppWinStyle.NormalFocus)
        End If
        Try
            Shell("explorer """ & Database.ExceptionTXTLocation & """", AppWinStyle.NormalFocus)
        Catch ex As Exception
            MsgBox("제외 목록 파일에 접근할 수 없습니다.", MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as the Kill button.
    ''' </summary>
    Private Sub Menu_KillSelectedProc_Click(sender As Object, e As EventArgs) Handles Menu_KillSelectedProc.Click
        Try
            kill_Process(lvView.SelectedItems(0).SubItems(0).Text)
            MsgBox("선택한 프로세스를 종료했습니다.", MsgBoxStyle.Information)
            ProcessView()
        Catch ex As Exception
            MsgBox("종료할 프로세스를 선택해 주세요.", MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub Menu_Search_Click(sender As Object, e As EventArgs) Handles Menu_Search.Click
        Try
            Dim processNameLV As String = lvView.SelectedItems(0).SubItems(0).Text
            Process.Start("http://www.google.co.kr/search?q=" & Uri.EscapeDataString(processNameLV & ".exe"))

        Catch
            MsgBox("검색할 프로세스를 선택해 주세요.", MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as the Add Exception button.
    ''' </summary>
    Private Sub Menu_AddException_Click(sender As Object, e As EventArgs) Handles Menu_AddException.Click
        Try
            My.Computer.FileSystem.WriteAllText(Database.ExceptionTXTLocation, vbNewLine & lvView.SelectedItems(0).SubItems(0).Text, True)
            MsgBox("선택한 프로세스를 추가했습니다.", MsgBoxStyle.Information)
        Catch ex As Exception
            If ex.GetType.ToString = "System.ArgumentOutOfRangeException" Then
                MsgBox("제외 목록에 추가할 프로세스를 선택해 주세요.", MsgBoxStyle.Critical)
            Else
                MsgBox("제외 목록 파일에 접근할 수 없습니다.", MsgBoxStyle.Critical)
            End If
        End Try
    End Sub

    Private Sub Menu_Refresh_Click(sender As Object, e As EventArgs) Handles Menu_Refresh.Click
        ProcessView()
    End Sub

    ''' <summary>
    ''' The first fill runs on Shown, after the form is visible, so rows can appear as they are
    ''' added.
    ''' </summary>
    Private Sub Form_Manager_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ProcessView()
    End Sub
End Class
