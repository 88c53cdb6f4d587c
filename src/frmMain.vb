''' <summary>
''' A tray wallpaper changer. On load the stored settings fill the radio buttons and text boxes, and
''' Submit copies them back, checks the chosen file or folder, saves them and starts Timer1. Each
''' tick compares the clock with OldTime and, when the chosen period has passed, passes a picture to
''' ChangeWallpPaper: either the fixed file or a random one from the folder. ChangeWallpPaper scales
''' the picture to the screen area and can draw this month's calendar (and next month's) with
''' weekend and holiday colours from getDateAttr. It then saves the result as a BMP under
''' MyAppDataPath and sets it as the centred wallpaper. Showing the form from the tray, or changing
''' mode, stops Timer1, so changes resume only after another Submit.
''' </summary>
Public Class frmMain
    ''' <summary>
    ''' Time of the previous tick; Timer1_Tick compares the current day or hour against it to detect
    ''' that a period boundary has passed.
    ''' </summary>
    Public OldTime As Date
    ''' <summary>
    ''' Stays False when Form1_Load went straight into Submit; frmMain_Shown then hides the form
    ''' instead of leaving it on screen, and sets it True afterwards.
    ''' </summary>
    Public LoadFlag As Boolean
    ''' <summary>
    ''' Set by folder-mode Submit right after it draws a wallpaper, so the next tick only records
    ''' OldTime instead of changing the picture again; every tick clears it.
    ''' </summary>
    Public ShokaiFlag As Boolean
    ''' <summary>
    ''' bgWidth and bgHight, the largest window size less 12 pixels, serve as the visible screen
    ''' area for both scaling and calendar placement.
    ''' </summary>
    Private Sub ChangeWallpPaper(ByVal ImageFilePath As String)
        Dim bgWidth, bgHight As Integer
        Dim CalHeight As Integer
        Dim DispWdStart, DispWdEnd As Integer
        Dim DispHeightStart, DispHeightEnd As Integer
        Dim FontSizeWd As Integer
        Dim FlameFont, FlameFontToday As System.Drawing.Font
        Dim WdCount As Integer
        Dim bmp As System.Drawing.Bitmap
        Dim daywriteA As Integer
        Dim dw1 As Integer
        Dim i As Integer
        Dim DWork As DateAttr
        Dim jmax As Integer
        Dim d0 As Date
        Dim daycount As Integer
        Dim strString As String
        Dim FontObject As System.Drawing.Font
        Dim objScale As Size = System.Windows.Forms.SystemInformation.MaxWindowTrackSize
        bgWidth = objScale.Width - 12
        objScale = System.Windows.Forms.SystemInformation.MaxWindowTrackSize
        bgHight = objScale.Height - 12
        Dim myBitmap As Bitmap
        ' SelectFile gives "" when the folder no longer holds a picture; a picture that is gone or
        ' cannot be read leaves the old wallpaper.
        Try
            myBitmap = New System.Drawing.Bitmap(ImageFilePath)
        Catch ex As Exception
            Exit Sub
        End Try

        Dim hight0, width0 As Integer

        hight0 = myBitmap.Height
        width0 = myBitmap.Width
        ' Tate fits the height and Yoko fits the width, keeping the aspect ratio; the Double
        ' products are converted to Integer for the Bitmap size.
        Select Case dcPicSet

            Case "Tate"
                '高さで画像を合わせる
                bmp = New System.Drawing.Bitmap(myBitmap, width0 * (bgHight / hight0), bgHight)
            Case "Yoko"
                '横幅で画像を合わせる
                bmp = New System.Drawing.Bitmap(myBitmap, bgWidth, hight0 * (bgWidth / width0))
            Case "Auto"
                '自動設定
                If hight0 > width0 Then
                    '高さを合わせる
                    bmp = New System.Drawing.Bitmap(myBitmap, width0 * (bgHight / hight0), bgHight)
                Else
                    '横幅を合わせる
                    bmp = New System.Drawing.Bitmap(myBitmap, bgWidth, hight0 * (bgWidth / width0))
                    ' Example with a 1000x700 area and a 2000x1000 picture: fitting the width
                    ' gives 1000x500, whose 500000 pixels are under 700000, so it is redone by
                    ' height as 1400x700, and the centred wallpaper hides 200 pixels on each side.
                    If bgWidth * bgHight > bmp.Width * bmp.Height Then
                        '横幅に合わせた結果、小さくなった場合再度サイズ調整を行う
                        bmp.Dispose()
                        bmp = New System.Drawing.Bitmap(myBitmap, width0 * (bgHight / hight0), bgHight)
                    End If
                End If
        End Select

        Dim canvas As Graphics = Graphics.FromImage(bmp)

        ' Each choice sets the font size and the row pitch; daywriteA takes the pitch and is the
        ' unit for every calendar offset, one cell being that many pixels square.
        If rdoSmall.Checked = True Then
            FontSizeWd = 16       '１行の幅
            CalHeight = 30       '１行の高さ 
        ElseIf rdoMidium.Checked = True Then
            FontSizeWd = 20       '１行の幅
            CalHeight = 38       '１行の高さ 
        Else
            FontSizeWd = 24       '１行の幅
            CalHeight = 44       '１行の高さ 
        End If

        FlameFont = New Font("Times New Roman", FontSizeWd, FontStyle.Bold Or FontStyle.Italic)
        FlameFontToday = New Font("Times New Roman", FontSizeWd, FontStyle.Bold Or FontStyle.Italic Or FontStyle.Underline)


        daywriteA = CalHeight
        If chkCalender.Checked = True Then
            ' The wallpaper is centred, so a bitmap larger than the area loses equal margins on
            ' each side; the Disp* bounds mark the part that stays visible, and the calendar's
            ' left edge sits 8 cells left of DispWdEnd.
            If bgWidth < bmp.Width Then
                DispWdStart = (bmp.Width - bgWidth) / 2
                DispWdEnd = DispWdStart + bgWidth
            Else
                DispWdStart = 0
                DispWdEnd = bmp.Width
            End If

            If bgHight < bmp.Height Then
                DispHeightStart = (bmp.Height - bgHight) / 2
                DispHeightEnd = (bmp.Height - bgHight) / 2 + bgHight
            Else
                DispHeightStart = 0
                DispHeightEnd = bmp.Height
            End If

            ' Counts this month's week rows; dw1 is the day number that starts the second row.
            ' Example: if the 1st is a Wednesday (Weekday 4), dw1 = 5, and day 31 (i = 30) gives
            ' Int((31 - 5) / 7) + 1 = 4, its zero-based row, so jmax = 5.
            d0 = Today.Month & "/01"
            dw1 = 9 - Weekday(d0, vbSunday)
            For i = 1 To 31
                If d0.Month <> DateAdd(DateInterval.Day, i, d0).Month Then
                    Exit For
                End If
                WdCount = Int((i + 1 - dw1) / 7) + 1
            Next
            jmax = WdCount + 1

            ' The same count for next month, with the day reset to 1; the result goes to daycount
            ' and sizes the next-month block.
            d0 = DateAdd(DateInterval.Month, 1, Date.Today)
            d0 = DateSerial(d0.Year, d0.Month, 1)
            dw1 = 9 - Weekday(d0, vbSunday)
            For i = 1 To 31
                If d0.Month <> DateAdd(DateInterval.Day, i, d0).Month Then
                    Exit For
                End If
                WdCount = Int((i + 1 - dw1) / 7) + 1
            Next
            daycount = WdCount + 1


            ' Top placement pushes the block's bottom down from 0. Example with daywriteA 44 and
            ' jmax 5 in the one-month layout: DispHeightEnd = 374, so the heading lands at 374 -
            ' 44 * 8 = 22, half a row below the top. Bottom placement keeps the visible bottom
            ' edge.
            If rdoRightTop.Checked = True Then
                If rdoTogetsuJigetsu.Checked = True Then
                    DispHeightEnd = daywriteA * (jmax + daycount + 5.5)
                Else
                    DispHeightEnd = daywriteA * (jmax + 3.5)
                End If
            End If

            ' Next month is drawn at the bottom of the block first; DispHeightEnd then moves up by
            ' its rows plus one heading row, so the current month stacks above it.
            If rdoTogetsuJigetsu.Checked = True Then
                d0 = DateAdd(DateInterval.Month, 1, Date.Today)
                d0 = DateSerial(d0.Year, d0.Month, 1)
                strString = d0.Year & "/" & d0.Month & "  " & MN(d0.Month)
                ' Every text is drawn twice, black one pixel right and down and then in its
                ' colour, leaving a shadow that reads on any picture.
                canvas.DrawString(strString, FlameFont, Brushes.Black, DispWdEnd - daywriteA * 8 + 1, DispHeightEnd - daywriteA * (daycount + 3) + 1)
                canvas.DrawString(strString, FlameFont, Brushes.WhiteSmoke, DispWdEnd - daywriteA * 8, DispHeightEnd - daywriteA * (daycount + 3))
                ' i runs to 31, and the month test skips days that fall in the following month;
                ' row 0 starts daycount + 2 cells above DispHeightEnd.
                For i = 0 To 31
                    If d0.Month = DateAdd(DateInterval.Day, i, d0).Month Then
                        DWork = getDateAttr(DateAdd(DateInterval.Day, i, d0))
                        ' A single-digit day gets a leading space so that it lines up with
                        ' two-digit days in its cell.
                        strString = Trim(i + 1)
                        If strString.Length = 1 Then
                            strString = " " & strString
                        End If
                        canvas.DrawString(strString, FlameFont, Brushes.Black, DispWdEnd - daywriteA * 8 + DWork.x * daywriteA + 1, DispHeightEnd - daywriteA * (daycount + 2) + DWork.y * daywriteA + 1)
                        canvas.DrawString(strString, FlameFont, DWork.br, DispWdEnd - daywriteA * 8 + DWork.x * daywriteA, DispHeightEnd - daywriteA * (daycount + 2) + DWork.y * daywriteA)
                    End If
                Next
                DispHeightEnd = DispHeightEnd - daywriteA * (daycount + 2)
            End If

            ' The current month's heading sits jmax + 3 cells above DispHeightEnd, one row above
            ' its row 0.
            d0 = Today.Month & "/01"
            strString = d0.Year & "/" & d0.Month & "  " & MN(d0.Month)
            canvas.DrawString(strString, FlameFont, Brushes.Black, DispWdEnd - daywriteA * 8 + 1, DispHeightEnd - daywriteA * (jmax + 3) + 1)
            canvas.DrawString(strString, FlameFont, Brushes.WhiteSmoke, DispWdEnd - daywriteA * 8, DispHeightEnd - daywriteA * (jmax + 3))
            For i = 0 To 31
                If d0.Month = DateAdd(DateInterval.Day, i, d0).Month Then
                    DWork = getDateAttr(DateAdd(DateInterval.Day, i, d0))
                    strString = Trim(i + 1)
                    If strString.Length = 1 Then
                        strString = " " & strString
                    End If
                    ' Only today's number uses the underlined font.
                    If Today.Day = i + 1 Then
                        FontObject = FlameFontToday
                    Else
                        FontObject = FlameFont
                    End If
                    canvas.DrawString(strString, FontObject, Brushes.Black, DispWdEnd - daywriteA * 8 + DWork.x * daywriteA + 1, DispHeightEnd - daywriteA * (jmax + 2) + DWork.y * daywriteA + 1)
                    canvas.DrawString(strString, FontObject, DWork.br, DispWdEnd - daywriteA * 8 + DWork.x * daywriteA, DispHeightEnd - daywriteA * (jmax + 2) + DWork.y * daywriteA)
                End If
            Next

        End If

        ' When RiyoSeigen is True, a fixed notice is drawn near the top-left of the visible area,
        ' with the same shadow.
        If RiyoSeigen = True Then
            strString = "使用制限中です。シェアウエアにご協力お願いします。"
            canvas.DrawString(strString, FlameFont, Brushes.Black, DispWdStart + 11, DispHeightStart + 11)
            canvas.DrawString(strString, FlameFont, Brushes.White, DispWdStart + 10, DispHeightStart + 10)
        End If

        Try
            ' The result is written to one fixed file name, replacing the previous one; a failure
            ' to save or to set it is ignored and leaves the current wallpaper.
            strString = System.IO.Path.Combine(MyAppDataPath, "PeldeNia.bmp")
            bmp.Save(strString, System.Drawing.Imaging.ImageFormat.Bmp)
            SetWallpaper(strString, WallpaperLocation.Center)
        Catch ex As Exception
        End Try

        ' A Bitmap loaded from a path keeps the file open until disposed; the drawing objects are
        ' released too, as a change may come every second.
        myBitmap.Dispose()
        canvas.Dispose()
        FlameFont.Dispose()
        FlameFontToday.Dispose()
        bmp.Dispose()

    End Sub

    ''' <summary>
    ''' x is the weekday column (0 for Sunday to 6 for Saturday), y the zero-based week row, wdc
    ''' which occurrence of that weekday in the month, and br the text colour.
    ''' </summary>
    Private Structure DateAttr
        Public br As Brush
        Public x, y, wdc As Integer
    End Structure
    ''' <summary>
    ''' Before placing YMD, records the vernal and autumnal equinox days of YMD's year in HolidayA,
    ''' so that the lookup below colours them.
    ''' </summary>
    Private Function getDateAttr(ByVal YMD As Date)
        Dim Y0, SR, SS As Integer
        Dim DWork As DateAttr

        Y0 = YMD.Year
        SR = 0
        SS = 0

        ' Years outside 1851 to 2150 leave SR and SS at 0, and no equinox entry is written.
        If Y0 >= 1851 And Y0 <= 1899 Then
            SR = Int(19.8277 + 0.242194 * (Y0 - 1980) - Int((Y0 - 1983) / 4))
            SS = Int(22.2588 + 0.242194 * (Y0 - 1980) - Int((Y0 - 1983) / 4))
        ElseIf Y0 >= 1900 And Y0 <= 1979 Then
            SR = Int(20.8357 + 0.242194 * (Y0 - 1980) - Int((Y0 - 1983) / 4))
            SS = Int(23.2588 + 0.242194 * (Y0 - 1980) - Int((Y0 - 1983) / 4))
        ElseIf Y0 >= 1980 And Y0 <= 2099 Then
            ' For 2025: 20.8431 + 0.242194 * 45 - 11 = 20.7418, which Int rounds down to 20.
            SR = Int(20.8431 + 0.242194 * (Y0 - 1980) - Int((Y0 - 1980) / 4))
            ' For 2025: 23.2488 + 10.89873 - 11 = 23.1475, which Int rounds down to 23.
            SS = Int(23.2488 + 0.242194 * (Y0 - 1980) - Int((Y0 - 1980) / 4))
        ElseIf Y0 >= 2100 And Y0 <= 2150 Then
            SR = Int(21.851 + 0.242194 * (Y0 - 1980) - Int((Y0 - 1980) / 4))
            SS = Int(24.2488 + 0.242194 * (Y0 - 1980) - Int((Y0 - 1980) / 4))
        End If

        If SR <> 0 Then
            HolidayA(3, SR) = "春分の日"
        End If
        If SS <> 0 Then
            HolidayA(9, SS) = "秋分の日"
        End If

        Dim Sa As Integer
        ' Sa matches dw1 in ChangeWallpPaper. Example: the 1st is a Wednesday, so Sa = 5; day 4
        ' gives Int(-1 / 7) + 1 = 0 and day 5 gives 1, because Int rounds down.
        Sa = 9 - Weekday(CDate(YMD.Year & "/" & YMD.Month & "/1"), vbSunday)
        DWork.x = Weekday(YMD, vbSunday) - 1
        DWork.y = Int((YMD.Day - Sa) / 7) + 1
        ' Days 1 to 7 give 1 and days 8 to 14 give 2, and so on; with the month and x this is the
        ' key for HolidayB.
        DWork.wdc = Int((YMD.Day - 1) / 7) + 1

        ' Sunday is red, Saturday blue and the rest WhiteSmoke; either holiday table then
        ' overrides the colour to red, Saturdays included.
        Select Case DWork.x
            Case 0
                DWork.br = Brushes.Red
            Case 6
                DWork.br = Brushes.Blue
            Case Else
                DWork.br = Brushes.WhiteSmoke
        End Select

        If HolidayA(YMD.Month, YMD.Day) <> "" Then
            DWork.br = Brushes.Red
        End If
        If HolidayB(YMD.Month, DWork.wdc, DWork.x) <> "" Then
            DWork.br = Brushes.Red
        End If
        getDateAttr = DWork
    End Function

    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        NotifyIcon1.Dispose()
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Opacity 0 keeps the form invisible while the settings are read into the dc values and
        ' copied onto the controls; a stored value that matches no case leaves that group as
        ' designed.
        OpenFileDialog1.Filter = "画像ファイル(*.jpg;*.bmp)|*.jpg;*.bmp|全てのファイル(*.*)|*.*"

        LoadFlag = False
        Me.Opacity = 0
        NotifyIcon1.Text = MyAppName
        Me.Text = MyAppName
        ReadIni()
        ReadConf()

        txtFolderPath.Text = dcFolderPath
        txtFilePath.Text = dcFilePath

        If dcMode = "Folder" Then
            rdoFolderMode.Checked = True
        Else
            rdoFileMode.Checked = True
        End If

        Select Case dcPicSet
            Case "Auto"
                rdoAuto.Checked = True
            Case "Tate"
                rdoTate.Checked = True
            Case "Yoko"
                rdoYoko.Checked = True
        End Select

        Select Case dcTiming
            Case "Day"
                rdoDay.Checked = True
                numMinute.Enabled = False
            Case "Hour"
                rdoHour.Checked = True
                numMinute.Enabled = False
            Case "Minute"
                rdoMinutes.Checked = True
                numMinute.Enabled = True
        End Select
        numMinute.Value = dcMinute

        chkCalender.Checked = dcCalenderPrint

        Select Case dcCalHaichi
            Case "RightBottom"
                rdoRightBottom.Checked = True
            Case "RightTop"
                rdoRightTop.Checked = True
        End Select


        Select Case dcCalType
            Case "Togetsu"
                rdoTogetsu.Checked = True
            Case "TogetsuJigetsu"
                rdoTogetsuJigetsu.Checked = True
        End Select

        Select Case dcFontSize
            Case "Small"
                rdoSmall.Checked = True
            Case "Midium"
                rdoMidium.Checked = True
            Case "Large"
                rdoLarge.Checked = True
        End Select

        ' Enables the controls for the stored mode and stops Timer1, which Submit restarts.
        ChangeMode()

        ' With no stored paths the form is shown for first setup; otherwise Submit applies the
        ' settings at once.
        If dcFolderPath = "" And dcFilePath = "" Then
            LoadFlag = True
            Me.Opacity = 1
        Else
            Submit()
        End If

    End Sub

    Private Sub rdoFolderMode_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoFolderMode.CheckedChanged
        ChangeMode()
    End Sub

    Private Sub ChangeMode()
        ' grpFileChange, the folder controls and the file controls are enabled only for their own
        ' mode; the Timer1 stop means a mode change takes effect only through Submit.
        If rdoFolderMode.Checked = True Then
            txtFolderPath.Enabled = True
            btnFolderSelect.Enabled = True
            grpFileChange.Enabled = True
            txtFilePath.Enabled = False
            btnFileSelect.Enabled = False
        Else
            txtFolderPath.Enabled = False
            btnFolderSelect.Enabled = False
            grpFileChange.Enabled = False
            txtFilePath.Enabled = True
            btnFileSelect.Enabled = True
        End If
        Timer1.Stop()
    End Sub


    Private Sub btnFolderSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFolderSelect.Click
        Dim dret As DialogResult
        ' The dialog opens on the current path; cancelling leaves the text unchanged.
        If txtFolderPath.Text <> "" Then
            FolderBrowserDialog1.SelectedPath = txtFolderPath.Text
        End If
        dret = FolderBrowserDialog1.ShowDialog()
        If dret = DialogResult.OK Then
            txtFolderPath.Text = FolderBrowserDialog1.SelectedPath
        End If
    End Sub

    Private Sub btnFileSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFileSelect.Click
        Dim dret As DialogResult
        If txtFilePath.Text <> "" Then
            OpenFileDialog1.FileName = txtFilePath.Text
        End If
        dret = OpenFileDialog1.ShowDialog()
        If dret = DialogResult.OK Then
            txtFilePath.Text = OpenFileDialog1.FileName
        End If
    End Sub

    ''' <summary>
    ''' Copies every control into its dc setting and then checks the chosen mode; a problem shows a
    ''' message and brings the form back without SaveConf or a timer start.
    ''' </summary>
    Private Sub Submit()
        Dim FName As String = ""
        Dim ExtFileName As String
        Dim dirinfo As String
        Dim Msg As String = ""
        dcFolderPath = txtFolderPath.Text
        dcFilePath = txtFilePath.Text
        If rdoFolderMode.Checked = True Then
            dcMode = "Folder"
        Else
            dcMode = "File"
        End If

        If rdoAuto.Checked = True Then
            dcPicSet = "Auto"
        ElseIf rdoTate.Checked = True Then
            dcPicSet = "Tate"
        Else
            dcPicSet = "Yoko"
        End If

        If rdoDay.Checked = True Then
            dcTiming = "Day"
        ElseIf rdoHour.Checked = True Then
            dcTiming = "Hour"
        Else
            dcTiming = "Minute"
        End If
        dcMinute = numMinute.Value

        dcCalenderPrint = chkCalender.Checked

        If rdoRightBottom.Checked = True Then
            dcCalHaichi = "RightBottom"
        Else
            dcCalHaichi = "RightTop"
        End If

        If rdoTogetsu.Checked = True Then
            dcCalType = "Togetsu"       '当月のみ
        Else
            dcCalType = "TogetsuJigetsu"       '当月＆次月
        End If

        If rdoSmall.Checked = True Then
            dcFontSize = "Small"
        ElseIf rdoMidium.Checked = True Then
            dcFontSize = "Midium"
        Else
            dcFontSize = "Large"
        End If

        If rdoFileMode.Checked = True Then
            'ファイル指定モード
            dirinfo = Dir(txtFilePath.Text)
            ' Dir gives an empty string when no file matches; the type comes from the last three
            ' characters, uppercased, so only names ending in jpg or bmp, in any case, pass.
            If dirinfo.Length = 0 Then
                Msg = "ファイルが見つかりません。再度指定してから実行してください。"
            Else
                ExtFileName = UCase(Microsoft.VisualBasic.Right(dirinfo, 3))
                If ExtFileName = "JPG" OrElse _
                   ExtFileName = "BMP" Then
                    Msg = ""
                Else
                    Msg = "ファイルが不正です。画像ファイル(JPG/BMP)を指定しなおしてから実行してください。"
                End If
            End If
            If Msg <> "" Then
                MessageBox.Show(Msg, MyAppName, MessageBoxButtons.OK)
                Me.Opacity = 1
                Me.Show()
                Exit Sub
            End If
            Me.Hide()
            SaveConf()
            ChangeWallpPaper(txtFilePath.Text)
            ' File mode ticks every second, and Timer1_Tick redraws only when the day changes,
            ' which moves the calendar's today mark.
            Timer1.Interval = 1000
            Timer1.Start()
        Else
            'フォルダ指定モード
            Dim di = txtFolderPath.Text
            Dim dic As String
            Dim ic As Integer
            ic = 0

            ' The type is the last dot-separated piece of the name, uppercased, or the whole name
            ' when there is no dot; any exception from GetFiles gives the folder-not-found
            ' message.
            Try
                For Each dic In System.IO.Directory.GetFiles(di)
                    Dim fn As String
                    Dim fn2 = Split(System.IO.Path.GetFileName(dic), ".")
                    For Each fn In fn2
                        FName = UCase(fn)
                    Next

                    Select Case FName
                        Case "JPG", "BMP"
                            ic = ic + 1
                    End Select

                Next
            Catch ex As Exception
                Msg = "フォルダが見つかりません。再度指定してから実行してください。"
            End Try

            If ic = 0 And Msg = "" Then
                Msg = "画像ファイル(JPG/BMP)が見つかりません。" & vbCrLf
                Msg = Msg & "画像ファイルを含むフォルダを指定しなおしてから実行してください。"
            End If
            If Msg <> "" Then
                MessageBox.Show(Msg, MyAppName, MessageBoxButtons.OK)
                Me.Opacity = 1
                Me.Show()
                Exit Sub
            End If

            SaveConf()

            Dim minuteValue As Integer
            ' Minute mode with N minutes ticks every N * 60000 ms (5 gives 300000), and 0 gives
            ' 1000 as the check mode confirmed in btnSubmit_Click; Day and Hour tick every second
            ' and compare against OldTime.
            If rdoMinutes.Checked = True Then
                minuteValue = CInt(numMinute.Text)
                If minuteValue = 0 Then
                    Me.Timer1.Interval = 1000
                Else
                    Me.Timer1.Interval = minuteValue * 1000 * 60
                End If
            Else
                Me.Timer1.Interval = 1000
            End If
            Me.Hide()
            ChangeWallpPaper(SelectFile(txtFolderPath.Text))
            ' Set after the first draw, so the first tick records OldTime without picking another
            ' picture.
            ShokaiFlag = True
            Me.Timer1.Start()
            Me.Hide()
        End If
    End Sub

    ''' <summary>
    ''' Makes two passes over the folder, counting JPG/BMP files and then walking them in the same
    ''' order until the count reaches a random target. Returns an empty string when the folder
    ''' cannot be read or holds no picture.
    ''' </summary>
    Private Function SelectFile(ByVal folder As String)
        Dim dic As String
        Dim FName As String = ""
        Dim ic As Integer
        Dim setflg As Boolean
        Dim RnSet As Integer
        ic = 0
        setflg = False
        SelectFile = ""
        ic = 0
        Try
            For Each dic In System.IO.Directory.GetFiles(folder)
                Dim fn As String
                Dim fn2 = Split(System.IO.Path.GetFileName(dic), ".")
                For Each fn In fn2
                    FName = UCase(fn)
                Next

                Select Case FName
                    Case "JPG", "BMP"
                        ic = ic + 1
                End Select

            Next
        Catch ex As Exception
            setflg = True
        End Try

        If ic = 0 Then
            setflg = True
        End If

        If setflg = True Then
            SelectFile = ""
            Exit Function
        End If

        ' Rnd(1) is in [0, 1), so RnSet is 1 to ic; example with three pictures and Rnd 0.5:
        ' Int(1.5) + 1 = 2, the second one.
        RnSet = Int(Rnd(1) * ic) + 1

        ic = 0
        Try
            For Each dic In System.IO.Directory.GetFiles(folder)
                Dim fn As String
                Dim fn2 = Split(System.IO.Path.GetFileName(dic), ".")
                For Each fn In fn2
                    FName = UCase(fn)
                Next

                Select Case FName
                    Case "JPG", "BMP"
                        ic = ic + 1
                End Select

                If RnSet = ic Then
                    SelectFile = dic
                    Exit For
                End If

            Next
        Catch ex As Exception
            setflg = True
        End Try

    End Function

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim fchange As Boolean = False
        Dim fnm As String
        ' File mode redraws the same file only on a new day.
        If rdoFileMode.Checked = True Then
            If ShokaiFlag = False Then
                If Now.Day <> OldTime.Day Then
                    ChangeWallpPaper(txtFilePath.Text)
                End If
            End If
        Else
            ' Day and Hour compare against the previous tick, while Minute changes on every tick
            ' because the interval is itself the period.
            Select Case dcTiming
                Case "Day"
                    If Now.Day <> OldTime.Day Then
                        fchange = True
                    End If
                Case "Hour"
                    If Now.Hour <> OldTime.Hour Then
                        fchange = True
                    End If
                Case "Minute"
                    fchange = True
            End Select

            If ShokaiFlag = False Then
                If fchange = True Then
                    fnm = SelectFile(txtFolderPath.Text)
                    ChangeWallpPaper(fnm)
                End If
            End If
        End If
        ' Updated on every tick, so the next comparison only sees a change since this tick.
        OldTime = Now
        ShokaiFlag = False
    End Sub

    Private Sub 試用制限の解除ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 試用制限の解除ToolStripMenuItem.Click
        Dim CreateForm As New frmKey()
        CreateForm.ShowDialog()
    End Sub

    Private Sub btnSubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSubmit.Click
        Dim dr As DialogResult
        Dim Msg As String

        ' Zero minutes means a change every second, so it is confirmed first; Cancel keeps the
        ' form open without submitting.
        If rdoMinutes.Checked = True And numMinute.Value = 0 Then
            Msg = "「0分」が指定されました。"
            Msg = Msg & vbCrLf & "確認用モード(1秒ごとに画像を変更)で起動します。"
            Msg = Msg & vbCrLf & "よろしいですか？"
            dr = MessageBox.Show(Msg, MyAppName, MessageBoxButtons.OKCancel)

            If dr = DialogResult.Cancel Then
                Exit Sub
            End If
        End If

        Submit()
    End Sub

    Private Sub frmMain_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' When Load already ran Submit, the form is hidden at first showing, and opacity is
        ' restored so that a later Show displays it.
        If LoadFlag = False Then
            Me.Hide()
            Me.Opacity = 1
        End If
        LoadFlag = True
    End Sub
    Private Sub バージョン情報ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles バージョン情報ToolStripMenuItem.Click
        Dim CreateForm As New frmAbout
        CreateForm.ShowDialog()
    End Sub

    Private Sub 終了ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 終了ToolStripMenuItem.Click
        ' End stops the program at once, so the tray icon is disposed first.
        NotifyIcon1.Dispose()
        End
    End Sub

    Private Sub NotifyIcon1_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon1.MouseDoubleClick
        ' Wallpaper changes pause while the settings form is open and resume only through Submit.
        Timer1.Stop()
        Me.Show()
        Me.Focus()
    End Sub

    Private Sub rdoDay_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoDay.CheckedChanged

    End Sub

    Private Sub rdoMinutes_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoMinutes.CheckedChanged
        ' The minute count applies only to Minute timing.
        If rdoMinutes.Checked = True Then
            numMinute.Enabled = True
        Else
            numMinute.Enabled = False
        End If
    End Sub

    Private Sub ContextMenuStrip1_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening

    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        ' Same exit path as the other exit item: the icon is disposed before End.
        NotifyIcon1.Dispose()
        End
    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        ' Same as the tray double-click: stops changes and shows the settings.
        Timer1.Stop()
        Me.Show()
        Me.Focus()
    End Sub


End Class
