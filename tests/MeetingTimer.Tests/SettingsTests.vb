''' <summary>
''' Exercises the settings dialog against a main window opened on known rates: showing them, saving
''' them to the conf file, reloading them, handing them back, and logging an unexpected error.
''' OpenSettings shows Form2 modeless so its buttons can be pressed directly, while Messages
''' captures the boxes each press shows.
''' </summary>
Public Class SettingsTests
    Inherits WindowTests

    Private Const Rates As String = "5000,4000,3000,2000,1000" & vbCrLf & vbCrLf
    Private Const ConfFile As String = "mtdata/MeetingTimer.conf"

    Private Shared Function RateBoxes(settings As Form2) As TextBox()
        Return {settings.txtJikanTanka_0, settings.txtJikanTanka_1, settings.txtJikanTanka_2, settings.txtJikanTanka_3, settings.txtJikanTanka_4}
    End Function

    <Fact>
    Public Sub SettingShowsTheMainWindowsRates()
        Dim main As Form1 = OpenMain(Rates)
        Dim boxTexts As String() = Nothing

        ' The click shows the dialog modally and blocks; the handler reads the boxes and closes
        ' the dialog so the click can return.
        Messages(AddressOf main.btnSet.PerformClick,
                 Sub(dialog)
                     boxTexts = RateBoxes(DirectCast(dialog, Form2)).Select(Function(box) box.Text).ToArray()
                     dialog.Close()
                 End Sub)

        Assert.Equal({"5000", "4000", "3000", "2000", "1000"}, boxTexts)
    End Sub

    <Fact>
    Public Sub SaveWritesTheRatesAndRefusesBadOnes()
        Dim settings As Form2 = OpenSettings(OpenMain())
        Dim boxes As TextBox() = RateBoxes(settings)
        For i As Integer = 0 To 4
            ' Gives 3000, 2500, 2000, 1500 and 1000.
            boxes(i).Text = CStr(3000 - 500 * i)
        Next

        Assert.Empty(Messages(AddressOf settings.btnSave.PerformClick))
        Assert.Equal(Shown(IB012), settings.txtStatus.Text)
        Assert.Equal("3000,2500,2000,1500,1000", File.ReadAllText(ConfFile).Trim())

        ' 2147483648 is one above the Integer maximum, so it is refused as an overflow rather than
        ' a settings error.
        For Each bad In {("0", Box("設定エラー", WR007)), ("1x", Box("設定エラー", WR015)), ("2147483648", Box("オーバーフローエラー", ER017))}
            boxes(4).Text = bad.Item1
            Assert.Equal({bad.Item2}, Messages(AddressOf settings.btnSave.PerformClick))
        Next
        ' Refused saves leave the file as the first save wrote it.
        Assert.Equal("3000,2500,2000,1500,1000", File.ReadAllText(ConfFile).Trim())
    End Sub

    <Fact>
    Public Sub ReloadReadsTheSavedRatesBack()
        Dim settings As Form2 = OpenSettings(OpenMain(Rates))
        RateBoxes(settings)(4).Text = "1"

        Assert.Empty(Messages(AddressOf settings.btnReload.PerformClick))

        Assert.Equal({"5000", "4000", "3000", "2000", "1000"}, RateBoxes(settings).Select(Function(box) box.Text))
        Assert.Equal(Shown(IB011), settings.txtStatus.Text)
    End Sub

    <Fact>
    Public Sub ReloadWithoutASavedFileShowsER002()
        Dim settings As Form2 = OpenSettings(OpenMain())

        Assert.Equal({Box("エラー", ER002)}, Messages(AddressOf settings.btnReload.PerformClick))
    End Sub

    <Fact>
    Public Sub BackHandsTheRatesOnUnlessOneIsMissing()
        Dim main As Form1 = OpenMain(Rates)
        Dim settings As Form2 = OpenSettings(main)
        Dim boxes As TextBox() = RateBoxes(settings)

        boxes(4).Text = ""
        ' A blank rate leaves the main window's rates alone; a valid one is copied over and the
        ' dialog is disposed.
        Assert.Equal({Box("設定エラー", WR007)}, Messages(AddressOf settings.btnBack.PerformClick))
        Assert.Equal({5000, 4000, 3000, 2000, 1000}, main.data.Tanka.Take(5))

        boxes(4).Text = "1200"
        Assert.Empty(Messages(AddressOf settings.btnBack.PerformClick))
        Assert.Equal({5000, 4000, 3000, 2000, 1200}, main.data.Tanka.Take(5))
        Assert.True(settings.IsDisposed)
    End Sub

    <Fact>
    Public Sub UnexpectedErrorIsLoggedAndShowsER001()
        Dim settings As Form2 = OpenSettings(OpenMain(Rates))
        ' Only three rates, so reading fails with an out-of-range index instead of a checked
        ' error.
        File.WriteAllText(ConfFile, "5000,4000,3000")

        Assert.Equal({Box("未定義エラー", ER001)}, Messages(AddressOf settings.btnReload.PerformClick))
        Assert.Contains("IndexOutOfRangeException", File.ReadAllText("mtdata/MeetngTimer.log"))
    End Sub
End Class
