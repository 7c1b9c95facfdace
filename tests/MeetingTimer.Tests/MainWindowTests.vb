''' <summary>
''' Drives the main window through starting, stopping, resetting and starting by itself, each test
''' from a fresh working folder whose conf file is written before Form1 opens. Ready fills in
''' attendees and a schedule running from this minute to later today, and Started also presses
''' Start, so most tests begin with a running timer whose cost grows by a known amount each second.
''' Tests pump the message loop with WaitFor until the timer's ticks change the status, the cost or
''' the buttons, and read refusals through Messages.
''' </summary>
Public Class MainWindowTests
    Inherits WindowTests

    ' With one attendee at the first and the last position, these rates cost 1000 + 2 a second.
    Private Const SavedRates As String = "3600000,3600,3600,3600,7200" & vbCrLf & vbCrLf

    ''' <summary>
    ''' Opens the main window with the rates, attendees at the first and the last position and a
    ''' schedule from this minute to later today.
    ''' </summary>
    Private Shared Function Ready(Optional rates As String = SavedRates, Optional first As String = "1") As Form1
        Dim main As Form1 = OpenMain(rates)
        Attend(main, first, "0", "0", "0", "1")
        Schedule(main, ThisMinute(), LaterToday())
        Return main
    End Function

    ''' <summary>
    ''' Presses Start after Ready, so the timer is already running when the test gets the window.
    ''' </summary>
    Private Shared Function Started(Optional rates As String = SavedRates, Optional first As String = "1") As Form1
        Dim main As Form1 = Ready(rates, first)
        main.btnStart.PerformClick()
        Return main
    End Function

    ''' <summary>
    ''' Rounds the time up to a multiple of five minutes: at 10:12, 12 Mod 5 is 2 and 5 - 2 is 3,
    ''' giving 10:15; at 10:10 the outer Mod 5 turns 5 into 0 and leaves 10:10.
    ''' </summary>
    Private Shared Function RoundedUp() As String
        Return ThisMinute().AddMinutes((5 - Now.Minute Mod 5) Mod 5).ToString("HH:mm")
    End Function

    <Fact>
    Public Sub StartUpTakesSavedRatesAndFillsTheTimeLists()
        ' The minute can roll over while the window opens, so the filled-in times must match the
        ' value taken before or the one taken after.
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
    Public Sub StartUpWithoutSavedRatesMakesTheFolderAndLeavesRatesAtZero()
        Dim main As Form1 = OpenMain()

        Assert.True(Directory.Exists("mtdata"))
        Assert.Equal({0, 0, 0, 0, 0}, main.data.Tanka.Take(5))
    End Sub

    <Fact>
    Public Sub StartLocksTheInputsAndUnlocksStop()
        Dim main As Form1 = Ready()

        Assert.Empty(Messages(AddressOf main.btnStart.PerformClick))

        Assert.False(main.btnStart.Enabled OrElse main.btnSet.Enabled OrElse main.btnReset.Enabled)
        Assert.False(main.txtNum_0.Enabled OrElse main.cmbMinEnd.Enabled)
        Assert.True(main.btnStop.Enabled)
    End Sub

    <Fact>
    Public Sub StartRefusesBadInputInTheCodesOrder()
        Dim main As Form1 = OpenMain()
        Dim refused = Sub(message As String)
                          ' Only the first box a click shows is compared; if none shows,
                          ' FirstOrDefault gives Nothing and the assertion fails.
                          Assert.Equal(Box("設定エラー", message), Messages(AddressOf main.btnStart.PerformClick).FirstOrDefault())
                      End Sub
        Attend(main, "1", "0", "0", "0", "0")

        ' Each step fixes what the previous refusal named and leaves the next fault, so the
        ' expected messages follow Start's order of checks: blank end hour, equal times, start
        ' after end, zero rates, no attendees, a count that is not a number.
        Schedule(main, ThisMinute(), LaterToday())
        main.cmbHourEnd.Text = ""
        refused(WR003)
        Schedule(main, ThisMinute(), ThisMinute())
        refused(WR006)
        Schedule(main, ThisMinute().AddMinutes(2), ThisMinute().AddMinutes(1))
        refused(WR005)
        Schedule(main, ThisMinute(), LaterToday())
        refused(WR007)
        main.data.Tanka = {3600, 3600, 3600, 3600, 3600, 0}
        Attend(main, "0", "0", "0", "0", "")
        refused(WR008)
        Attend(main, "1", "0", "0", "0", "x")
        refused(WR015)
        Assert.True(main.btnStart.Enabled)
    End Sub

    <Fact>
    Public Sub RunningShowsTheCostAndThenThePassedEnd()
        Dim main As Form1 = Started()

        Assert.True(WaitFor(Function() Cost(main) > 0))
        Assert.Matches("^\d{1,3}(,\d{3})+$", main.txtCost.Text)
        ' At 1002 a second, a cost that divides by 1002 shows it is counted in whole seconds.
        Assert.Equal(0, Cost(main) Mod 1002)

        Schedule(main, ThisMinute(), ThisMinute())
        Assert.True(WaitFor(Function() main.txtStatus.Text = Shown(IR010)))
        Assert.Equal(Color.Red, main.txtCost.ForeColor)
    End Sub

    <Fact>
    Public Sub RunningShowsTheTimeLeftWithAWholeHourCarried()
        ' Waits out a minute's last seconds so the minute does not change between reading the
        ' finish and the first tick.
        If Now.Second >= 57 Then Threading.Thread.Sleep(4000)
        Dim finish As Date = LaterToday()
        Dim main As Form1 = Started()

        Assert.True(WaitFor(Function() main.txtStatus.Text <> ""))
        ' Away from midnight the finish is an hour off, so a few seconds under 60 minutes rounds
        ' up to 60, which must show as 1 hour 0 minutes.
        Dim minutesLeft As Integer = CInt(Math.Ceiling((finish - Now).TotalSeconds / 60))
        Assert.Equal(String.Format(Shown(IB013), minutesLeft \ 60, minutesLeft Mod 60), main.txtStatus.Text)
    End Sub

    <Fact>
    Public Sub RunningOverflowStopsTheTimer()
        ' Two attendees at 2147483647, the Integer maximum, make the cost overflow on the first
        ' tick.
        Dim main As Form1 = Started("2147483647,1,1,1,1", "2")

        Dim seen As List(Of String) = Messages(Sub() WaitFor(Function() main.btnStart.Enabled))

        Assert.Equal({Box("オーバーフローエラー", ER018)}, seen)
        Assert.False(main.MeetingTimer.Enabled)
    End Sub

    <Fact>
    Public Sub StopAddsTheSegmentAndStartGoesOnFromIt()
        Dim main As Form1 = Started()
        ' Waits for at least two seconds' cost, so the stopped total is above zero.
        Assert.True(WaitFor(Function() Cost(main) >= 2004))

        main.btnStop.PerformClick()
        Dim total As Integer = main.data.Cost
        Assert.True(total >= 2004)
        Assert.False(main.MeetingTimer.Enabled OrElse main.btnStop.Enabled)
        Assert.True(main.btnStart.Enabled AndAlso main.txtNum_0.Enabled)

        main.btnStart.PerformClick()
        Assert.True(WaitFor(Function() main.txtStatus.Text <> ""))
        Assert.True(Cost(main) >= total)
    End Sub

    <Fact>
    Public Sub ResetClearsTheTotalAndTheRed()
        Dim main As Form1 = Started()
        Schedule(main, ThisMinute(), ThisMinute())
        Assert.True(WaitFor(Function() Cost(main) > 0 AndAlso main.txtCost.ForeColor = Color.Red))
        main.btnStop.PerformClick()

        main.btnReset.PerformClick()

        Assert.Equal(0, main.data.Cost)
        Assert.Equal("0", main.txtCost.Text)
        Assert.Equal(Color.White, main.txtCost.ForeColor)
    End Sub

    <Fact>
    Public Sub AutoStartWaitsForAGoodScheduleAndStartsAtItsTime()
        Dim main As Form1 = OpenMain(SavedRates)
        Attend(main, "1", "0", "0", "0", "0")
        Dim statuses As New List(Of String)
        ' Records every status, since the waiting text can be replaced before the test checks.
        AddHandler main.txtStatus.TextChanged, Sub() statuses.Add(main.txtStatus.Text)

        ' With start after end the window shows WR004's text and stays unstarted.
        Schedule(main, ThisMinute().AddMinutes(2), ThisMinute().AddMinutes(1))
        Assert.True(WaitFor(Function() main.txtStatus.Text = Shown(WR004)))
        Assert.True(main.btnStart.Enabled)

        Schedule(main, ThisMinute(), LaterToday())
        Assert.True(WaitFor(Function() main.btnStop.Enabled))
        Assert.Contains(Shown(IB009), statuses)
        Assert.False(main.btnStart.Enabled)
    End Sub
End Class
