''' <summary>
''' Checks Form1 in three stages: after Show it sits centred on the primary working area at the
''' location it had during Load, sized like 螢幕亮, with 漸亮 running; after 自動關閉.Tag reaches 2 it is
''' fully opaque with 暗圖 visible at child index 0; and part.exe run under mono exits with code 0
''' after writing a SendMessage line to standard error.
''' </summary>
Public Class Form1Tests

    <Fact>
    Public Sub StartCoversTheScreenCentreWithACopyOfItAndFadesIn()
        Using f As New Form1()
            Dim copiedAt As Point
            AddHandler f.Load, Sub() copiedAt = f.Location
            f.Show()
            Application.DoEvents()
            Dim area As Rectangle = Screen.PrimaryScreen.WorkingArea
            Assert.Equal("Ai 螢幕休眠", f.Text)
            Assert.Equal(f.螢幕亮.Size, f.Size)
            ' Doubling avoids integer halving and allows one pixel for odd leftovers: width 1920,
            ' form 801, offset 559 gives 1118+801-1920 = -1.
            Assert.InRange(2 * (f.Left - area.Left) + f.Width - area.Width, -1, 1)
            Assert.InRange(2 * (f.Top - area.Top) + f.Height - area.Height, -1, 1)
            Assert.Equal(copiedAt, f.Location)
            Assert.Equal(f.螢幕亮.Size, f.螢幕亮.BackgroundImage.Size)
            Assert.True(f.漸亮.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub FadeEndsWithTheDarkPictureInFrontBeforeTheDisplayIsTurnedOff()
        Using f As New Form1()
            f.Show()
            Dim clock As Stopwatch = Stopwatch.StartNew()
            ' The 10-second cap stops the loop from hanging if Tag never reaches 2.
            Do Until Val(f.自動關閉.Tag) = 2 OrElse clock.ElapsedMilliseconds > 10000
                Application.DoEvents()
            Loop
            ' Stopping the timer keeps the form from changing further while the asserts run.
            f.自動關閉.Enabled = False
            Assert.Equal(1.0, f.Opacity)
            Assert.Equal(2, f.自動關閉.Tag)
            Assert.True(f.暗圖.Visible)
            Assert.Equal(0, f.Controls.GetChildIndex(f.暗圖))
        End Using
    End Sub

    <Fact>
    Public Sub ProgramTurnsTheDisplayOffAndEndsByItself()
        Dim start As New ProcessStartInfo("mono", """" & IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "part.exe") & """") With {
            .UseShellExecute = False, .RedirectStandardError = True}
        Using p As Process = Process.Start(start)
            ' Reading standard error before waiting keeps a full pipe from blocking the child
            ' process.
            Dim errors = p.StandardError.ReadToEndAsync()
            Dim ended As Boolean = p.WaitForExit(20000)
            ' Killing on timeout keeps the process from outliving the test.
            If Not ended Then p.Kill()
            Assert.True(ended)
            Assert.Equal(0, p.ExitCode)
            Assert.Matches("SendMessage \(\d+, 0x112, 0xf170, 0x2\)", errors.Result)
        End Using
    End Sub
End Class
