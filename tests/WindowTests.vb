''' <summary>
''' Checks Form_Result's Show More button with logging off and then on, and checks that every
''' borderless window moves by the distance it is dragged and hides through its Btn_Close. UI.Run
''' ends each window as a user would, and UI.Opened reports which file the button asked to open.
''' </summary>
Public Class WindowTests
    <Fact>
    Public Sub TheResultWindowSaysTheLogIsMissingOrOpensItAndCloses()
        ' show_log=False keeps SaveLog off, so the first boost writes no log and Show More reports
        ' that the log is missing.
        UI.Settings(UI.Quiet.Concat({"ask_before_kill=False", "show_log=False"}).ToArray())
        Dim opened As String = Nothing
        UI.Run(
            Sub()
                Dim main = UI.StartMain()
                Dim result = Global.KBoost.My.Forms.Form_Result
                UI.Raise(main, "OnDoubleClick")
                UI.Raise(result.Btn_ShowMore, "OnClick")
                ' SaveLog is switched on in memory, so the second boost writes a log for Show More
                ' to open.
                Global.KBoost.Database.SaveLog = True
                UI.Raise(main, "OnDoubleClick")
                opened = UI.Opened(Sub() UI.Raise(result.Btn_ShowMore, "OnClick"))
                UI.Raise(result.Btn_Close, "OnClick")
                Assert.True(result.IsDisposed)
            End Sub)
        Assert.Equal("로그를 찾을 수 없습니다." & vbNewLine & "이 기능을 사용하려면 로그를 사용해야 합니다.", UI.Messages.Single())
        Dim log = Directory.GetFiles(Path.Combine(UI.KBData, "logs")).Single()
        ' The opened path joins the program folder and the log name with backslashes.
        Assert.Equal(UI.Folder.TrimEnd("/"c) & "\KBData\logs\" & Path.GetFileName(log), opened)
    End Sub

    <Fact>
    Public Sub EveryBorderlessWindowMovesByDraggingAndClosesByItsButton()
        UI.Settings(UI.Quiet)
        UI.Serve("update_info.txt", "새 버전")
        UI.Run(
            Sub()
                Dim main = UI.StartMain()
                With Global.KBoost.My.Forms
                    For Each window As Object In {.Form_Settings, .Form_Manager, .Form_Result, .Form_Update, main}
                        window.Show()
                        Dim start As Drawing.Point = window.Location
                        ' A press at (10,10) and a move to (15,13) should shift the window by
                        ' (5,3).
                        UI.Raise(window, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 10, 10, 0))
                        UI.Raise(window, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, 15, 13, 0))
                        UI.Raise(window, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 15, 13, 0))
                        ' A move after the button is released must not move the window any
                        ' further.
                        UI.Raise(window, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, 40, 40, 0))
                        Assert.Equal(start + New Drawing.Size(5, 3), window.Location)
                        UI.Raise(window.Controls.Find("Btn_Close", True)(0), "OnClick")
                        Assert.False(window.Visible)
                    Next
                End With
                ' Closing the main window also hides its tray notice icon.
                Assert.False(main.Notice.Visible)
            End Sub)
    End Sub
End Class
