''' <summary>
''' Drives frmMain through start-up, saved settings, the key and About menus, the tray menu and the
''' browse buttons. Each test checks what shows, whether Timer1 runs and whether the wallpaper is
''' written. Started builds each form. Answering's timer callback handles the modal windows that a
''' click opens while that click is still blocked. Settings reach the next form only through
''' dc.conf.
''' </summary>
Public Class FormTests

    ''' <summary>
    ''' xUnit makes a new instance for each test, so calling Reset here starts every test with no
    ''' dc.conf, no wallpaper and a fresh dc.ini.
    ''' </summary>
    Public Sub New()
        Reset()
    End Sub

    <Fact>
    Public Sub StartWithNothingSavedShowsTheSettings()
        Using frm = Started()
            ' With no dc.conf, ReadConf's defaults give folder mode with an empty folder path, so
            ' the form is expected to stay on show with nothing run.
            Assert.True(frm.Visible)
            Assert.Equal(1.0, frm.Opacity)
            Assert.False(frm.Timer1.Enabled)
            Assert.False(File.Exists(Wallpaper))
        End Using
    End Sub

    ' Starts the program with file mode and a picture saved in the settings.
    Private Function StartedWithAFile() As frmMain
        ReadConf()
        dcMode = "File"
        dcFilePath = Path.Combine(Pictures(800, 600, "a.bmp"), "a.bmp")
        SaveConf()
        Return Started()
    End Function

    <Fact>
    Public Sub StartWithASavedFileRunsSubmit()
        Using frm = StartedWithAFile()
            Assert.True(File.Exists(Wallpaper))
            Assert.True(frm.Timer1.Enabled)
            Assert.False(frm.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub SettingsComeBackOnTheNextStart()
        Dim folder = Pictures(800, 600, "a.bmp")
        Using frm = Started()
            ' Every choice here differs from ReadConf's defaults (Folder, Auto, Day, 1, True,
            ' RightBottom, Togetsu, Small), so any setting not saved and read back fails below.
            frm.rdoFileMode.Checked = True
            frm.txtFilePath.Text = Path.Combine(folder, "a.bmp")
            frm.txtFolderPath.Text = folder
            frm.rdoYoko.Checked = True
            frm.rdoMinutes.Checked = True
            frm.numMinute.Value = 5
            frm.chkCalender.Checked = False
            frm.rdoRightTop.Checked = True
            frm.rdoTogetsuJigetsu.Checked = True
            frm.rdoLarge.Checked = True
            Submit(frm)
        End Using
        Using frm = Started()
            Assert.True(frm.rdoFileMode.Checked)
            Assert.Equal(Path.Combine(folder, "a.bmp"), frm.txtFilePath.Text)
            Assert.Equal(folder, frm.txtFolderPath.Text)
            Assert.True(frm.rdoYoko.Checked)
            Assert.True(frm.rdoMinutes.Checked)
            Assert.Equal(5D, frm.numMinute.Value)
            Assert.False(frm.chkCalender.Checked)
            Assert.True(frm.rdoRightTop.Checked)
            Assert.True(frm.rdoTogetsuJigetsu.Checked)
            Assert.True(frm.rdoLarge.Checked)
        End Using
    End Sub

    <Fact>
    Public Sub AWrongKeyKeepsTheRestriction()
        Dim shown As String = Nothing
        ' The saved key should show in the key box. Any typed key fails, because KaijoKey is a new
        ' GUID each run.
        File.WriteAllText(Path.Combine(Application.StartupPath, "dc.ini"), "KEY:saved" & vbCrLf)
        Using frm = Started()
            Dim said = Answering(DialogResult.OK, AddressOf frm.試用制限の解除ToolStripMenuItem.PerformClick,
                                 Sub(f)
                                     Dim key = DirectCast(f, frmKey)
                                     If shown Is Nothing Then
                                         shown = key.txtKaijoKey.Text
                                         key.txtKaijoKey.Text = "1234-5678"
                                         ' The click is posted so that it runs after this tick's
                                         ' handler returns. The shown guard stops later ticks,
                                         ' which still find frmKey open, from typing and clicking
                                         ' again.
                                         key.BeginInvoke(New MethodInvoker(AddressOf key.btnSave.PerformClick))
                                     End If
                                 End Sub)
            Assert.Equal({"キーが正しくありません。正しいキーを入力してください。"}, said)
            Assert.Equal("saved", shown)
            ' The wrong key is still kept in MyKaijoKey, and RiyoSeigen, which compares it with
            ' KaijoKey, stays True.
            Assert.True(RiyoSeigen)
            Assert.Equal("1234-5678", MyKaijoKey)
        End Using
    End Sub

    <Fact>
    Public Sub AboutShowsTheProgramsValues()
        Dim labels As String() = Nothing
        Using frm = Started()
            Answering(DialogResult.OK, AddressOf frm.バージョン情報ToolStripMenuItem.PerformClick,
                      Sub(f)
                          Dim about = DirectCast(f, frmAbout)
                          labels = {about.lblAppName.Text, about.lblVersion.Text, about.lblUpdateDate.Text, about.lblAuthor.Text}
                          about.Close()
                      End Sub)
        End Using
        Assert.Equal({MyAppName, MyAppVersion, MyAppUpdateDate, MyAppAuthor}, labels)
    End Sub

    <Fact>
    Public Sub TrayMenuShowsTheSettingsAndStopsTheTimer()
        Using frm = StartedWithAFile()
            Assert.True(frm.Timer1.Enabled)
            frm.ToolStripMenuItem1.PerformClick()
            Assert.True(frm.Visible)
            Assert.False(frm.Timer1.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub BrowseButtonsFillThePathBoxes()
        Dim folder = Pictures(800, 600, "a.bmp")
        Using frm = Started()
            Answering(DialogResult.OK, AddressOf frm.btnFolderSelect.PerformClick,
                      Sub(f)
                          ' The path is set on the dialog component and the modal window is closed
                          ' with OK, as if a folder were picked. The program should then copy
                          ' SelectedPath into txtFolderPath.
                          frm.FolderBrowserDialog1.SelectedPath = folder
                          f.DialogResult = DialogResult.OK
                      End Sub)
            Assert.Equal(folder, frm.txtFolderPath.Text)
            frm.rdoFileMode.Checked = True
            Answering(DialogResult.OK, AddressOf frm.btnFileSelect.PerformClick,
                      Sub(f)
                          ' Mono's file dialog: the file name box, then 開く.
                          Dim name = f.Controls.OfType(Of ComboBox)()(1)
                          ' Comparing the text first means the accept button is pressed only once,
                          ' although the timer keeps calling this while the dialog stays open.
                          If name.Text <> Path.Combine(folder, "a.bmp") Then
                              name.Text = Path.Combine(folder, "a.bmp")
                              DirectCast(f.AcceptButton, Button).PerformClick()
                          End If
                      End Sub)
            Assert.Equal(Path.Combine(folder, "a.bmp"), frm.txtFilePath.Text)
        End Using
    End Sub

End Class
