''' <summary>The banner, the demo video link and the hidden (Dev) buttons.</summary>
Public Class LinkAndDevButtonTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance of this class for each test, so each test gets its own freshly
    ''' shown window, and Dispose closes it afterwards.
    ''' </summary>
    Private ReadOnly form As C_A_H_T = OpenForm()

    Public Sub Dispose() Implements IDisposable.Dispose
        form.Close()
    End Sub

    <Fact>
    Public Sub BannerShowsTheHandAndTheTipAndOpensTheSite()
        ' Hovering the banner must switch the form's cursor to a hand and show the tip, whose
        ' window xwininfo finds by its title and reports as IsViewable only while it is shown.
        MovePointerTo(form.PictureBox1)
        Assert.Equal(Cursors.Hand, form.Cursor)
        Assert.Contains("IsViewable", Run("xwininfo", "-name ""Visit developer's site"""))
        MovePointerTo(form.Label2)
        Assert.Equal(Cursors.Default, form.Cursor)
        Raise(form.PictureBox1, "OnClick", EventArgs.Empty)
        Assert.True(WasOpened("http://jalvidor.weebly.com/"))
    End Sub

    ''' <summary>Moves the real pointer to the middle of the control and lets the form see it.</summary>
    Private Sub MovePointerTo(control As Control)
        ' For a 100x40 control this gives client point (50,20), which is then converted to screen
        ' coordinates; odd sizes round down.
        Dim middle As Drawing.Point = control.PointToScreen(New Drawing.Point(control.Width \ 2, control.Height \ 2))
        Run("xdotool", "mousemove " & middle.X & " " & middle.Y)
        Dim waited As Stopwatch = Stopwatch.StartNew()
        ' Pumping messages for a full second gives the form time to handle the pointer's enter and
        ' hover, so the cursor and tip checks that follow see the result.
        Do While waited.ElapsedMilliseconds < 1000
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
    End Sub

    <Fact>
    Public Sub DemoLinkOpensTheVideo()
        Raise(form.LinkLabel1, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(form.LinkLabel1.Links(0)))
        Assert.True(WasOpened("https://www.youtube.com/watch?v=FNxybM3g_70"))
    End Sub

    <Fact>
    Public Sub DevButtonsResetTheBackupCountAndShowTheChangelogAgain()
        ' A non-zero count is set first so that the reset to 0 can be seen; Button7 must show
        ' exactly one message, which Press("OK") closes.
        GTA_IV_Animation_Tool.My.MySettings.Default.BackupCountStr = 5
        Assert.Equal({"Reset to 0"}, Raise(form.Button7, "OnClick", EventArgs.Empty, Press("OK")))
        Assert.Equal(0, GTA_IV_Animation_Tool.My.MySettings.Default.BackupCountStr)
        Raise(form.Button8, "OnClick", EventArgs.Empty)
        ' Clearing the opener log before the next window opens means WasOpened succeeds only if
        ' that new window, after Button8, opens the changelog again.
        File.Delete(OpenedLog)
        OpenForm().Close()
        Assert.True(WasOpened(Path.Combine(Path.GetTempPath(), "C.A.H.T. v1.1 changelog.txt")))
    End Sub

End Class
