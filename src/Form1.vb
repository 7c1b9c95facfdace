' Tracks the running cost of a meeting. Each position's unit cost, read from a comma-separated
' file, is multiplied by the attendee count typed into five text boxes and accrued per elapsed
' second. A timer drives the form: while idle it waits for the scheduled start time and starts by
' itself once the inputs pass InputCheck, and while running it recomputes the cost and the time
' left each tick. Start and Stop do the same by hand, and Stop folds the accrued amount into
' data.Cost. SetDisable and SetEnable switch the controls between the running and idle states.
Imports System.IO

Public Class Form1
    Public data As MTData
    ''' <summary>
    ''' Filled by SetNumberBoxToArray from each control's name suffix; the loops below read only
    ''' indices 0 to 4.
    ''' </summary>
    Dim txtNum(POSITIONS) As TextBox
    ''' <summary>
    ''' True while cost is accruing; the timer tick uses it to choose between waiting for the
    ''' scheduled start and updating the cost.
    ''' </summary>
    Dim startFlg As Boolean = False

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Order matters: DisplayInit and FileCheck write into data, and txtNum must be filled
            ' before the first tick calls InputCheck.
            data = New MTData
            SetNumberBoxToArray()
            DisplayInit()
            MeetingTimer.Interval = INTERVAL_TIME
            ' The timer runs from load onward, so a meeting can start by itself at the scheduled
            ' time without Start being pressed.
            MeetingTimer.Enabled = True
        Catch ex As Exception
            ' If loading fails, every input and button is disabled, leaving the form inert.
            SetDisableAll()
            Call WriteLog(ex)
            Call ShowMessage(ER001, "未定義エラー")
        End Try
    End Sub

    Private Sub btnStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStart.Click
        Try
            ' InputCheck returns a negative error code, or the positive total number of attendees
            ' when every check passes.
            Dim retcd As Integer = InputCheck()
            If retcd < 0 Then
                If retcd = ERR_ENDTIME_PAST Then
                    Call ShowMessage(WR006, "設定エラー")
                    Exit Sub
                End If
                If retcd = ERR_TIME_INCORRECT Then
                    Call ShowMessage(WR005, "設定エラー")
                    Exit Sub
                End If
                If retcd = ERR_TIME_UNSET Then
                    Call ShowMessage(WR003, "設定エラー")
                    Exit Sub
                End If
                If retcd = ERR_UNITCOST_UNSET Then
                    Call ShowMessage(WR007, "設定エラー")
                    Exit Sub
                End If
                If retcd = ERR_ATTENDANCE_UNSET Then
                    Call ShowMessage(WR008, "設定エラー")
                    Exit Sub
                End If
                ' A negative code not matched above still aborts, just without a message.
                Exit Sub
            End If
            Call ShowStatus(CK000, txtStatus)
            Call SetDisable()
            ' Only the start time is reset, so cost already carried in data.Cost is kept and a
            ' restart after Stop adds to it.
            data.StartTime = Now()
            startFlg = True
            MeetingTimer.Enabled = True
        Catch ex1 As FormatException
            Call ShowMessage(WR015, "設定エラー")
        Catch ex2 As Exception
            Call WriteLog(ex2)
            Call ShowMessage(ER001, "未定義エラー")
        End Try
    End Sub

    Private Sub btnSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSet.Click
        Dim form2 As New Form2
        ' Form2 receives this form as its Opener and is shown modally, so this form waits until it
        ' closes.
        form2.Opener = Me
        form2.ShowDialog()
    End Sub

    Private Sub btnReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReset.Click
        ' Clears the carried total and the red overrun colour; the button is enabled only in the
        ' idle state.
        data.Cost = 0
        txtCost.Text = 0
        txtCost.ForeColor = Color.White
        Call ShowStatus(CK000, txtStatus)
    End Sub

    Private Sub btnStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStop.Click
        Try
            Dim attendCost As Double = 0
            For i As Integer = 0 To 4
                ' Dividing by 3600 treats each unit cost as per attendee per hour, giving a rate
                ' per second; a unit cost of 3600 with 2 attendees adds 2 per second.
                attendCost = attendCost + (data.Tanka(i) * data.Num(i)) / 3600
            Next

            Dim passedTime As TimeSpan = Now - data.StartTime
            ' Only whole elapsed seconds count, so 10.9 seconds charges 10.
            Dim seconds As Integer = CInt(Math.Floor(passedTime.TotalSeconds))
            data.Cost = CInt(data.Cost + attendCost * seconds)

            startFlg = False
            MeetingTimer.Enabled = False
            Call SetEnable()
            Call ShowStatus(CK000, txtStatus)
        Catch ex As Exception
            Call WriteLog(ex)
            Call ShowMessage(ER001, "未定義エラー")
        End Try
    End Sub

    Private Sub MeetingTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MeetingTimer.Tick
        Try
            Dim nowTime As Date = Now
            Dim ymd As String = nowTime.ToString("yyyy\/MM\/dd")
            ' The scheduled start is parsed on today's date from the hour and minute combos.
            Dim scheduledStartTime As Date = Date.Parse(ymd & " " & cmbHourStart.Text & ":" & cmbMinStart.Text & ":00")
            If startFlg = False Then
                Dim retcd As Integer = InputCheck()
                If retcd < 0 Then
                    ' While idle, only an end time before the start time is shown, as a status
                    ' line; other errors leave retcd negative, so the test below fails and the
                    ' tick exits quietly.
                    If retcd = ERR_TIME_INCORRECT Then
                        Call ShowStatus(WR004, txtStatus)
                        Exit Sub
                    End If
                End If

                ' retcd > 0 means the inputs are valid. When the scheduled start has been reached,
                ' the meeting starts at this tick.
                If scheduledStartTime <= nowTime And retcd > 0 Then
                    startFlg = True
                    data.StartTime = nowTime
                    Call ShowStatus(IB009, txtStatus)
                Else
                    Exit Sub
                End If
            End If

            ' Runs on every tick while started, so a start triggered by the timer also locks the
            ' inputs.
            Call SetDisable()
            Call SetMeetingCost()

        Catch ex1 As OverflowException
            ' CInt in SetMeetingCost overflows once the total exceeds the Integer range; the
            ' meeting is then stopped and the inputs are unlocked.
            startFlg = False
            MeetingTimer.Enabled = False
            Call SetEnable()
            Call ShowMessage(ER018, "オーバーフローエラー")

        Catch ex As Exception
            startFlg = False
            MeetingTimer.Enabled = False
            Call SetEnable()
            Call WriteLog(ex)
            Call ShowMessage(ER001, "未定義エラー")
        End Try
    End Sub

    ''' <summary>
    ''' Shows data.Cost plus the per-second rate times the whole seconds since StartTime, then
    ''' either the overrun state or the hours and minutes left to the scheduled end.
    ''' </summary>
    Private Sub SetMeetingCost()
        Dim intAttendCost As Integer = 0
        Dim attendCost As Double = 0

        Try
            Dim nowTime As Date = Now
            Dim ymd As String = nowTime.ToString("yyyy\/MM\/dd")
            Dim scheduledEndTime As Date = Date.Parse(ymd & " " & cmbHourEnd.Text & ":" & cmbMinEnd.Text & ":00")
            ' If the clock reads earlier than StartTime, a day is added so the elapsed span does
            ' not go negative.
            If nowTime < data.StartTime Then
                nowTime = nowTime.AddDays(1)
            End If
            For i As Integer = 0 To 4
                attendCost = attendCost + (data.Tanka(i) * data.Num(i)) / 3600
            Next

            Dim passedTime As TimeSpan = nowTime - data.StartTime
            Dim seconds As Integer = CInt(Math.Floor(passedTime.TotalSeconds))
            intAttendCost = CInt(data.Cost + attendCost * seconds)
            txtCost.Text = FormatNumber(intAttendCost, 0)
            If scheduledEndTime <= nowTime Then
                Call ShowStatus(IR010, txtStatus)
                txtCost.ForeColor = Color.Red
            Else
                Dim time As TimeSpan = scheduledEndTime - nowTime
                Dim h As Integer = time.Hours
                ' Leftover seconds round the minute up: 1h 4m 1s left shows 1時間5分, while 1h 4m 0s
                ' stays 1時間4分. A minute rounded up to 60 carries into the hour.
                Dim m As Integer = time.Minutes + Math.Floor((time.Seconds + 59) / 60)
                If m = 60 Then
                    m = 0
                    h = h + 1
                End If
                ' IB013 takes the hours in {0} and the minutes in {1}.
                Dim msg As String = IB013.Replace("{0}", h).Replace("{1}", m)
                Call ShowStatus(msg, txtStatus)
            End If
        Catch ex As Exception
            ' The exception reaches MeetingTimer_Tick, whose handlers stop the timer.
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Used after a load failure. It also turns off Stop, which SetDisable leaves on.
    ''' </summary>
    Public Sub SetDisableAll()
        Call SetDisable()
        btnStop.Enabled = False
    End Sub

    Public Sub SetDisable()
        For Each ctl As Control In pnlAttends.Controls
            ' The exact type is compared, so controls derived from TextBox are left alone.
            If ctl.GetType() Is GetType(TextBox) Then
                ctl.BackColor = Color.LightGray
                ctl.Enabled = False
            End If
        Next
        For Each ctl As Control In pnlTime.Controls
            If ctl.GetType() Is GetType(ComboBox) Then
                ctl.BackColor = Color.LightGray
                ctl.Enabled = False
            End If
        Next

        btnStart.Enabled = False
        btnSet.Enabled = False
        btnReset.Enabled = False
        btnStop.Enabled = True
    End Sub

    Public Sub SetEnable()
        For Each ctl As Control In pnlAttends.Controls
            If ctl.GetType() Is GetType(TextBox) Then
                ctl.BackColor = Color.LemonChiffon
                ctl.Enabled = True
            End If
        Next
        For Each ctl As Control In pnlTime.Controls
            If ctl.GetType() Is GetType(ComboBox) Then
                ctl.BackColor = Color.LemonChiffon
                ctl.Enabled = True
            End If
        Next

        btnStart.Enabled = True
        btnSet.Enabled = True
        btnReset.Enabled = True
        btnStop.Enabled = False
    End Sub

    Private Function InputCheck() As Integer
        Try
            ' data.Num is updated even when a later check fails.
            data.Num = GetNumberOfAttends()
            Dim totalAttend As Integer = 0
            Dim tankaAllSet As Boolean = True
            For i As Integer = 0 To 4
                totalAttend = totalAttend + data.Num(i)
                If data.Tanka(i) = 0 Then
                    tankaAllSet = False
                    ' Leaving the loop early leaves totalAttend partial. This does no harm,
                    ' because that case returns ERR_UNITCOST_UNSET before the total is tested.
                    Exit For
                End If
            Next

            If cmbHourStart.Text = "" Or cmbMinStart.Text = "" Or cmbHourEnd.Text = "" Or cmbMinEnd.Text = "" Then
                Return ERR_TIME_UNSET
            End If

            Dim nowTime As Date = Now
            Dim ymd As String = nowTime.ToString("yyyy\/MM\/dd")
            ' Both times fall on today's date, so a range cannot cross midnight: start 23:00 with
            ' end 01:00 gives end < start, unless 01:00 has already passed, in which case the
            ' end-time-past error comes first.
            Dim scheduledStartTime As Date = Date.Parse(ymd & " " & cmbHourStart.Text & ":" & cmbMinStart.Text & ":00")
            Dim scheduledEndTime As Date = Date.Parse(ymd & " " & cmbHourEnd.Text & ":" & cmbMinEnd.Text & ":00")
            If scheduledEndTime < nowTime Then
                Return ERR_ENDTIME_PAST
            End If
            If scheduledEndTime < scheduledStartTime Then
                Return ERR_TIME_INCORRECT
            End If

            If tankaAllSet = False Then
                Return ERR_UNITCOST_UNSET
            End If
            If totalAttend < 1 Then
                Return ERR_ATTENDANCE_UNSET
            End If

            ' Never 0, because fewer than one attendee returns an error above.
            Return totalAttend
        Catch ex As Exception
            Throw ex
        End Try
    End Function   '戻り値 0より小さい場合はNG 0より大きい場合はOK

    Public Function GetNumberOfAttends() As Integer()
        Dim num(POSITIONS) As Integer

        Try
            For i As Integer = 0 To 4
                ' Prefixing "0" makes a blank box parse as 0, and "5" becomes "05", which is 5.
                num(i) = Integer.Parse("0" & txtNum(i).Text.Trim)
            Next
            Return num
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Fills the hour list with 00 to 23 and the minute list in steps of s, then preselects the
    ''' current time with its minutes rounded up to a multiple of s.
    ''' </summary>
    Public Sub SetTimeCombo(comboHour As ComboBox, comboMin As ComboBox, s As Integer)
        Dim selectHour As String
        Dim selectMin As String
        Dim strWk As String
        Dim intWk As Integer
        Dim i As Integer

        Dim h As Integer = Now().Hour
        If h = 24 Then
            h = 0
        End If
        ' Rounds the minutes up: at 14:57 with s = 5, floor(61/5)*5 = 60, which carries into
        ' 15:00; at 14:50 the value stays 50.
        Dim m As Integer = Math.Floor((Now().Minute + s - 1) / s) * s
        If m = 60 Then
            m = 0
            h = h + 1
            If h = 24 Then
                h = 0
            End If
        End If

        ' Prepending "0" and taking the last two characters pads to two digits: 7 gives "07", and
        ' 12 gives "012", which becomes "12".
        strWk = "0"c & h
        intWk = strWk.Length
        selectHour = strWk.Substring(intWk - 2, 2)

        strWk = "0"c & m
        intWk = strWk.Length
        selectMin = strWk.Substring(intWk - 2, 2)

        For i = 0 To 23
            strWk = "0"c & i
            intWk = strWk.Length
            comboHour.Items.Add(strWk.Substring(intWk - 2, 2))
        Next

        For i = 0 To 59 Step s
            strWk = "0"c & i
            intWk = strWk.Length
            comboMin.Items.Add(strWk.Substring(intWk - 2, 2))
        Next

        ' The item is matched by its text. If nothing matches, SelectedIndex keeps its previous
        ' value.
        For i = 0 To comboHour.Items.Count - 1
            strWk = comboHour.Items(i)
            If strWk = selectHour Then
                comboHour.SelectedIndex = i
            End If
        Next

        For i = 0 To comboMin.Items.Count - 1
            strWk = comboMin.Items(i)
            If strWk = selectMin Then
                comboMin.SelectedIndex = i
            End If
        Next
    End Sub

    ''' <summary>
    ''' The file is read only when FileCheck found it (SetFlg = -1); otherwise an all-zero array
    ''' comes back, which InputCheck reports as unset unit costs.
    ''' </summary>
    Public Function ReadData() As Integer()
        Dim tanka(POSITIONS) As Integer

        Try
            If data.SetFlg = -1 Then
                Dim file As String
                file = DIR & FILE_NAME
                Dim sr As StreamReader = New StreamReader(file)
                Dim str As String = sr.ReadToEnd
                sr.Close()

                ' The first five comma-separated fields become the unit costs; fewer than five
                ' fields raise an exception.
                Dim ary As String() = str.Split(",")
                For i As Integer = 0 To 4
                    tanka(i) = CType(ary(i), Integer)
                Next
            End If

            Return tanka
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Private Sub FileCheck()
        Dim file As String

        Try
            file = DIR & FILE_NAME
            ' Creates the folder if it is missing. SetFlg 0 means there is no cost file, and -1
            ' means the file exists.
            If System.IO.Directory.Exists(DIR) = False Then
                System.IO.Directory.CreateDirectory(DIR)
            End If
            If System.IO.File.Exists(file) = False Then
                data.SetFlg = 0
            Else
                data.SetFlg = -1
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub DisplayInit()
        Try
            Call ShowStatus(CK000, txtStatus)
            Call SetTimeCombo(cmbHourStart, cmbMinStart, 5)
            Call SetTimeCombo(cmbHourEnd, cmbMinEnd, 5)
            Call FileCheck()
            ' When there is no file, data.Tanka keeps whatever MTData started with.
            If data.SetFlg = -1 Then
                data.Tanka = ReadData()
            End If
            SetEnable()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Maps text boxes named txtNum_&lt;n&gt; to txtNum(n). A suffix that is not a number, or that
    ''' is larger than POSITIONS, raises an exception.
    ''' </summary>
    Public Sub SetNumberBoxToArray()
        Dim idx As Integer
        Dim txtName As String
        Dim splitName() As String

        Try
            For Each ctl As Control In pnlAttends.Controls
                If ctl.GetType() Is GetType(TextBox) Then
                    txtName = ctl.Name
                    splitName = txtName.Split("_")
                    If splitName(0) = "txtNum" Then
                        idx = Integer.Parse(splitName(1))
                        txtNum(idx) = ctl
                    End If
                End If
            Next
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
End Class
