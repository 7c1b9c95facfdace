''' <summary>
''' Shared constants and helpers for user messages and error logging. Each message constant is an ID
''' and a text joined by a colon. GetMsgInfo splits the constant, and GetErrType reads the ID's
''' first letter as the severity that sets ShowMessage's dialog icon. GetColorCode reads the ID's
''' second letter as the text colour ShowStatus applies. WriteLog saves an exception to a file under
''' DIR and raises the shared data object's flag.
''' </summary>
Module Module1
    Public Const DIR As String = ".\mtdata\"
    Public Const FILE_NAME As String = "MeetingTimer.conf"
    Public Const ERR_LOG As String = "MeetngTimer.log"
    ''' <summary>
    ''' Used as the upper array bound in MTData, giving six slots.
    ''' </summary>
    Public Const POSITIONS As Integer = 5
    Public Const INTERVAL_TIME As Integer = 1000

    Public Const ERR_NOTHING As Integer = 1
    Public Const ERR_UNITCOST_UNSET As Integer = -1
    Public Const ERR_ATTENDANCE_UNSET As Integer = -2
    Public Const ERR_TIME_UNSET As Integer = -3
    Public Const ERR_TIME_INCORRECT As Integer = -4
    Public Const ERR_ENDTIME_PAST As Integer = -5
    Public Const FILE_EXIST As Boolean = True
    Public Const FILE_NOT_EXIST As Boolean = False

    ''' <summary>
    ''' The ID letters drive display: the first gives severity (E, W or I) and the second gives
    ''' colour (K, R or B). CK000 has empty text and first letter C, so ShowMessage shows nothing
    ''' for it, while ShowStatus blanks the box in black.
    ''' </summary>
    Public Const CK000 As String = "CK000:"
    Public Const ER001 As String = "ER001:予期せぬエラーが発生しました。"
    Public Const ER002 As String = "ER002:賃率ファイルが存在しないか、設定に誤りがあります。"
    Public Const WR003 As String = "WR003:予定時刻を設定してください。"
    Public Const WR004 As String = "WR004:予定時刻の設定に誤りがあります。"
    Public Const WR005 As String = "WR005:終了時刻が開始時刻より前です。"
    Public Const WR006 As String = "WR006:終了時刻が現在時刻より前です。"
    Public Const WR007 As String = "WR007:賃率を設定してください。"
    Public Const WR008 As String = "WR008:出席者数を入力してください。"
    Public Const IB009 As String = "IB009:予定時刻になったため開始しました。"
    Public Const IR010 As String = "IR010:終了予定時刻を過ぎました。"
    Public Const IB011 As String = "IB011:賃率を保存データで再設定しました。"
    Public Const IB012 As String = "IB012:賃率データを保存しました。"
    ''' <summary>
    ''' The {0} and {1} placeholders must be filled by the caller before display, since neither
    ''' display routine formats them.
    ''' </summary>
    Public Const IB013 As String = "IB013:終了予定時刻まで {0}時間{1}分です。"
    Public Const WR014 As String = "WR014:職位を設定してください。"
    Public Const WR015 As String = "WR015:入力文字列の形式が正しくありません。"
    Public Const WR016 As String = "WR016:インターバルタイムは 1～10の範囲で設定してください。"
    Public Const ER017 As String = "ER017:オーバーフローが発生しました。賃率の値が大きすぎます。"
    Public Const ER018 As String = "ER018:オーバーフローが発生しました。賃率・出席者数を見直してください。"

    Public Const IDX_MSGID As Integer = 0
    Public Const IDX_MSGTEXT As Integer = 1
    Public Const ERR_ERROR As String = "E"
    Public Const ERR_WARNING As String = "W"
    Public Const ERR_INFO As String = "I"


    Public Const FCOLOR_BLACK As String = "K"
    Public Const FCOLOR_RED As String = "R"
    Public Const FCOLOR_BLUE As String = "B"

    Public Sub ShowMessage(ByVal msgData As String, ByVal title As String)
        Dim errType As String
        Dim msgInfo() As String

        msgInfo = GetMsgInfo(msgData)
        errType = GetErrType(msgInfo(IDX_MSGID))

        If errType = ERR_ERROR Then
            'エラーメッセージ表示
            MessageBox.Show(msgInfo(IDX_MSGTEXT), title, _
                     MessageBoxButtons.OK, MessageBoxIcon.Error)
        ElseIf errType = ERR_WARNING Then
            '警告メッセージ表示
            MessageBox.Show(msgInfo(IDX_MSGTEXT), title, _
                     MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        ElseIf errType = ERR_INFO Then
            'インフォメーションメッセージ表示
            MessageBox.Show(msgInfo(IDX_MSGTEXT), title, _
                     MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Public Sub ShowStatus(ByVal msgData As String, ByRef status As TextBox)
        Dim fcolor As String
        Dim msgInfo() As String

        msgInfo = GetMsgInfo(msgData)
        fcolor = GetColorCode(msgInfo(IDX_MSGID))
        ' Only the second split piece is shown, so any text after a second colon would be dropped.
        status.Text = msgInfo(IDX_MSGTEXT)
        If fcolor = FCOLOR_BLACK Then
            status.ForeColor = Color.Black
            status.BackColor = Color.White
            '赤
        ElseIf fcolor = FCOLOR_RED Then
            status.ForeColor = Color.Red
            status.BackColor = Color.White
        ElseIf fcolor = FCOLOR_BLUE Then
            status.ForeColor = Color.Blue
            status.BackColor = Color.White
        End If
    End Sub

    Public Sub WriteLog(ByVal ex As Exception)
        Dim fileName As String

        Try
            fileName = DIR & ERR_LOG
            ' The writer overwrites any earlier log, so only the latest exception is kept. If the
            ' folder is missing, the constructor throws, the empty Catch absorbs it, and SetFlg is
            ' left unchanged.
            Dim stWriter As New System.IO.StreamWriter(fileName)
            stWriter.WriteLine(ex.ToString())
            stWriter.Close()
            Form1.data.SetFlg = True
            Throw New Exception
        Catch ex2 As Exception
        End Try

    End Sub

    Public Function GetMsgInfo(ByVal msgData As String) As String()
        Return msgData.Split(New Char() {":"c})
    End Function

    Public Function GetErrType(ByVal msgId As String) As String
        ' An empty ID makes Substring throw, and GetColorCode needs at least two characters.
        Return msgId.Substring(0, 1)
    End Function

    Public Function GetColorCode(ByVal msgId As String) As String
        Return msgId.Substring(1, 1)
    End Function

End Module
