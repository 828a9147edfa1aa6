Option Strict Off
Option Explicit On

Imports System.Data.OracleClient
Imports System
Imports System.IO
Imports System.Xml.Serialization
Imports SK0421.ModSK0421_Main
Imports clsCommDB

Partial Public Class mFrmSK0421
    Inherits System.Windows.Forms.Form

    Private Sub FrmSK0421_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        '入力項目格納
        cntTextBox(1) = txt日付From
        cntTextBox(2) = txt時間From
        cntTextBox(3) = txt店舗From
        cntTextBox(4) = txt大分類From
        cntTextBox(5) = txt分類From
        cntTextBox(6) = txt部門From
        cntTextBox(7) = txt仕入From
        cntTextBox(8) = txtメーカーFrom
        cntTextBox(9) = txtクラスFrom
        cntTextBox(C_商品) = txt商品From
        cntTextBox(C_担当) = txt担当From
        cntTextBox(C_顧客) = txt顧客From
        cntTextBox(13) = txt客層From
        cntTextBox(C_酒級) = txt酒級From
        cntTextBox(C_レジ番号) = txtレジ番号From
        cntTextBox(16) = txt棚番号From
        cntTextBox(17) = txt端末番号From
        cntTextBox(C_区分) = txt区分From
        cntTextBox(C_振替区分) = txt振替区分From
        cntTextBox(20) = txt伝票番号From
        cntTextBox(C_特売) = txt特売From
        cntTextBox(C_委託) = txt委託From
        cntTextBox(C_移動先店舗) = txt移動先店舗From
        cntTextBox(C_年月) = txt年月From
        cntTextBox(C_伝票日付) = txt伝票日付From
        cntTextBox(C_入荷日付) = txt入荷日付From
        cntTextBox(C_発注日付) = txt発注日付From
        cntTextBox(C_ダミー1) = txtダミー1From
        cntTextBox(C_ダミー2) = txtダミー2From
        cntTextBox(C_ダミー3) = txtダミー3From

        ' Each To box sits 30 slots after its From box. For example, 日付 is at 1 and 31, and 店舗 is
        ' at 3 and 33, whatever name the constant uses.
        cntTextBox(31) = txt日付To
        cntTextBox(32) = txt時間To
        cntTextBox(C_発注_T) = txt店舗To
        cntTextBox(34) = txt大分類To
        cntTextBox(35) = txt分類To
        cntTextBox(C_仕入_T) = txt部門To
        cntTextBox(37) = txt仕入To
        cntTextBox(C_移動_T) = txtメーカーTo
        cntTextBox(C_棚卸_T) = txtクラスTo
        cntTextBox(40) = txt商品To
        cntTextBox(41) = txt担当To
        cntTextBox(42) = txt顧客To
        cntTextBox(43) = txt客層To
        cntTextBox(44) = txt酒級To
        cntTextBox(45) = txtレジ番号To
        cntTextBox(46) = txt棚番号To
        cntTextBox(47) = txt端末番号To
        cntTextBox(48) = txt区分To
        cntTextBox(49) = txt振替区分To
        cntTextBox(50) = txt伝票番号To
        cntTextBox(51) = txt特売To
        cntTextBox(52) = txt委託To
        cntTextBox(53) = txt移動先店舗To
        cntTextBox(54) = txt年月To
        cntTextBox(55) = txt伝票日付To
        cntTextBox(56) = txt入荷日付To
        cntTextBox(57) = txt発注日付To
        cntTextBox(58) = txtダミー1To
        cntTextBox(59) = txtダミー2To
        cntTextBox(60) = txtダミー3To

        ' The handlers are attached only after every slot is filled, and slot 0 is never used, so
        ' all slots from 1 to mintMax_項目 must hold a box before this loop runs.
        For intCNT As Integer = 1 To mintMax_項目
            AddHandler cntTextBox(intCNT).Leave, AddressOf subTextBox_Leave
            AddHandler cntTextBox(intCNT).GotFocus, AddressOf subTextBox_GotFocus
        Next

        'フォームタイトル
        Me.Text = gstrPGMID & Replace(Replace(gHeaderTitle, "　", ""), " ", "")

        'ヘッダー情報表示クリア
        CntHP.mcntHP_Init()
        CntFP.mcntFP_Init()

        'フォームタイトル
        CntHP.mcntHP_NAME(0) = gHeaderTitle

        'ユーザー略名
        CntHP.mcntHP_NAME(1) = gstrName
        'バージョン
        CntHP.mcntHP_NAME(2) = gstrVER

        '初期店舗設定（店舗）
        CntHP.mcntHP_NAME(3) = "店舗番号:"
        ' "####0" prints 7 as "7" and 0 as "0".
        CntHP.mcntHP_NAME(4) = Format(gintIni店舗, "####0")

        '初期端末（端末）
        CntHP.mcntHP_NAME(5) = "端末番号:"
        CntHP.mcntHP_NAME(6) = Format(gintIni端末, "####0")

        '初期担当
        CntHP.mcntHP_NAME(7) = "担当者:"
        CntHP.mcntHP_NAME(8) = Format(glngIni担当者, "####0")

        ' The header is shown once with the configured values, then shown again at the end once
        ' the staff number is known.
        CntHP.mcntHP_Disp()

        '画面初期化
        CntFP.mcntFPintF_FUNC(0) = True
        CntFP.mcntFPintF_FUNC(1) = True
        CntFP.mcntFPstrL_NAME(1) = "F1"
        CntFP.mcntFPstrB_NAME(1) = "終了"
        CntFP.mcntFPcolBColor(1) = System.Drawing.Color.LightCoral
        CntFP.mcntFPcolFColor(1) = System.Drawing.Color.Black

        ' F3 starts disabled and is shown red on pink.
        CntFP.mcntFPintF_FUNC(3) = False
        CntFP.mcntFPstrL_NAME(3) = "F3"
        CntFP.mcntFPstrB_NAME(3) = "中止"
        CntFP.mcntFPcolBColor(3) = System.Drawing.Color.LightPink
        CntFP.mcntFPcolFColor(3) = System.Drawing.Color.Red

        CntFP.mcntFPintF_FUNC(5) = True
        CntFP.mcntFPstrL_NAME(5) = "F5"
        CntFP.mcntFPstrB_NAME(5) = "表示"
        CntFP.mcntFPcolBColor(5) = gcolB表示
        CntFP.mcntFPcolFColor(5) = gcolF表示

        CntFP.mcntFPintF_FUNC(6) = True
        CntFP.mcntFPstrL_NAME(6) = "F6"
        CntFP.mcntFPstrB_NAME(6) = "即印字"
        CntFP.mcntFPcolBColor(6) = gcolB即印字
        CntFP.mcntFPcolFColor(6) = gcolF即印字

        CntFP.mcntFPintF_FUNC(7) = True
        CntFP.mcntFPstrL_NAME(7) = "F7"
        CntFP.mcntFPstrB_NAME(7) = "ＰＤＦ"
        CntFP.mcntFPcolBColor(7) = gcolBＰＤＦ
        CntFP.mcntFPcolFColor(7) = gcolFＰＤＦ

        CntFP.mcntFPintF_FUNC(8) = True
        CntFP.mcntFPstrL_NAME(8) = "F8"
        CntFP.mcntFPstrB_NAME(8) = "ＣＳＶ"
        CntFP.mcntFPcolBColor(8) = gcolBＣＳＶ
        CntFP.mcntFPcolFColor(8) = gcolFＣＳＶ

        '担当者
        CntFP.mcntFPintF_FUNC(13) = False
        ' The second-row staff and settings keys start disabled.
        CntFP.mcntFPstrL_NAME(13) = "F1 "
        CntFP.mcntFPstrB_NAME(13) = "担当者"
        CntFP.mcntFPcolBColor(13) = System.Drawing.Color.LightGray
        CntFP.mcntFPcolFColor(13) = System.Drawing.Color.Black

        '設定
        CntFP.mcntFPintF_FUNC(17) = False
        CntFP.mcntFPstrL_NAME(17) = "F5 "
        CntFP.mcntFPstrB_NAME(17) = "設定"
        CntFP.mcntFPcolBColor(17) = System.Drawing.Color.LightGray
        CntFP.mcntFPcolFColor(17) = System.Drawing.Color.Black

        ' These are saved so subFkey_Function can restore the enabled state of keys 1 to C_年月
        ' later.
        For intCNT As Integer = 1 To C_年月
            Fkey(intCNT) = CntFP.mcntFPintF_FUNC(intCNT)
        Next
        ' This is drawn only after all key flags, labels and colours are set.
        CntFP.cntsubFP_Disp(1)

        '画面初期化
        sub画面初期化()

        ' This stays False until the Up key is pressed in mTxtBox.
        mblnChk_Cancel = False

        '初期値取得（担当者）
        subTANTO_Get(False)
        CntHP.mcntHP_NAME(8) = Format(glngIni担当者, "00000")
        ' The loop only ends once header field 8 parses to a positive number. Format "00000" turns
        ' 42 into "00042".
        Do Until CLng(CntHP.mcntHP_NAME(8)) > 0
            subTANTO_Get(False)
        Loop
        CntHP.mcntHP_Disp()

    End Sub

    Private Sub subFkey_Function()

        For intCNT As Integer = 1 To C_年月
            CntFP.mcntFPintF_FUNC(intCNT) = Fkey(intCNT)
        Next intCNT
        CntFP.cntsubFP_Disp(1)

    End Sub

    Private Sub subTextBox_GotFocus(ByVal sender As Object, ByVal e As EventArgs)

        Dim intIndex As Integer

        ' The Tag must hold the field's slot number. Option Strict Off lets the text convert
        ' implicitly, but a blank or non-numeric Tag throws here.
        intIndex = CType(sender, TextBox).Tag
        subメモ設定(intIndex)

    End Sub

    Private Sub subTextBox_Leave(ByVal sender As Object, ByVal e As EventArgs)

        lblMemo1.Text = ""
        ' The current control is stored so later handling can return focus to it.
        mconCONTROL = Me.ActiveControl

    End Sub

