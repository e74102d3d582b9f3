' Shows a nearly transparent window sized to the 螢幕亮 control, paints that control with a capture
' of the screen behind it, then fades the window in. Once the window is fully opaque, the 漸亮 timer
' hands off to the 自動關閉 timer, whose Tag works as a two-step state: the first tick shows 暗圖, and
' the second sends the monitor power command and ends the process. Sizing and centering must
' finish before 造型視窗 runs, because the capture uses the form's final position.
Imports System.Runtime.InteropServices

Public Class Form1

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Opacity = 0.01 '造型視窗多含黑影
        If Me.WindowState = FormWindowState.Normal Then
            Text = "Ai 螢幕休眠"
        End If

        If Me.WindowState = FormWindowState.Minimized Then
            Text = "Ai 螢幕休眠" '離開時將被 Ai 拿回來
        End If

        If Me.WindowState = FormWindowState.Maximized Then
            Text = "Ai 螢幕休眠" '離開時將被 Ai 拿回來
        End If
        '==================================
        Size = New Size(螢幕亮.Width, 螢幕亮.Height)
        CenterToScreen()
        造型視窗()
    End Sub

    Sub 造型視窗()

        '從螢幕邊緣到用戶工作的地方(視窗邊緣)的距離:
        Dim 視窗邊緣寬度 As Integer = Width
        Dim 視窗邊緣 As Size = ClientSize
        ' Half the width not taken by the client area is the side border; for example, a Width of
        ' 216 with a client width of 200 gives 8.
        Dim 間隙 As Integer = (視窗邊緣寬度 - 視窗邊緣.Width) / 2
        '========================================================================================
        '寬距: Body之左邊緣對齊form左邊緣
        Dim 寬距 As Integer = Width - 視窗邊緣.Width + (螢幕亮.Left - 間隙)
        ' Adding the border, title bar and control offset turns form coordinates into the screen
        ' point under the control, so the copied image matches what lies behind it.
        Dim 高距 As Integer = Height - 視窗邊緣.Height + (螢幕亮.Top - 間隙) 'body上邊緣對齊form上邊緣
        '現在,爲Body建一個位圖,將其繪製到位圖中:
        Dim 位圖 As New Bitmap(螢幕亮.Width, 螢幕亮.Height)
        Dim 畫布 As Graphics
        畫布 = Graphics.FromImage(位圖)
        '將Body後面的螢幕畫面複製到位圖中:
        畫布.CopyFromScreen(Me.Left + 寬距, Me.Top + 高距, 0, 0, 螢幕亮.Size)
        畫布.Dispose()
        ' 將位圖設定為Body的背景圖:
        螢幕亮.BackgroundImage = New Bitmap(位圖)
        位圖.Dispose()
        ' 確定BODY是可見的,在窗口的最頂:
        螢幕亮.BringToFront()
        螢幕亮.Visible = True
        '開始漸亮的效果:
        漸亮.Enabled = True
    End Sub

    Private Sub 漸亮_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles 漸亮.Tick
        ' Starting from 0.01, about 50 ticks bring the opacity to 1.
        Opacity += 0.02
        If Opacity >= 1 Then
            漸亮.Enabled = False
            '啟動自動關閉
            自動關閉.Tag = 1
            自動關閉.Enabled = True
        End If


    End Sub

    Const SC_MONITORPOWER = &HF170
    Const WM_SYSCOMMAND = &H112

    <DllImport("user32.dll", EntryPoint:="SendMessage")> _
    Private Shared Function SendMessage(ByVal hWnd As Integer, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    End Function


    Private Sub 自動關閉_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles 自動關閉.Tick
        ' Val reads the Tag state, so 暗圖 is shown one timer interval before the display is turned
        ' off.
        Select Case Val(自動關閉.Tag)
            Case 1
                暗圖.BringToFront()
                暗圖.Visible = True
                自動關閉.Tag = 2
            Case 2

                '現在關閉螢幕:
                ' lParam 2 asks for the display to power off, not low power.

                SendMessage(Handle.ToInt32(), WM_SYSCOMMAND, SC_MONITORPOWER, 2)
                ' End after Close stops the whole application, not only this form.
                Me.Close()
                End
        End Select
    End Sub
End Class
