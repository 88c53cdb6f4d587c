<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Shared set-up for the tests, and the answering of the modal windows that the program opens.
Friend Module Helpers

    Friend ReadOnly Wallpaper As String = Path.Combine(MyAppDataPath, "PeldeNia.bmp")
    Friend ReadOnly Screen As Size = SystemInformation.MaxWindowTrackSize - New Size(12, 12)

    ' Nothing saved, no wallpaper, and dc.ini beside the program that hosts the tests.
    Friend Sub Reset()
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "dc.ini"), Path.Combine(Application.StartupPath, "dc.ini"), True)
        File.Delete(Path.Combine(MyAppDataPath, "dc.conf"))
        File.Delete(Wallpaper)
    End Sub

    ' A new folder holding one green picture per name, w by h.
    Friend Function Pictures(ByVal w As Integer, ByVal h As Integer, ByVal ParamArray names() As String) As String
        Dim folder = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString())).FullName
        For Each name In names
            Using b As New Bitmap(w, h), g = Graphics.FromImage(b)
                g.Clear(Color.Green)
                b.Save(Path.Combine(folder, name), If(name.EndsWith(".jpg"), Imaging.ImageFormat.Jpeg, Imaging.ImageFormat.Bmp))
            End Using
        Next
        Return folder
    End Function

    Friend Function Started() As frmMain
        Dim frm As New frmMain()
        frm.Show()
        Application.DoEvents()
        Return frm
    End Function

    ' Shows the settings again, as the tray menu does, and presses 実行.
    Friend Sub Submit(ByVal frm As frmMain)
        frm.ToolStripMenuItem1.PerformClick()
        frm.btnSubmit.PerformClick()
    End Sub

    ' One tick of the program's timer, as when its interval has passed.
    Friend Sub Tick(ByVal frm As frmMain)
        GetType(Timer).GetMethod("OnTick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frm.Timer1, {EventArgs.Empty})
    End Sub

    ' Runs action; message boxes opened meanwhile are closed with answer and their texts returned,
    ' other modal windows go to onDialog.
    Friend Function Answering(ByVal answer As DialogResult, ByVal action As Action, Optional ByVal onDialog As Action(Of Form) = Nothing) As List(Of String)
        Dim said As New List(Of String)
        Using t As New Timer With {.Interval = 100}
            AddHandler t.Tick, Sub()
                                   For Each f As Form In Application.OpenForms.Cast(Of Form)().ToArray()
                                       If f.GetType().Name = "MessageBoxForm" Then
                                           If f.DialogResult = DialogResult.None Then
                                               said.Add(f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f))
                                               f.DialogResult = answer
                                           End If
                                       ElseIf f.Modal AndAlso onDialog IsNot Nothing Then
                                           onDialog(f)
                                       End If
                                   Next
                               End Sub
            t.Start()
            action()
        End Using
        Return said
    End Function

    ' Whether anything was drawn on the green picture inside r.
    Friend Function Drawn(ByVal bmp As Bitmap, ByVal r As Rectangle) As Boolean
        For x = Math.Max(r.Left, 0) To Math.Min(r.Right, bmp.Width) - 1
            For y = Math.Max(r.Top, 0) To Math.Min(r.Bottom, bmp.Height) - 1
                If bmp.GetPixel(x, y).ToArgb() <> Color.Green.ToArgb() Then Return True
            Next
        Next
        Return False
    End Function

End Module
