Module modCommon

    Public Const MyAppName As String = "写真de壁紙カレンダー"
    Public Const MyAppVersion As String = "Version1.0"
    Public Const MyAppUpdateDate As String = "Update2026/08/01"
    Public Const MyAppAuthor As String = "Presented By Hanako Suzuki"
    ' The per-user data folder; PeldeNia.bmp and the settings are written here.
    Public ReadOnly MyAppDataPath As String = System.IO.Directory.CreateDirectory( _
        System.IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), MyAppName)).FullName

    Public dcFolderPath As String
    Public dcFilePath As String
    Public dcMode As String
    Public dcPicSet As String
    Public dcTiming As String
    Public dcMinute As Integer
    Public dcCalenderPrint As Boolean
    Public dcCalHaichi As String
    Public dcCalType As String
    Public dcFontSize As String

    ' The unlock key is not part of this program: a new value each run that no typed key matches.
    Public ReadOnly KaijoKey As String = Guid.NewGuid().ToString()
    Public MyKaijoKey As String = ""
    Public RiyoSeigen As Boolean = True

    ' 祝日: HolidayA(月, 日), HolidayB(月, 第n, 曜日 0=日曜..6=土曜)
    Public HolidayA(12, 31) As String
    Public HolidayB(12, 5, 6) As String

    Sub New()
        HolidayA(1, 1) = "元日"
        HolidayA(2, 11) = "建国記念の日"
        HolidayA(2, 23) = "天皇誕生日"
        HolidayA(4, 29) = "昭和の日"
        HolidayA(5, 3) = "憲法記念日"
        HolidayA(5, 4) = "みどりの日"
        HolidayA(5, 5) = "こどもの日"
        HolidayA(8, 11) = "山の日"
        HolidayA(11, 3) = "文化の日"
        HolidayA(11, 23) = "勤労感謝の日"
        HolidayB(1, 2, 1) = "成人の日"
        HolidayB(7, 3, 1) = "海の日"
        HolidayB(9, 3, 1) = "敬老の日"
        HolidayB(10, 2, 1) = "スポーツの日"
    End Sub

    Public Function MN(ByVal Month As Integer) As String
        MN = Globalization.CultureInfo.InvariantCulture.DateTimeFormat.GetMonthName(Month)
    End Function

    ' dc.ini holds "NAME:value" lines; frmKey.SaveIni rewrites its KEY line.
    Public Sub ReadIni()
        Dim lmTemp() As String
        For Each lmBuffer As String In System.IO.File.ReadAllLines(Application.StartupPath + "\dc.ini")
            lmTemp = Split(lmBuffer, ":", 2)
            If UCase(lmTemp(0)) = "KEY" Then
                MyKaijoKey = lmTemp(1)
            End If
        Next
        RiyoSeigen = (MyKaijoKey <> KaijoKey)
    End Sub

    ' The settings file holds one value a line, in this order; with no file the form's defaults apply.
    Public Sub ReadConf()
        Dim lmConf() As String = {"", "", "Folder", "Auto", "Day", "1", "True", "RightBottom", "Togetsu", "Small"}
        If System.IO.File.Exists(MyAppDataPath + "\dc.conf") Then
            lmConf = System.IO.File.ReadAllLines(MyAppDataPath + "\dc.conf")
        End If
        dcFolderPath = lmConf(0)
        dcFilePath = lmConf(1)
        dcMode = lmConf(2)
        dcPicSet = lmConf(3)
        dcTiming = lmConf(4)
        dcMinute = lmConf(5)
        dcCalenderPrint = lmConf(6)
        dcCalHaichi = lmConf(7)
        dcCalType = lmConf(8)
        dcFontSize = lmConf(9)
    End Sub

    Public Sub SaveConf()
        System.IO.File.WriteAllLines(MyAppDataPath + "\dc.conf", New String() {dcFolderPath, dcFilePath, dcMode, dcPicSet, _
            dcTiming, dcMinute, dcCalenderPrint, dcCalHaichi, dcCalType, dcFontSize})
    End Sub

    Public Enum WallpaperLocation
        Center = 0
    End Enum

    Private Declare Auto Function SystemParametersInfo Lib "user32" (ByVal uAction As Integer, ByVal uParam As Integer, _
        ByVal lpvParam As String, ByVal fuWinIni As Integer) As Integer
    Private Const SPI_SETDESKWALLPAPER As Integer = 20
    Private Const SPIF_UPDATEINIFILE As Integer = 1
    Private Const SPIF_SENDWININICHANGE As Integer = 2

    ' The style goes to the registry first; SystemParametersInfo then sets, saves and broadcasts
    ' the wallpaper.
    Public Sub SetWallpaper(ByVal path As String, ByVal location As WallpaperLocation)
        Dim key As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Control Panel\Desktop")
        key.SetValue("WallpaperStyle", CInt(location).ToString())
        key.SetValue("TileWallpaper", "0")
        key.Close()
        SystemParametersInfo(SPI_SETDESKWALLPAPER, 0, path, SPIF_UPDATEINIFILE Or SPIF_SENDWININICHANGE)
    End Sub

End Module
