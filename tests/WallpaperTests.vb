''' <summary>
''' Sets choices on a started frmMain, presses 実行, then reads back the wallpaper it writes or checks
''' that none is written. Pictures are plain green, so Drawn finds the trial notice and the calendar
''' as any non-green pixel. Ticks are driven by hand after Timer1 stops, with OldTime moved back to
''' make a change due.
''' </summary>
Public Class WallpaperTests

    Public Sub New()
        Reset()
    End Sub

    ' File mode with the given fit, calendar and block settings; returns the wallpaper written.
    Private Function FileMode(ByVal w As Integer, ByVal h As Integer, ByVal fit As String, Optional ByVal setup As Action(Of frmMain) = Nothing) As Bitmap
        Using frm = Started()
            frm.rdoFileMode.Checked = True
            frm.txtFilePath.Text = Path.Combine(Pictures(w, h, "p.bmp"), "p.bmp")
            DirectCast(frm.GroupBox1.Controls("rdo" & fit), RadioButton).Checked = True
            If setup IsNot Nothing Then setup(frm)
            Submit(frm)
            frm.Timer1.Stop()
        End Using
        Using b As New Bitmap(Wallpaper)
            ' A copy is returned because a Bitmap loaded from a file keeps that file locked, and
            ' the next test's Reset must delete it.
            Return New Bitmap(b)
        End Using
    End Function

    ' The topmost drawn row in the calendar's columns, below the trial notice.
    Private Function CalendarTop(ByVal bmp As Bitmap) As Integer
        ' Starting at row 60 skips the notice band. Only the rightmost 240 columns, where the
        ' calendar goes, are scanned, and -1 means no calendar was drawn.
        For y = 60 To bmp.Height - 1
            If Drawn(bmp, New Rectangle(bmp.Width - 240, y, 240, 1)) Then Return y
        Next
        Return -1
    End Function

    <Fact>
    Public Sub FileModeDrawsTheCalendarAndNoticeOnThePicture()
        Using bmp = FileMode(600, 900, "Tate")
            ' Fitted by height on a 1000-row screen, a 600 by 900 picture becomes 666 wide
            ' (600*1000\900), with one pixel allowed for rounding. The default lower-right place
            ' puts the calendar in the last box.
            Assert.Equal(Screen.Height, bmp.Height)
            Assert.Equal(600 * Screen.Height \ 900, bmp.Width, 1.0)
            Assert.True(Drawn(bmp, New Rectangle(10, 10, 200, 20)))
            Assert.True(Drawn(bmp, New Rectangle(bmp.Width - 240, bmp.Height - 200, 200, 140)))
        End Using
    End Sub

    <Fact>
    Public Sub FitByWidthAndAutoRefitByHeight()
        Using bmp = FileMode(1200, 600, "Yoko")
            Assert.Equal(Screen.Width, bmp.Width)
            Assert.Equal(600 * Screen.Width \ 1200, bmp.Height, 1.0)
        End Using
        ' Too low when fitted by width: fitted by height, wider than the screen, the notice in the
        ' centred part that shows.
        Using bmp = FileMode(Screen.Width * 3, Screen.Height, "Auto")
            ' With W as the screen width, fitting by width would leave this picture H/3 high.
            ' Fitted by height the scale is 1, so it stays 3W wide and the middle third shown
            ' begins at x=W.
            Assert.Equal(Screen.Height, bmp.Height)
            Assert.Equal(Screen.Width * 3, bmp.Width, 1.0)
            Assert.False(Drawn(bmp, New Rectangle(10, 10, 200, 20)))
            Assert.True(Drawn(bmp, New Rectangle(Screen.Width + 10, 10, 200, 20)))
        End Using
    End Sub

    <Fact>
    Public Sub CalendarBlocksAndPlacement()
        ' Two months stack up from the bottom and so start at least 150 rows above a single month.
        ' The top-right place starts within the top quarter. With no calendar the strip stays
        ' empty.
        Dim thisMonth = CalendarTop(FileMode(600, 900, "Tate"))
        Dim twoMonths = CalendarTop(FileMode(600, 900, "Tate", Sub(frm) frm.rdoTogetsuJigetsu.Checked = True))
        Assert.InRange(twoMonths, 60, thisMonth - 150)
        Dim rightTop = CalendarTop(FileMode(600, 900, "Tate", Sub(frm) frm.rdoRightTop.Checked = True))
        Assert.InRange(rightTop, 60, Screen.Height \ 4)
        Assert.Equal(-1, CalendarTop(FileMode(600, 900, "Tate", Sub(frm) frm.chkCalender.Checked = False)))
    End Sub

    <Fact>
    Public Sub FileModeRefusesAMissingFileAndOtherTypes()
        ' Pictures writes p.png in BMP format, since it uses JPEG only for .jpg names, so the
        ' second refusal comes from the file's type by name, not from its content.
        Dim folder = Pictures(600, 900, "p.png")
        Using frm = Started()
            frm.rdoFileMode.Checked = True
            frm.txtFilePath.Text = Path.Combine(folder, "none.jpg")
            Assert.Equal({"ファイルが見つかりません。再度指定してから実行してください。"}, Answering(DialogResult.OK, Sub() Submit(frm)))
            frm.txtFilePath.Text = Path.Combine(folder, "p.png")
            Assert.Equal({"ファイルが不正です。画像ファイル(JPG/BMP)を指定しなおしてから実行してください。"}, Answering(DialogResult.OK, Sub() Submit(frm)))
            Assert.True(frm.Visible)
        End Using
        Assert.False(File.Exists(Wallpaper))
    End Sub

    <Fact>
    Public Sub FolderModePicksOneOfItsPictures()
        Dim folder = Pictures(600, 900, "a.jpg", "b.bmp", "c.txt")
        Using frm = Started()
            frm.txtFolderPath.Text = folder
            Submit(frm)
            Assert.True(frm.Timer1.Enabled)
            frm.Timer1.Stop()
        End Using
        ' Both pictures are 600 by 900 and c.txt is not a picture, so this height holds whichever
        ' picture is picked.
        Using bmp As New Bitmap(Wallpaper)
            Assert.Equal(Screen.Height, bmp.Height)
        End Using
    End Sub

    <Fact>
    Public Sub FolderModeRefusesAFolderWithoutPictures()
        Using frm = Started()
            frm.txtFolderPath.Text = Pictures(600, 900, "c.txt")
            Assert.Equal({"画像ファイル(JPG/BMP)が見つかりません。" & vbCrLf & "画像ファイルを含むフォルダを指定しなおしてから実行してください。"},
                         Answering(DialogResult.OK, Sub() Submit(frm)))
            Assert.True(frm.Visible)
            Assert.False(frm.Timer1.Enabled)
        End Using
        Assert.False(File.Exists(Wallpaper))
    End Sub

    <Fact>
    Public Sub ZeroMinutesAsksFirst()
        Using frm = Started()
            frm.txtFolderPath.Text = Pictures(600, 900, "a.jpg")
            frm.rdoMinutes.Checked = True
            frm.numMinute.Value = 0
            ' Zero minutes brings one question first. Cancel leaves everything off, while OK goes
            ' on with a one-second timer interval.
            Assert.Single(Answering(DialogResult.Cancel, Sub() Submit(frm)))
            Assert.False(frm.Timer1.Enabled)
            Assert.False(File.Exists(Wallpaper))
            Assert.Single(Answering(DialogResult.OK, Sub() Submit(frm)))
            Assert.Equal(1000, frm.Timer1.Interval)
            Assert.True(File.Exists(Wallpaper))
            frm.Timer1.Stop()
            ' A change a second must not pile up memory: each picture left behind is megabytes.
            Dim before = Diagnostics.Process.GetCurrentProcess().WorkingSet64
            For i = 1 To 20
                Tick(frm)
            Next
            ' Twenty ticks within 20,000,000 bytes allows under a megabyte kept per change.
            Assert.True(Diagnostics.Process.GetCurrentProcess().WorkingSet64 - before < 20000000L)
        End Using
    End Sub

    <Theory>
    <InlineData("rdoDay", 0, False)>
    <InlineData("rdoDay", -24, True)>
    <InlineData("rdoHour", -1, True)>
    <InlineData("rdoMinutes", 0, True)>
    <InlineData("rdoMinutes", 0, False, True)>
    <InlineData("rdoFileMode", -24, True)>
    Public Sub TimerChangesThePictureWhenDue(ByVal timing As String, ByVal hoursAgo As Integer, ByVal changes As Boolean, Optional ByVal emptied As Boolean = False)
        Using frm = Started()
            frm.txtFolderPath.Text = Pictures(600, 900, "a.jpg")
            frm.txtFilePath.Text = Path.Combine(frm.txtFolderPath.Text, "a.jpg")
            ' Controls.Find with True searches nested containers. The rdoFileMode row switches to
            ' file mode and keeps the default Day timing.
            DirectCast(frm.Controls.Find(timing, True)(0), RadioButton).Checked = True
            Submit(frm)
            frm.Timer1.Stop()
            Tick(frm)
            ' Deleting this tick's wallpaper leaves only the tick after OldTime moves back to
            ' decide the result: a day not yet passed, or an emptied folder, writes none.
            File.Delete(Wallpaper)
            ' A folder emptied while the timer runs leaves the old wallpaper.
            If emptied Then File.Delete(Path.Combine(frm.txtFolderPath.Text, "a.jpg"))
            frm.OldTime = Now.AddHours(hoursAgo)
            Tick(frm)
            Assert.Equal(changes, File.Exists(Wallpaper))
        End Using
    End Sub

End Class
