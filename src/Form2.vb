' Lets the user edit five rate values held in text boxes and passes them between this form, the
' opener Form1 and a comma-separated file. Opener must refer to a Form1 before the form loads.
' Load first maps the panel's boxes into txtTanka, which every other method indexes, and then
' fills the boxes from the opener's data. Back validates the values and copies them into the
' opener. Save validates the values and writes them to the file. Reload pulls values through the
' opener, but only once a save has set the flag.
Imports System.IO

Public Class Form2

    ''' <summary>
    ''' Cast to Form1 wherever it is used, so any other form type makes those casts throw
    ''' InvalidCastException.
    ''' </summary>
    Public Opener As Form

    ''' <summary>
    ''' An upper bound of POSITIONS gives six slots, but only indexes 0 to 4 are filled, from the
    ''' panel boxes named txtJikanTanka_0 to txtJikanTanka_4.
    ''' </summary>
    Private txtTanka(POSITIONS) As TextBox                                      ' 賃率テキストボックス配列

    '*******************************************************************************
    '　機能：Form2_Load
    '　引数：
    '　戻値：
    ' 機能説明：フォームロード処理
    '
    '　備考：
    '*******************************************************************************
    Private Sub Form2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Boxes must be mapped before DisplayInit runs, because DisplayInit writes through
        ' txtTanka.
        Try
            ' 初期処理
            SetTankaBoxToArray()                                                ' 賃率テキストBOXの配列化 

            ' 画面初期処理
            DisplayInit()

        Catch ex As Exception
            ' Any load failure, such as opener data with fewer than five rates, is logged and
            ' shown here rather than passed on to the caller.
            WriteLog(ex)
            ShowMessage(ER001, "未定義エラー")
        End Try
    End Sub

    '*******************************************************************************
    '　機能：btnBack_Click
    '　引数：
    '　戻値：
    ' 機能説明：戻るボタンクリック処理
    '
    '　備考：
    '*******************************************************************************
    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click
        ' 前画面のインスタンスを生成
        Dim frm As Form1 = CType(Opener, Form1)
        Dim ret As Integer
        ' Sized like the array GetJikanTanka returns, so the opener gets the same shape of array
        ' either way.
        Dim intJikanTanka(POSITIONS) As Integer

        Try
            ' 未入力チェックを行う
            ret = InputCheck()
            ' Any box that is blank or holds zero stops the form from closing, so the opener keeps
            ' its previous rates.
            If (ret = ERR_UNITCOST_UNSET) Then
                ShowMessage(WR007, "設定エラー")
                Exit Sub
            End If

            ' 配列にコピー
            For i As Integer = 0 To 4
                ' The "0" prefix turns a blank box into 0; for example "  12 " becomes "012",
                ' which parses as 12. A sign or a letter gives a FormatException, handled below.
                intJikanTanka(i) = Integer.Parse("0" & txtTanka(i).Text.Trim()) ' 賃率読込
            Next
            ' Replaces the opener's array reference as a whole rather than copying values into its
            ' existing array.
            frm.data.Tanka = intJikanTanka

            ' フォームを閉じる
            Me.Close()

        Catch ex As System.FormatException
            ShowMessage(WR015, "設定エラー")

        Catch ex As System.OverflowException
            ' Reached when a value does not fit in an Integer, for example "3000000000".
            ShowMessage(ER017, "オーバーフローエラー")

        Catch ex As Exception
            WriteLog(ex)
            ShowMessage(ER001, "未定義エラー")
        End Try

    End Sub

    '*******************************************************************************
    '　機能：btnReload_Click
    '　引数：
    '　戻値：
    ' 機能説明：Reloadボタンクリック処理
    '
    '　備考：
    '*******************************************************************************
    Private Sub btnReload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReload.Click
        Try
            ' 未設定フラグチェック
            If (Form1.data.SetFlg = 0) Then
                ShowMessage(ER002, "エラー")
                Exit Sub
            End If
            ' 再読込を行う
            ReloadData()
            ' ステータス表示
            ShowStatus(IB011, txtStatus)
        Catch ex As Exception
            WriteLog(ex)
            ShowMessage(ER001, "未定義エラー")
        End Try
    End Sub

    '*******************************************************************************
    '　機能：btnSave_Click
    '　引数：
    '　戻値：
    ' 機能説明：Saveボタンクリック処理
    '
    '　備考：
    '*******************************************************************************
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            ' 未入力チェックを行う
            If (InputCheck() = ERR_UNITCOST_UNSET) Then
                ShowMessage(WR007, "設定エラー")
                Exit Sub
            End If
            ' 保存
            SaveData()
            ' ステータス表示
            ShowStatus(IB012, txtStatus)
        Catch ex As System.FormatException
            ShowMessage(WR015, "設定エラー")

        Catch ex As System.OverflowException
            ShowMessage(ER017, "オーバーフローエラー")

        Catch ex As Exception
            WriteLog(ex)
            ShowMessage(ER001, "未定義エラー")
        End Try
    End Sub

    '*******************************************************************************
    '　機能：ReloadData
    '　引数：
    '　戻値：
    ' 機能説明：データ再設定処理
    '
    '　備考：
    '*******************************************************************************
    Private Sub ReloadData()
        ' 前画面のインスタンスを生成
        Dim frm As Form1 = CType(Opener, Form1)
        Dim intJikanTanka() As Integer
        Try
            ' 賃率読込
            intJikanTanka = frm.ReadData()
            ' 賃率再設定
            If (Not IsNothing(intJikanTanka)) Then
                For i As Integer = 0 To 4
                    ' Reads indexes 0 to 4, so the returned array needs at least five elements. A
                    ' Nothing result leaves the boxes unchanged.
                    txtTanka(i).Text = intJikanTanka(i).ToString() ' 賃率書込
                Next
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    '*******************************************************************************
    '　機能：SaveData
    '　引数：
    '　戻値：
    ' 機能説明：賃率データ保存処理
    '
    '　備考：
    '*******************************************************************************
    Private Sub SaveData()
        ' 前画面のインスタンスを生成
        Dim frm As Form1 = CType(Opener, Form1)
        Dim i As Integer
        Dim strTanka As String
        Dim intJikanTanka() As Integer
        Dim strFileName As String
        Dim sw As StreamWriter

        Try
            ' Reads the boxes again after InputCheck, so it saves what is on screen at this
            ' moment.
            intJikanTanka = GetJikanTanka()

            ' Example: rates 100, 200, 300, 400, 500 build the text "100,200,300,400,500".
            strTanka = intJikanTanka(0)
            For i = 1 To 4
                strTanka = strTanka & "," & intJikanTanka(i)
            Next
            ' WriteLine adds its own line break after this one, so the file ends with an empty
            ' line.
            strTanka += ControlChars.CrLf

            ' ファイル保存
            strFileName = DIR & FILE_NAME
            ' This StreamWriter constructor overwrites any existing file at the path.
            sw = New StreamWriter(strFileName)
            sw.WriteLine(strTanka)
            sw.Close()
            ' 設定完了
            frm.data.SetFlg = -1
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    '*******************************************************************************
    '　機能：InputCheck
    '　引数：
    '　戻値：未入力チェック
    ' 機能説明：未入力チェック処理
    '
    '　備考：
    '*******************************************************************************
    Private Function InputCheck() As Integer
        Dim intJikanTanka() As Integer

        Try
            intJikanTanka = GetJikanTanka()
            ' 未入力チェック
            For i As Integer = 0 To 4
                If (intJikanTanka(i) = 0) Then
                    ' Stops at the first zero found. A negative value cannot reach this check,
                    ' because the "0" prefix makes it fail to parse.
                    Return ERR_UNITCOST_UNSET
                End If
            Next

            Return ERR_NOTHING
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    '*******************************************************************************
    '　機能：GetJikanTanka
    '　引数：
    '　戻値：時間単価（配列）
    ' 機能説明：時間単価取得処理
    '
    '　備考：
    '*******************************************************************************
    Public Function GetJikanTanka() As Integer()
        Dim intJikanTanka(POSITIONS) As Integer
        Try
            For i As Integer = 0 To 4
                ' Any parse failure propagates to the caller, so no part-filled array is returned.
                intJikanTanka(i) = Integer.Parse("0" & txtTanka(i).Text.Trim()) ' 賃率読込
            Next

            Return intJikanTanka
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    '*******************************************************************************
    '　機能：DisplayInit
    '　引数：
    '　戻値：
    ' 機能説明：画面初期処理
    '
    '　備考：
    '*******************************************************************************
    Public Sub DisplayInit()
        ' 前画面のインスタンスを生成
        Dim frm As Form1
        Dim intJikanTanka() As Integer         ' 賃率

        Try
            frm = CType(Opener, Form1)
            ' 賃率設定
            intJikanTanka = frm.data.Tanka
            For i As Integer = 0 To 4
                ' Assumes the opener's Tanka already holds at least five values.
                txtTanka(i).Text = intJikanTanka(i).ToString()
            Next
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    '*******************************************************************************
    '　機能：SetTankaBoxToArray
    '　引数：
    '　戻値：
    ' 機能説明：賃率入力BOXを配列に設定する。
    '
    '　備考：
    '*******************************************************************************
    Public Sub SetTankaBoxToArray()
        Dim idx As Integer
        Dim txtName As String
        Dim splitName() As String

        Try
            ' Looks only at direct children of pnlTanka. The exact type test also skips controls
            ' derived from TextBox.
            For Each ctl As Control In pnlTanka.Controls
                If (ctl.GetType() Is GetType(TextBox)) Then
                    txtName = ctl.Name
                    ' Example: "txtJikanTanka_3" splits into "txtJikanTanka" and "3", which fills
                    ' slot 3.
                    splitName = txtName.Split("_"c)
                    If (splitName(0) = "txtJikanTanka") Then
                        ' A matching name with no number after the underscore, or an index above
                        ' POSITIONS, throws here and ends the load through Form2_Load's handler.
                        idx = Integer.Parse(splitName(1))
                        txtTanka(idx) = CType(ctl, TextBox)
                    End If
                End If
            Next
        Catch ex As Exception
            Throw ex
        End Try
    End Sub


End Class
