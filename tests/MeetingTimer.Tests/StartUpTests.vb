Public Class StartUpTests
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        Global.MeetingTimer.My.MyProject.Forms.Form1 = Nothing
    End Sub

    Private Shared Function RoundedUp() As String
        Dim next5 As Date = ThisMinute().AddMinutes((5 - Now.Minute Mod 5) Mod 5)
        Return next5.ToString("HH:mm")
    End Function

    <Fact>
    Public Sub TakesSavedRatesAndFillsTheTimeLists()
        Dim before As String = RoundedUp()
        Dim main As Form1 = OpenMain("5000,4000,3000,2000,1000" & vbCrLf & vbCrLf)
        Dim after As String = RoundedUp()

        Assert.Equal({5000, 4000, 3000, 2000, 1000}, main.data.Tanka.Take(5))
        For Each pair In {(main.cmbHourStart, main.cmbMinStart), (main.cmbHourEnd, main.cmbMinEnd)}
            Assert.Equal(Enumerable.Range(0, 24).Select(Function(h) h.ToString("00")), pair.Item1.Items.Cast(Of String))
            Assert.Equal(Enumerable.Range(0, 12).Select(Function(m) (m * 5).ToString("00")), pair.Item2.Items.Cast(Of String))
            Assert.Contains(pair.Item1.Text & ":" & pair.Item2.Text, {before, after})
        Next
    End Sub

    <Fact>
    Public Sub WithoutSavedRatesMakesTheFolderAndLeavesRatesAtZero()
        Dim main As Form1 = OpenMain()

        Assert.True(Directory.Exists("mtdata"))
        Assert.Equal({0, 0, 0, 0, 0}, main.data.Tanka.Take(5))
    End Sub
End Class
