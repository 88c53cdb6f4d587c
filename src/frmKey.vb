''' <summary>
''' Accepts an unlock key: the typed text is stored in MyKaijoKey and compared with KaijoKey, and
''' only on a match is RiyoSeigen cleared and the key saved. Saving copies dc.ini to a backup, reads
''' that backup back line by line without any existing KEY entry, and appends one new KEY line.
''' </summary>
Public Class frmKey

    Public Sub New()
        MyBase.New()

        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        MyKaijoKey = txtKaijoKey.Text
        If KaijoKey = MyKaijoKey Then
            RiyoSeigen = False
            SaveIni()
            MessageBox.Show("シェアウエアにご協力ありがとうございます。" + vbCrLf + _
                            "使用制限は解除されました。", MyAppName)
            Me.Close()
        Else
            MessageBox.Show("キーが正しくありません。正しいキーを入力してください。", MyAppName)
        End If

    End Sub

    Private Sub SaveIni()

        Dim lwKeyFile As Integer
        Dim lwTmpFile As Integer
        Dim lmBuffer As String
        Dim lmTemp() As String
        ' The backup is the read source, so dc.ini can be reopened for output and truncated
        ' without losing its other lines.
        FileCopy(Application.StartupPath + "\dc.ini", _
                      Application.StartupPath + "\dc.ini.bak")

        lwKeyFile = FreeFile()
        FileOpen(lwKeyFile, Application.StartupPath + "\dc.ini.bak", OpenMode.Input)
        lwTmpFile = FreeFile()
        FileOpen(lwTmpFile, Application.StartupPath + "\dc.ini", OpenMode.Output)

        'データを読み込む
        Do Until EOF(lwKeyFile) = True
            lmBuffer = LineInput(lwKeyFile)
            ' Blank lines are not copied into the rewritten file.
            If lmBuffer.Length > 0 Then
                lmTemp = Split(lmBuffer, ":")
                ' Only the text before the first colon is compared, ignoring case, so "key:abc" is
                ' dropped while a line with no colon is compared whole.
                Select Case UCase(lmTemp(0))
                    Case "KEY"
                        'do nothing 
                    Case Else
                        PrintLine(lwTmpFile, lmBuffer)
                End Select
            End If
        Loop
        lmBuffer = "KEY:" + MyKaijoKey
        PrintLine(lwTmpFile, lmBuffer)

        ''ファイルをクローズする
        FileClose(lwKeyFile)
        FileClose(lwTmpFile)

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        Me.Close()

    End Sub

    Private Sub frmKey_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Prefills the box with the key currently held in MyKaijoKey.
        txtKaijoKey.Text = MyKaijoKey
    End Sub

End Class
