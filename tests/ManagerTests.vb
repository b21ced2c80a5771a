''' <summary>
''' Works Form_Manager's process list, buttons and menus after opening it from the main window's
''' button. Row finds a list entry by its process name; a result of Nothing shows that a process is
''' not listed. Processes are started beforehand with Detach and ended afterwards with kill_Process.
''' Message texts come back from UI.Run in the order shown, which lets one test check the prompt for
''' each action in turn.
''' </summary>
Public Class ManagerTests
    ' Opens Form_Manager from the main window, as its button does, and waits for its list.
    Private Function OpenManager() As Global.KBoost.Form_Manager
        UI.Raise(UI.StartMain().Btn_Manager, "OnClick")
        Application.DoEvents()
        Return Global.KBoost.My.Forms.Form_Manager
    End Function

    Private Function Row(manager As Global.KBoost.Form_Manager, name As String) As ListViewItem
        ' FirstOrDefault returns Nothing when no row has the name, so callers can assert that a
        ' process is absent.
        Return manager.lvView.Items.Cast(Of ListViewItem).FirstOrDefault(Function(i) i.Text = name)
    End Function

    <Fact>
    Public Sub ListsTheProcessesNotInProclistWithDescriptionAndMemory()
        UI.Settings(UI.Quiet)
        ' The explorer copy of sleep has a name in Proclist, so it must be left out of the list
        ' while plain sleep is shown.
        Detach("sleep 300 & " & SleepNamed("explorer") & " 300")
        UI.Run(
            Sub()
                Dim manager = OpenManager()
                Dim sleep = Row(manager, "sleep")
                ' While LoadDescription is False, the description column shows this placeholder
                ' instead of a file description.
                Assert.Equal("X (설정에서 변경)", sleep.SubItems(1).Text)
                ' The memory column is a whole or decimal number followed by MB.
                Assert.Matches("^\d+(\.\d+)?MB$", sleep.SubItems(2).Text)
                Assert.Null(Row(manager, "explorer"))
                ' The option is shared module state, so setting it here and refreshing is enough
                ' to reload the list with descriptions.
                Global.KBoost.Database.LoadDescription = True
                manager.Menu_Refresh.PerformClick()
                Assert.NotEqual("X (설정에서 변경)", Row(manager, "sleep").SubItems(1).Text)
            End Sub)
        Global.KBoost.Module1.kill_Process("sleep")
        Global.KBoost.Module1.kill_Process("explorer")
    End Sub

    <Fact>
    Public Sub EndsTheSelectedProcessAndAddsItToTheExceptionList()
        UI.Settings(UI.Quiet)
        Detach("sleep 300")
        UI.Run(
            Sub()
                Dim manager = OpenManager()
                Row(manager, "sleep").Selected = True
                UI.Raise(manager.Btn_AddException, "OnClick")
                UI.Raise(manager.Btn_Kill, "OnClick")
                Assert.Null(Row(manager, "sleep"))
            End Sub)
        Assert.Equal({"선택한 프로세스를 추가했습니다.", "선택한 프로세스를 종료했습니다."}, UI.Messages)
        ' The name is appended to the exception file on a new line after the existing text.
        Assert.EndsWith(vbCrLf & "sleep", File.ReadAllText(UI.ExceptionFile))
        Assert.Equal(0, Running("sleep"))
    End Sub

    <Fact>
    Public Sub EachActionSaysWhichSelectionItNeeds()
        UI.Settings(UI.Quiet)
        UI.Run(
            Sub()
                Dim manager = OpenManager()
                ' With nothing selected, each button and then its menu counterpart shows the same
                ' prompt, so the expected texts appear twice, in this order.
                For Each button In {manager.Btn_Kill, manager.Btn_AddException, manager.Btn_Search}
                    UI.Raise(button, "OnClick")
                Next
                For Each item In {manager.Menu_KillSelectedProc, manager.Menu_AddException, manager.Menu_Search}
                    item.PerformClick()
                Next
            End Sub)
        Dim needs = {"종료할 프로세스를 선택해 주세요.", "제외 목록에 추가할 프로세스를 선택해 주세요.", "검색할 프로세스를 선택해 주세요."}
        Assert.Equal(needs.Concat(needs), UI.Messages)
    End Sub

    <Fact>
    Public Sub EditingExceptionsOffersTheKnownProgramsThenOpensTheFile()
        UI.Settings(UI.Quiet)
        UI.Run(
            Sub()
                Dim manager = OpenManager()
                ' The opened log is trimmed text with one target per line. After a Yes to the
                ' question, both the known-program list and the exception file are opened.
                Dim opened = UI.Opened(Sub() UI.Raise(manager.Btn_EditException, "OnClick")).Split(vbLf(0))
                Assert.Contains("http://tools.example/300", opened)
                Assert.Contains(UI.Folder.TrimEnd("/"c) & "\KBData\exception.txt", opened)
            End Sub, MsgBoxResult.Yes)
        Assert.StartsWith("잘 알려진 프로그램들의 프로세스 목록을 확인하시겠습니까?", UI.Messages.Single())
    End Sub

    <Fact>
    Public Sub DraggingTheBottomEdgeMakesTheWindowTallerButNeverShorter()
        UI.Settings(UI.Quiet)
        UI.Run(
            Sub()
                Dim manager = OpenManager()
                ' The bottom-edge dragger takes its height from the cursor's Y relative to the
                ' window's top while the left button is held.
                Dim height = manager.Height, listHeight = manager.lvView.Height
                Dim drag = Sub(y As Integer)
                               Cursor.Position = New Drawing.Point(manager.Left + 10, manager.Top + y)
                               UI.Raise(manager.SizeDragger, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, 10, 0, 0))
                           End Sub
                ' A drag 60 below the old height makes both the window and its list 60 taller.
                drag(height + 60)
                Assert.Equal(height + 60, manager.Height)
                Assert.Equal(listHeight + 60, manager.lvView.Height)
                ' A drag to 30 above the original height leaves the window at its dragged-out
                ' height.
                drag(height - 30)
                Assert.Equal(height + 60, manager.Height)
            End Sub)
    End Sub
End Class
