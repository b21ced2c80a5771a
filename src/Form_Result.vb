''' <summary>
''' Lets the user drag this borderless-style result window by pressing the left mouse button
''' anywhere on its surface. A close button dismisses it, and a show-more button opens the file at
''' logLocation through Explorer. If that file does not exist, a warning is shown instead. Callers
''' set logLocation before the button is used.
''' </summary>
Public Class Form_Result
    Dim IsFormBeingDragged As Boolean = False
    ''' <summary>
    ''' Client-area point of the left press; MouseMove treats it as the grab offset.
    ''' </summary>
    Dim MouseDownX As Integer
    Dim MouseDownY As Integer
    Public logLocation As String

    Private Sub Form_MouseDown(sender As Object, e As MouseEventArgs) Handles MyBase.MouseDown
        If (e.Button = MouseButtons.Left) Then
            IsFormBeingDragged = True
            MouseDownX = e.X
            MouseDownY = e.Y
        End If
    End Sub

    Private Sub Form_MouseUp(sender As Object, e As MouseEventArgs) Handles MyBase.MouseUp
        If (e.Button = MouseButtons.Left) Then
            IsFormBeingDragged = False
        End If
    End Sub

    Private Sub Form_MouseMove(sender As Object, e As MouseEventArgs) Handles MyBase.MouseMove
        If (IsFormBeingDragged) Then
            Dim temp As Point
            With temp
                ' Moves by cursor delta: form X=100, grabbed at e.X=20, cursor at e.X=30 gives
                ' X=110, and the grab point stays under the cursor.
                .X = Me.Location.X + (e.X - MouseDownX)
                .Y = Me.Location.Y + (e.Y - MouseDownY)
                Me.Location = temp
            End With
        End If
    End Sub

    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub

    Private Sub Btn_ShowMore_Click(sender As Object, e As EventArgs) Handles Btn_ShowMore.Click
        If My.Computer.FileSystem.FileExists(logLocation) Then
            ' Quotes the path so spaces in it survive on Explorer's command line.
            Shell("explorer """ + logLocation + """", AppWinStyle.NormalFocus)
        Else
            MsgBox("로그를 찾을 수 없습니다." + vbNewLine + "이 기능을 사용하려면 로그를 사용해야 합니다.", MsgBoxStyle.Exclamation)
        End If
    End Sub

    Private Sub Form_Result_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = My.Resources.KBoost
    End Sub
End Class
