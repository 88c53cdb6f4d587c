''' <summary>
''' Checks the brush colour that the private getDateAttr gives a day. 2027/02/11 (in HolidayA) and
''' 2027/01/11 (the second Monday, in HolidayB) are red, the plain Monday 2027/01/04 is WhiteSmoke
''' and Saturday 2027/02/13 is blue.
''' </summary>
Public Class HolidayTests

    <Theory>
    <InlineData("2027/02/11", "Red")>
    <InlineData("2027/01/11", "Red")>
    <InlineData("2027/01/04", "WhiteSmoke")>
    <InlineData("2024/03/20", "Red")>
    <InlineData("2025/03/20", "Red")>
    <InlineData("2027/02/13", "Blue")>
    Public Sub DayColours(ByVal day As String, ByVal colour As String)
        Using frm As New frmMain()
            Dim attr = GetType(frmMain).GetMethod("getDateAttr", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frm, {CDate(day)})
            Assert.Equal(colour, DirectCast(attr.GetType().GetField("br").GetValue(attr), SolidBrush).Color.Name)
        End Using
    End Sub

End Class
