Imports System.Net
Imports System.IO
Imports System.Text

Public Class Form_Update
    ''' <summary>
    ''' Drag state shared by the three mouse handlers: MouseDown sets it, MouseUp clears it, and
    ''' MouseMove reads it to move the window.
    ''' </summary>
    Dim IsFormBeingDragged As Boolean = False
    Dim MouseDownX As Integer
    Dim MouseDownY As Integer

    Private Sub Form_MouseDown(sender As Object, e As MouseEventArgs) Handles Me.MouseDown
        If e.Button = MouseButtons.Left Then
            IsFormBeingDragged = True
            MouseDownX = e.X
            MouseDownY = e.Y
        End If
    End Sub

    Private Sub Form_MouseUp(sender As Object, e As MouseEventArgs) Handles Me.MouseUp
        If e.Button = MouseButtons.Left Then
            IsFormBeingDragged = False
        End If
    End Sub

    Private Sub Form_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles MyBase.MouseMove
        If IsFormBeingDragged Then
            Dim temp As Point = New Point()
            ' Moves the form by the pointer's offset from where it was grabbed. If it was grabbed
            ' at (10, 5) and is now at (14, 5), the form shifts 4 pixels right, which puts the
            ' grab point back under the pointer.
            temp.X = Me.Location.X + (e.X - MouseDownX)
            temp.Y = Me.Location.Y + (e.Y - MouseDownY)
            Me.Location = temp
            temp = Nothing
        End If
    End Sub

    Private Sub Form_Update_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Dim WebC As New Net.WebClient
            ' Loads the whole update text, decoded as code page 949; if the download or the read
            ' fails, the form is closed instead.
            Dim StreamR As New StreamReader(WebC.OpenRead("http://updates.example/Apps/KBoost/update_info.txt"), Encoding.GetEncoding(949))
            TB_UpdateInfo.Text = StreamR.ReadToEnd
            StreamR.Close()
        Catch ex As Exception
            GotoMain()
        End Try

        Me.Icon = My.Resources.KBoost
        My.Computer.Audio.PlaySystemSound(System.Media.SystemSounds.Asterisk)
    End Sub

    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        GotoMain()
    End Sub

    Private Sub BtnNo_Click(sender As Object, e As EventArgs) Handles BtnNo.Click
        GotoMain()
    End Sub

    Private Sub BtnYes_Click(sender As Object, e As EventArgs) Handles BtnYes.Click
        Try
            ' The arguments are an empty user name and password, no progress dialog, a 5000 ms
            ' connection timeout, and overwrite of any updater.exe already in the startup folder.
            My.Computer.Network.DownloadFile(
                    "http://updates.example/Apps/KBoost/KBUpdate.exe",
                     Application.StartupPath & "\updater.exe",
                         "",
                         "",
                         False,
                         5000,
                         True)
            ' The updater is started first, then End stops this program at once, so no code after
            ' it runs.
            Shell(Application.StartupPath & "\updater.exe", AppWinStyle.NormalFocus)
            End
        Catch ex As Exception
            MsgBox("업데이트 진행 중 오류가 발생했습니다.", vbExclamation)
        End Try
    End Sub

    Private Sub GotoMain()
        Me.Close()
    End Sub
End Class
