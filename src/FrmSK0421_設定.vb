Imports SK0421.ModSK0421_Main
Partial Public Class FrmSK0421_設定

    '*** ﾌｧﾝｸｼｮﾝｷｰ
    Dim Fkey(24) As Boolean
    ''' <summary>
    ''' These are panel slot numbers, and each one equals its function key number. The KeyDown
    ''' mapping relies on that.
    ''' </summary>
    Private Const F終了 As Integer = 1
    Private Const F中止 As Integer = 3
    Private Const F実行 As Integer = 12

    '*******************************************************************************
    '　処理概要：At起動処理
    '　引　数　：なし
    '　戻り値　：なし
    '　備　考　：
    '*******************************************************************************
    Private Sub FrmSK0421_設定_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        '-------------------------
        'カスタムコントロールの初期化
        CntHP.mcntHP_Init()
        CntFP.mcntFP_Init()

        '-------------------------
        '画面に表示する文字列の設定
        CntHP.mcntHP_NAME(0) = "＜＜ 仕入モニター　設定 ＞＞"
        CntHP.mcntHP_Disp()
        '-------------------------
        '利用可とするキーを設定
        CntFP.mcntFPintF_FUNC(0) = True

        CntFP.mcntFPintF_FUNC(F終了) = True
        CntFP.mcntFPstrL_NAME(F終了) = "F1"
        CntFP.mcntFPstrB_NAME(F終了) = "終了"
        CntFP.mcntFPcolBColor(F終了) = Color.LightCoral
        CntFP.mcntFPcolFColor(F終了) = Color.Black

        CntFP.mcntFPintF_FUNC(F中止) = True
        CntFP.mcntFPstrL_NAME(F中止) = "F3"
        CntFP.mcntFPstrB_NAME(F中止) = "中止"
        CntFP.mcntFPcolBColor(F中止) = Color.LightPink
        CntFP.mcntFPcolFColor(F中止) = Color.Red

        CntFP.mcntFPintF_FUNC(F実行) = True
        CntFP.mcntFPstrL_NAME(F実行) = "F12"
        CntFP.mcntFPstrB_NAME(F実行) = "実行"
        CntFP.mcntFPcolBColor(F実行) = Color.WhiteSmoke
        CntFP.mcntFPcolFColor(F実行) = Color.DarkGreen

        ' Copies the enabled flags for slots 1 to 24. Slot 0 of Fkey stays at its default False.
        For IntI As Integer = 1 To 24
            Fkey(IntI) = CntFP.mcntFPintF_FUNC(IntI)
        Next
        CntFP.cntsubFP_Disp(F終了)

        ' The password check runs last, so the panel is already set up when the dialog opens.
        Call sub処理開始()

    End Sub

    '*******************************************************************************
    '　処理概要：KEYイベント
    '　引　数　：eventSender（object_型)
    '　　　　　　　　sender（操作されたコントロール）
    '　　　　　 ：eventArgs（KeyEventArgs_型)
    '　　　　　　　　e.Key_Code     （キーコード）
    '　　　　　　　　e.Shift_Key    （Shift,Ctrl,Altの状態）
    '　戻り値　：なし
    '　備　考　：
    '*******************************************************************************
    Private Sub FrmSK0421_設定_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        '***[[ｶｽﾀﾑｺﾝﾄﾛｰﾙﾊﾟﾈﾙ]] ｷｰ操作
        If (Keys.F1 <= e.KeyCode) And (e.KeyCode <= Keys.F12) Then
            ' F1 becomes panel slot 1 and F12 slot 12, matching the slot constants. F13 and
            ' higher are not passed on.
            CntFP.cntFkey_Down_Chk(e.KeyCode - Keys.F1 + 1)
        End If
    End Sub

    '*******************************************************************************
    '　処理概要：F key イベント処理
    '　引　数　：e_Int (押されたF keyのIndex 番号）
    '　戻り値　：なし
    '　備　考　：NON
    '*******************************************************************************
    Private Sub CntFP_cntFkey_Down(ByVal e_Int As Integer) Handles CntFP.cntFkey_Down
        Select Case e_Int
            '**********************
            '*　終　了
            '**********************
            Case F終了
                Me.Close()

                '**********************
                '*　中　止
                '**********************
            Case F中止

                '　処理なし

                '**********************
                '*　実　行
                '**********************
            Case F実行

                '　処理なし

        End Select
    End Sub

    '*******************************************************************************
    '　処理概要：処理開始処理
    '　引　数　：なし
    '　戻り値　：なし
    '　備　考　：
    '*******************************************************************************
    Private Sub sub処理開始()
        '***[共通]パスワード
        gobjPassWord.ShowDialog()
        ' ShowDialog blocks until the password dialog closes, so the comparison runs only after
        ' entry. Any value other than the supervisor password closes this form.
        If gobjPassWord.mintPassWord <> gintIniSuperPassWord Then
            MsgBox("パスワードが違います。処理を終了します。")
            Me.Close()
            Exit Sub
        End If
    End Sub

End Class