#Region "Xml定義ファイル処理"
    Private Sub subXml_画面定義_Read()

        Dim sr As System.IO.StreamReader

        ' The path is plain concatenation, with no separator added.
        mstrXml画面定義_File = gstrAPL_PATH & mstr画面定義_File

        'XMLファイルデータをオブジェクトに読み込む
        sr = New System.IO.StreamReader(mstrXml画面定義_File, Shift_JIS)
        ' Any failure while deserializing or converting shows message 90 and closes the form.
        Try
            mXml画面定義 = CType(serializer.Deserialize(sr), XmlData)
            ' The reader is closed before conversion so the file is released even if conversion
            ' fails. A second Close in the catch does no harm.
            sr.Close()

            subXml_to_項目Data()

        Catch ex As Exception
            With gobjCommDB
                If .FncGET_MSG(90, 90) = True Then
                    MsgBox(.mstrMsg_1)
                End If
            End With
            sr.Close()
            Me.Close()
        End Try

    End Sub

    Private Sub subXml_to_項目Data()

        Dim Buf() As String

        gudt項目Data(0).mintHome = C_酒級

        ' Split puts the item name or label at index 0. The converters read fields from index 1,
        ' so every definition line needs at least as many commas as the highest position read.
        Buf = Split(mXml画面定義.Xmlタイトル, ",")
        Call sub各項目定義変換処理(Buf, 0)

        Buf = Split(mXml画面定義.Xml日付, ",")
        Call sub各項目定義変換処理(Buf, 1)

        Buf = Split(mXml画面定義.Xml時間, ",")
        Call sub各項目定義変換処理(Buf, 2)

        Buf = Split(mXml画面定義.Xml店舗, ",")
        Call sub各項目定義変換処理(Buf, 3)

        Buf = Split(mXml画面定義.Xml大分類, ",")
        Call sub各項目定義変換処理(Buf, 4)

        Buf = Split(mXml画面定義.Xml分類, ",")
        Call sub各項目定義変換処理(Buf, 5)

        Buf = Split(mXml画面定義.Xml部門, ",")
        Call sub各項目定義変換処理(Buf, 6)

        Buf = Split(mXml画面定義.Xml仕入, ",")
        Call sub各項目定義変換処理(Buf, 7)

        Buf = Split(mXml画面定義.Xmlメーカー, ",")
        Call sub各項目定義変換処理(Buf, 8)

        Buf = Split(mXml画面定義.Xmlクラス, ",")
        Call sub各項目定義変換処理(Buf, 9)

        Buf = Split(mXml画面定義.Xml商品, ",")
        Call sub各項目定義変換処理(Buf, C_商品)

        Buf = Split(mXml画面定義.Xml担当, ",")
        Call sub各項目定義変換処理(Buf, C_担当)

        Buf = Split(mXml画面定義.Xml顧客, ",")
        Call sub各項目定義変換処理(Buf, C_顧客)

        Buf = Split(mXml画面定義.Xml客層, ",")
        Call sub各項目定義変換処理(Buf, 13)

        Buf = Split(mXml画面定義.Xml酒級, ",")
        Call sub各項目定義変換処理(Buf, C_酒級)

        Buf = Split(mXml画面定義.Xmlレジ番号, ",")
        Call sub各項目定義変換処理(Buf, C_レジ番号)

        Buf = Split(mXml画面定義.Xml棚番号, ",")
        Call sub各項目定義変換処理(Buf, 16)

        Buf = Split(mXml画面定義.Xml端末番号, ",")
        Call sub各項目定義変換処理(Buf, 17)

        Buf = Split(mXml画面定義.Xml区分, ",")
        Call sub各項目定義変換処理(Buf, C_区分)

        Buf = Split(mXml画面定義.Xml振替区分, ",")
        Call sub各項目定義変換処理(Buf, C_振替区分)

        Buf = Split(mXml画面定義.Xml伝票番号, ",")
        Call sub各項目定義変換処理(Buf, 20)

        Buf = Split(mXml画面定義.Xml特売, ",")
        Call sub各項目定義変換処理(Buf, C_特売)

        Buf = Split(mXml画面定義.Xml委託, ",")
        Call sub各項目定義変換処理(Buf, C_委託)

        Buf = Split(mXml画面定義.Xml移動先店舗, ",")
        Call sub各項目定義変換処理(Buf, C_移動先店舗)

        Buf = Split(mXml画面定義.Xml年月, ",")
        Call sub各項目定義変換処理(Buf, C_年月)

        Buf = Split(mXml画面定義.Xml伝票日付, ",")
        Call sub各項目定義変換処理(Buf, C_伝票日付)

        Buf = Split(mXml画面定義.Xml入荷日付, ",")
        Call sub各項目定義変換処理(Buf, C_入荷日付)

        Buf = Split(mXml画面定義.Xml発注日付, ",")
        Call sub各項目定義変換処理(Buf, C_発注日付)

        Buf = Split(mXml画面定義.Xmlダミー1, ",")
        Call sub各項目定義変換処理(Buf, C_ダミー1)

        Buf = Split(mXml画面定義.Xmlダミー2, ",")
        Call sub各項目定義変換処理(Buf, C_ダミー2)

        Buf = Split(mXml画面定義.Xmlダミー3, ",")
        Call sub各項目定義変換処理(Buf, C_ダミー3)

        Dim Buffer() As String

        '-帳票ヘッダー項目格納
        Buffer = Split(mXml画面定義.Xml帳票ヘッダー, ",")
        Call sub帳票ヘッダー項目定義変換処理(Buffer)

        Buf = Split(mXml画面定義.Xmlラジオボタン1, ",")
        subラジオボタン定義変換処理(Buf, 1)

        Buf = Split(mXml画面定義.Xmlラジオボタン2, ",")
        subラジオボタン定義変換処理(Buf, 2)

        gstrPrinterNm = mXml画面定義.Xmlプリンター

    End Sub

    Private Sub sub帳票ヘッダー項目定義変換処理(ByVal strData() As String)

        Dim intI As Integer

        intI = 1

        ' Fields 1 to 30 are required. A shorter header line throws IndexOutOfRangeException,
        ' which ends in the catch of the reader.
        gudt帳票ヘッダー項目Data(intI).mstrHeaderNm1 = strData(1)
        gudt帳票ヘッダー項目Data(intI).mstrHeaderNm2 = strData(2)
        gudt帳票ヘッダー項目Data(intI).mstrHeaderNm3 = strData(3)
        gudt帳票ヘッダー項目Data(intI).mstrHeaderNm4 = strData(4)
        gudt帳票ヘッダー項目Data(intI).mstrHeaderNm5 = strData(5)
        gudt帳票ヘッダー項目Data(intI).mstrHeaderNm6 = strData(6)
        gudt帳票ヘッダー項目Data(intI).mstrHeaderNm7 = strData(7)
        gudt帳票ヘッダー項目Data(intI).mstrHeaderNm8 = strData(8)
        gudt帳票ヘッダー項目Data(intI).mstrHeaderNm9 = strData(9)
        ' The C_ constants act as field positions in the same order as the literal ones. Changing
        ' a constant's value shifts which CSV field is read.
        gudt帳票ヘッダー項目Data(intI).mstrHeaderNm10 = strData(C_商品)
        gudt帳票ヘッダー項目Data(intI).mstrHeaderNm11 = strData(C_担当)
        gudt帳票ヘッダー項目Data(intI).mstrHeaderNm12 = strData(C_顧客)
        gudt帳票ヘッダー項目Data(intI).mstrHeaderNm13 = strData(13)
        gudt帳票ヘッダー項目Data(intI).mstrHeaderNm14 = strData(C_酒級)
        gudt帳票ヘッダー項目Data(intI).mstrHeaderNm15 = strData(C_レジ番号)
        gudt帳票ヘッダー項目Data(intI).mstrHeaderNm16 = strData(16)
        gudt帳票ヘッダー項目Data(intI).mstrHeaderNm17 = strData(17)
        gudt帳票ヘッダー項目Data(intI).mstrHeaderNm18 = strData(C_区分)
        gudt帳票ヘッダー項目Data(intI).mstrHeaderNm19 = strData(C_振替区分)
        gudt帳票ヘッダー項目Data(intI).mstrHeaderNm20 = strData(20)
        gudt帳票ヘッダー項目Data(intI).mstrHeaderNm21 = strData(C_特売)
        gudt帳票ヘッダー項目Data(intI).mstrHeaderNm22 = strData(C_委託)
        gudt帳票ヘッダー項目Data(intI).mstrHeaderNm23 = strData(C_移動先店舗)
        gudt帳票ヘッダー項目Data(intI).mstrHeaderNm24 = strData(C_年月)
        gudt帳票ヘッダー項目Data(intI).mstrHeaderNm25 = strData(C_伝票日付)
        gudt帳票ヘッダー項目Data(intI).mstrHeaderNm26 = strData(C_入荷日付)
        gudt帳票ヘッダー項目Data(intI).mstrHeaderNm27 = strData(C_発注日付)
        gudt帳票ヘッダー項目Data(intI).mstrHeaderNm28 = strData(C_ダミー1)
        gudt帳票ヘッダー項目Data(intI).mstrHeaderNm29 = strData(C_ダミー2)
        gudt帳票ヘッダー項目Data(intI).mstrHeaderNm30 = strData(C_ダミー3)

    End Sub

    Private Sub subラジオボタン定義変換処理(ByVal strData() As String, ByVal intI As Integer)

        Dim intJ As Integer

        intJ = intI

        ' CInt on a blank or non-numeric field throws, so every flag and coordinate field must be
        ' numeric.
        gudtラジオボタン項目Data(intJ).mintFlag = CInt(strData(1))
        gudtラジオボタン項目Data(intJ).mstrGbxNm = strData(2)
        gudtラジオボタン項目Data(intJ).mintRbnFlag1 = CInt(strData(3))
        gudtラジオボタン項目Data(intJ).mstrSumNm1 = strData(4)
        gudtラジオボタン項目Data(intJ).mstrRbnNm1 = strData(5)
        gudtラジオボタン項目Data(intJ).mintRbnFlag2 = CInt(strData(6))
        gudtラジオボタン項目Data(intJ).mstrSumNm2 = strData(7)
        gudtラジオボタン項目Data(intJ).mstrRbnNm2 = strData(8)
        gudtラジオボタン項目Data(intJ).mintRbnFlag3 = CInt(strData(9))
        gudtラジオボタン項目Data(intJ).mstrSumNm3 = strData(C_商品)
        gudtラジオボタン項目Data(intJ).mstrRbnNm3 = strData(C_担当)
        gudtラジオボタン項目Data(intJ).mintRbnFlag4 = CInt(strData(C_顧客))
        gudtラジオボタン項目Data(intJ).mstrSumNm4 = strData(13)
        gudtラジオボタン項目Data(intJ).mstrRbnNm4 = strData(C_酒級)
        gudtラジオボタン項目Data(intJ).mintLocationX = CInt(strData(C_レジ番号))
        gudtラジオボタン項目Data(intJ).mintLocationY = CInt(strData(16))
        gudtラジオボタン項目Data(intJ).mintSizeWidth = CInt(strData(17))
        gudtラジオボタン項目Data(intJ).mintSizeHeight = CInt(strData(C_区分))

    End Sub

    Private Sub sub各項目定義変換処理(ByVal strData() As String, ByVal intI As Integer)

        Dim intJ As Integer

        intJ = intI

        ' Every field up to position C_区分 must be present, and the numeric ones must convert with
        ' CInt or CLng.
        gudt項目Data(intJ).mstrName = strData(1)
        gudt項目Data(intJ).mintFlag = CInt(strData(2))
        gudt項目Data(intJ).mintKey = CInt(strData(3))
        gudt項目Data(intJ).mintPosX = CInt(strData(4))
        gudt項目Data(intJ).mintPosY = CInt(strData(5))
        gudt項目Data(intJ).mintIndex = CInt(strData(6))
        gudt項目Data(intJ).mintTabStop = CInt(strData(7))
        gudt項目Data(intJ).mintHome = CInt(strData(8))
        gudt項目Data(intJ).mintOrder = CInt(strData(9))
        gudt項目Data(intJ).mintNoteFlag = CInt(strData(C_商品))
        gudt項目Data(intJ).mstrNoteContents = strData(C_担当)
        gudt項目Data(intJ).mintToTxtFlag = CInt(strData(C_顧客))
        gudt項目Data(intJ).mlngInitFrom = CLng(strData(13))
        gudt項目Data(intJ).mlngInitTo = CLng(strData(C_酒級))
        gudt項目Data(intJ).mintNnsMaxByte = CInt(strData(C_レジ番号))
        gudt項目Data(intJ).mintCopyFlag = CInt(strData(16))
        gudt項目Data(intJ).mstrMemo1 = strData(17)
        gudt項目Data(intJ).mstrMemo2 = strData(C_区分)

    End Sub

    Private Sub FrmSK0421_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' Shift alone is ignored so it does not fall through to the other branches.
        If e.KeyCode = Keys.ShiftKey Then
        ElseIf e.KeyCode >= Keys.F1 And e.KeyCode <= Keys.F24 Then
            ' F1 to F24 map to keys 1 to 24. For example, F5 gives 5.
            CntFP.cntFkey_Down_Chk(e.KeyCode - Keys.F1 + 1)
        ElseIf e.KeyCode = Keys.Home Then
            subタグ処理()

        ElseIf e.KeyCode = Keys.Up Then
            '↑キー押下時のフォーカス移動
            If Me.ActiveControl.Name = "mTxtBox" Then
                ' Leaving mTxtBox with the Up key is flagged so the check that runs next can tell
                ' it is a backward move.
                mblnChk_Cancel = True
            End If
            ' This moves backwards through tab stops, including nested controls, and wraps around
            ' at the start.
            Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
        ElseIf e.KeyCode = Keys.Down Then
            '↓キー押下時のフォーカス移動
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        ElseIf e.KeyCode = Keys.PageUp Then
            'PageUpキー押下時のフォーカス移動
            If mTxtBox.Enabled Then
                mTxtBox.Focus()
            Else
                ' If mTxtBox is disabled, focus goes to the next tab stop after it.
                Me.SelectNextControl(mTxtBox, True, True, True, True)
            End If
        ElseIf e.KeyCode = Keys.PageDown Then
            'PageDownキー押下時のフォーカス移動
            Me.SelectNextControl(mTxtBox, False, True, True, True)
        End If

    End Sub

#End Region
    Private Sub subSearch_Syori()

        If fcGet_Exec() = True Then
            ' The form switches to state 1 only when the fetch succeeds.
            subChangeState(1)
        Else
            ' On a failed fetch the record count is reset, so no earlier count survives.
            mdecRec_Cnt = 0
        End If

    End Sub


End Class
