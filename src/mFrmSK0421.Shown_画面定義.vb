' Sets up the SK0421 form when it is first shown and loads its layout from an XML definition file.
' The Shown handler registers the From and To text boxes in cntTextBox and hooks their focus
' events. It then fills the header panel CntHP and the function-key panel CntFP, saves the key
' states into Fkey, and runs screen initialization and the staff lookup. The XML read deserializes
' one XmlData object and splits each comma-separated property into the shared gudt項目Data,
' gudt帳票ヘッダー項目Data and gudtラジオボタン項目Data arrays, plus gstrPrinterNm. Key presses on the form send
' function keys to CntFP and move focus through the tab order.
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

    ''' <summary>
    ''' Runs once the form is displayed, so every control named here already exists. Order matters:
    ''' sub画面初期化 and the staff lookup run only after the box array, the focus handlers and both
    ''' panels are filled.
    ''' </summary>
    Private Sub FrmSK0421_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        '入力項目格納
        cntTextBox(C_日付) = txt日付From
        cntTextBox(C_時間) = txt時間From
        cntTextBox(C_店舗) = txt店舗From
        cntTextBox(C_大分) = txt大分類From
        cntTextBox(C_分類) = txt分類From
        cntTextBox(C_部門) = txt部門From
        cntTextBox(C_仕入) = txt仕入From
        cntTextBox(C_メーカー) = txtメーカーFrom
        cntTextBox(C_クラス) = txtクラスFrom
        cntTextBox(C_商品) = txt商品From
        cntTextBox(C_担当) = txt担当From
        cntTextBox(C_顧客) = txt顧客From
        cntTextBox(C_客層) = txt客層From
        cntTextBox(C_酒級) = txt酒級From
        cntTextBox(C_レジ番号) = txtレジ番号From
        cntTextBox(C_棚番号) = txt棚番号From
        cntTextBox(C_端末番号) = txt端末番号From
        cntTextBox(C_区分) = txt区分From
        cntTextBox(C_振替区分) = txt振替区分From
        cntTextBox(C_伝票番号) = txt伝票番号From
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
        ' at 3 and 33.
        cntTextBox(31) = txt日付To
        cntTextBox(32) = txt時間To
        cntTextBox(33) = txt店舗To
        cntTextBox(34) = txt大分類To
        cntTextBox(35) = txt分類To
        cntTextBox(36) = txt部門To
        cntTextBox(37) = txt仕入To
        cntTextBox(38) = txtメーカーTo
        cntTextBox(39) = txtクラスTo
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

        ' Only indexes 1 to mintMax_項目 get handlers. Every slot in that range must hold a text box
        ' by this point, because AddHandler on an empty slot throws. The From and To assignments
        ' above fill the slots up to 60.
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
        ' The format "####0" prints the number without leading zeros, so store 7 shows as 7. Slot
        ' 8 is reformatted with five digits after the staff lookup.
        CntHP.mcntHP_NAME(4) = Format(gintIni店舗, "####0")

        '初期端末（端末）
        CntHP.mcntHP_NAME(5) = "端末番号:"
        CntHP.mcntHP_NAME(6) = Format(gintIni端末, "####0")

        '初期担当
        CntHP.mcntHP_NAME(7) = "担当者:"
        CntHP.mcntHP_NAME(8) = Format(glngIni担当者, "####0")

        ' Pushes the nine name slots to the header display; it runs again at the end, once the
        ' staff number is known.
        CntHP.mcntHP_Disp()

        '画面初期化
        CntFP.mcntFPintF_FUNC(0) = True
        ' Each key gets an enabled flag, a key label, a button caption, and back and fore colors;
        ' F中止 starts disabled.
        CntFP.mcntFPintF_FUNC(F終了) = True
        CntFP.mcntFPstrL_NAME(F終了) = "F1"
        CntFP.mcntFPstrB_NAME(F終了) = "終了"
        CntFP.mcntFPcolBColor(F終了) = System.Drawing.Color.LightCoral
        CntFP.mcntFPcolFColor(F終了) = System.Drawing.Color.Black

        CntFP.mcntFPintF_FUNC(F中止) = False
        CntFP.mcntFPstrL_NAME(F中止) = "F3"
        CntFP.mcntFPstrB_NAME(F中止) = "中止"
        CntFP.mcntFPcolBColor(F中止) = System.Drawing.Color.LightPink
        CntFP.mcntFPcolFColor(F中止) = System.Drawing.Color.Red

        ' F5 is captioned 表示 but sits in the F印刷 slot. Its colors come from shared globals, as do
        ' those of F6 to F8 below.
        CntFP.mcntFPintF_FUNC(F印刷) = True
        CntFP.mcntFPstrL_NAME(F印刷) = "F5"
        CntFP.mcntFPstrB_NAME(F印刷) = "表示"
        CntFP.mcntFPcolBColor(F印刷) = gcolB表示
        CntFP.mcntFPcolFColor(F印刷) = gcolF表示

        CntFP.mcntFPintF_FUNC(F即印刷) = True
        CntFP.mcntFPstrL_NAME(F即印刷) = "F6"
        CntFP.mcntFPstrB_NAME(F即印刷) = "即印字"
        CntFP.mcntFPcolBColor(F即印刷) = gcolB即印字
        CntFP.mcntFPcolFColor(F即印刷) = gcolF即印字

        CntFP.mcntFPintF_FUNC(FＰＤＦ) = True
        CntFP.mcntFPstrL_NAME(FＰＤＦ) = "F7"
        CntFP.mcntFPstrB_NAME(FＰＤＦ) = "ＰＤＦ"
        CntFP.mcntFPcolBColor(FＰＤＦ) = gcolBＰＤＦ
        CntFP.mcntFPcolFColor(FＰＤＦ) = gcolFＰＤＦ

        CntFP.mcntFPintF_FUNC(FＣＳＶ) = True
        CntFP.mcntFPstrL_NAME(FＣＳＶ) = "F8"
        CntFP.mcntFPstrB_NAME(FＣＳＶ) = "ＣＳＶ"
        CntFP.mcntFPcolBColor(FＣＳＶ) = gcolBＣＳＶ
        CntFP.mcntFPcolFColor(FＣＳＶ) = gcolFＣＳＶ

        '担当者
        CntFP.mcntFPintF_FUNC(F担当) = False
        ' The staff and settings entries reuse the F1 and F5 labels with a trailing space and
        ' start disabled in gray.
        CntFP.mcntFPstrL_NAME(F担当) = "F1 "
        CntFP.mcntFPstrB_NAME(F担当) = "担当者"
        CntFP.mcntFPcolBColor(F担当) = System.Drawing.Color.LightGray
        CntFP.mcntFPcolFColor(F担当) = System.Drawing.Color.Black

        '設定
        CntFP.mcntFPintF_FUNC(F設定) = False
        CntFP.mcntFPstrL_NAME(F設定) = "F5 "
        CntFP.mcntFPstrB_NAME(F設定) = "設定"
        CntFP.mcntFPcolBColor(F設定) = System.Drawing.Color.LightGray
        CntFP.mcntFPcolFColor(F設定) = System.Drawing.Color.Black

        ' These are saved so subFkey_Function can restore the enabled state of keys 1 to 24
        ' later.
        For intCNT As Integer = 1 To 24
            Fkey(intCNT) = CntFP.mcntFPintF_FUNC(intCNT)
        Next
        ' Redraws the footer keys from the flags just set; subFkey_Function passes the same
        ' argument 1 when it restores them.
        CntFP.cntsubFP_Disp(1)

        '画面初期化
        sub画面初期化()

        ' Cleared before the staff lookup; the Up-arrow branch of the KeyDown handler sets it to
        ' True when focus leaves mTxtBox.
        mblnChk_Cancel = False

        '初期値取得（担当者）
        subTANTO_Get(False)
        ' After the first lookup, slot 8 is rewritten as five zero-padded digits, e.g. 42 becomes
        ' 00042. CLng reads it back as 42 for the test, so 00000 counts as no staff number and the
        ' lookup is called again.
        CntHP.mcntHP_NAME(8) = Format(glngIni担当者, "00000")
        Do Until CLng(CntHP.mcntHP_NAME(8)) > 0
            subTANTO_Get(False)
        Loop
        CntHP.mcntHP_Disp()

    End Sub

    ''' <summary>
    ''' Copies the Fkey snapshot taken in the Shown handler back into the footer flags for keys 1 to
    ''' 24 and redraws them. This undoes any enabling or disabling done since.
    ''' </summary>
    Private Sub subFkey_Function()

        For intCNT As Integer = 1 To 24
            CntFP.mcntFPintF_FUNC(intCNT) = Fkey(intCNT)
        Next intCNT
        CntFP.cntsubFP_Disp(1)

    End Sub

    Private Sub subTextBox_GotFocus(ByVal sender As Object, ByVal e As EventArgs)

        Dim intIndex As Integer

        ' Tag holds the item index of the box and converts implicitly under Option Strict Off, so
        ' every registered box needs a numeric Tag.
        intIndex = CType(sender, TextBox).Tag
        subメモ設定(intIndex)

    End Sub

    Private Sub subTextBox_Leave(ByVal sender As Object, ByVal e As EventArgs)

        ' Clears the memo label when a box loses focus, then records in mconCONTROL the control
        ' the form reports as active at that moment.
        lblMemo1.Text = ""
        mconCONTROL = Me.ActiveControl

    End Sub

#Region "Xml定義ファイル処理"
    ''' <summary>
    ''' Builds the path from the application folder and the file name, reads the file as text with
    ''' the Shift_JIS encoding object and deserializes a single XmlData object. The reader is
    ''' created before the Try, so only failures in deserializing or converting reach the handler.
    ''' The handler shows message 90/90 when FncGET_MSG returns True, closes the reader and closes
    ''' the form.
    ''' </summary>
    Private Sub subXml_画面定義_Read()

        Dim sr As System.IO.StreamReader

        mstrXml画面定義_File = gstrAPL_PATH & mstr画面定義_File

        'XMLファイルデータをオブジェクトに読み込む
        sr = New System.IO.StreamReader(mstrXml画面定義_File, Shift_JIS)
        Try
            mXml画面定義 = CType(serializer.Deserialize(sr), XmlData)
            sr.Close()

            ' Conversion runs inside the Try, so a definition string with too few parts or a
            ' non-numeric value also ends in the error message and the form closing.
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

        gudt項目Data(0).mintHome = 14

        ' Each property is one comma-separated record. Split gives a zero-based array and the
        ' converters read from index 1, so the text before the first comma is never used. Slot 0
        ' takes the title record and each later record goes to the slot named by its C_ constant.
        Buf = Split(mXml画面定義.Xmlタイトル, ",")
        Call sub各項目定義変換処理(Buf, 0)

        Buf = Split(mXml画面定義.Xml日付, ",")
        Call sub各項目定義変換処理(Buf, C_日付)

        Buf = Split(mXml画面定義.Xml時間, ",")
        Call sub各項目定義変換処理(Buf, C_時間)

        Buf = Split(mXml画面定義.Xml店舗, ",")
        Call sub各項目定義変換処理(Buf, C_店舗)

        Buf = Split(mXml画面定義.Xml大分類, ",")
        Call sub各項目定義変換処理(Buf, C_大分)

        Buf = Split(mXml画面定義.Xml分類, ",")
        Call sub各項目定義変換処理(Buf, C_分類)

        Buf = Split(mXml画面定義.Xml部門, ",")
        Call sub各項目定義変換処理(Buf, C_部門)

        Buf = Split(mXml画面定義.Xml仕入, ",")
        Call sub各項目定義変換処理(Buf, C_仕入)

        Buf = Split(mXml画面定義.Xmlメーカー, ",")
        Call sub各項目定義変換処理(Buf, C_メーカー)

        Buf = Split(mXml画面定義.Xmlクラス, ",")
        Call sub各項目定義変換処理(Buf, C_クラス)

        Buf = Split(mXml画面定義.Xml商品, ",")
        Call sub各項目定義変換処理(Buf, C_商品)

        Buf = Split(mXml画面定義.Xml担当, ",")
        Call sub各項目定義変換処理(Buf, C_担当)

        Buf = Split(mXml画面定義.Xml顧客, ",")
        Call sub各項目定義変換処理(Buf, C_顧客)

        Buf = Split(mXml画面定義.Xml客層, ",")
        Call sub各項目定義変換処理(Buf, C_客層)

        Buf = Split(mXml画面定義.Xml酒級, ",")
        Call sub各項目定義変換処理(Buf, C_酒級)

        Buf = Split(mXml画面定義.Xmlレジ番号, ",")
        Call sub各項目定義変換処理(Buf, C_レジ番号)

        Buf = Split(mXml画面定義.Xml棚番号, ",")
        Call sub各項目定義変換処理(Buf, C_棚番号)

        Buf = Split(mXml画面定義.Xml端末番号, ",")
        Call sub各項目定義変換処理(Buf, C_端末番号)

        Buf = Split(mXml画面定義.Xml区分, ",")
        Call sub各項目定義変換処理(Buf, C_区分)

        Buf = Split(mXml画面定義.Xml振替区分, ",")
        Call sub各項目定義変換処理(Buf, C_振替区分)

        Buf = Split(mXml画面定義.Xml伝票番号, ",")
        Call sub各項目定義変換処理(Buf, C_伝票番号)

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
        ' The report header record needs at least 31 parts, indexes 0 to 30.
        Call sub帳票ヘッダー項目定義変換処理(Buffer)

        Buf = Split(mXml画面定義.Xmlラジオボタン1, ",")
        ' The two radio-button records go to slots 1 and 2 of gudtラジオボタン項目Data.
        subラジオボタン定義変換処理(Buf, 1)

        Buf = Split(mXml画面定義.Xmlラジオボタン2, ",")
        subラジオボタン定義変換処理(Buf, 2)

        ' The printer name is stored as is, without splitting.
        gstrPrinterNm = mXml画面定義.Xmlプリンター

    End Sub

    ''' <summary>
    ''' Copies parts 1 to 30 of the header record into the 30 names of gudt帳票ヘッダー項目Data(1) only.
    ''' Part 0 is ignored, and a record with fewer parts throws at the first missing index.
    ''' </summary>
    Private Sub sub帳票ヘッダー項目定義変換処理(ByVal strData() As String)

        Dim intI As Integer

        intI = 1

        gudt帳票ヘッダー項目Data(intI).mstrHeaderNm1 = strData(1)
        gudt帳票ヘッダー項目Data(intI).mstrHeaderNm2 = strData(2)
        gudt帳票ヘッダー項目Data(intI).mstrHeaderNm3 = strData(3)
        gudt帳票ヘッダー項目Data(intI).mstrHeaderNm4 = strData(4)
        gudt帳票ヘッダー項目Data(intI).mstrHeaderNm5 = strData(5)
        gudt帳票ヘッダー項目Data(intI).mstrHeaderNm6 = strData(6)
        gudt帳票ヘッダー項目Data(intI).mstrHeaderNm7 = strData(7)
        gudt帳票ヘッダー項目Data(intI).mstrHeaderNm8 = strData(8)
        gudt帳票ヘッダー項目Data(intI).mstrHeaderNm9 = strData(9)
        gudt帳票ヘッダー項目Data(intI).mstrHeaderNm10 = strData(10)
        gudt帳票ヘッダー項目Data(intI).mstrHeaderNm11 = strData(11)
        gudt帳票ヘッダー項目Data(intI).mstrHeaderNm12 = strData(12)
        gudt帳票ヘッダー項目Data(intI).mstrHeaderNm13 = strData(13)
        gudt帳票ヘッダー項目Data(intI).mstrHeaderNm14 = strData(14)
        gudt帳票ヘッダー項目Data(intI).mstrHeaderNm15 = strData(15)
        gudt帳票ヘッダー項目Data(intI).mstrHeaderNm16 = strData(16)
        gudt帳票ヘッダー項目Data(intI).mstrHeaderNm17 = strData(17)
        gudt帳票ヘッダー項目Data(intI).mstrHeaderNm18 = strData(18)
        gudt帳票ヘッダー項目Data(intI).mstrHeaderNm19 = strData(19)
        gudt帳票ヘッダー項目Data(intI).mstrHeaderNm20 = strData(20)
        gudt帳票ヘッダー項目Data(intI).mstrHeaderNm21 = strData(21)
        gudt帳票ヘッダー項目Data(intI).mstrHeaderNm22 = strData(22)
        gudt帳票ヘッダー項目Data(intI).mstrHeaderNm23 = strData(23)
        gudt帳票ヘッダー項目Data(intI).mstrHeaderNm24 = strData(24)
        gudt帳票ヘッダー項目Data(intI).mstrHeaderNm25 = strData(25)
        gudt帳票ヘッダー項目Data(intI).mstrHeaderNm26 = strData(26)
        gudt帳票ヘッダー項目Data(intI).mstrHeaderNm27 = strData(27)
        gudt帳票ヘッダー項目Data(intI).mstrHeaderNm28 = strData(28)
        gudt帳票ヘッダー項目Data(intI).mstrHeaderNm29 = strData(29)
        gudt帳票ヘッダー項目Data(intI).mstrHeaderNm30 = strData(30)

    End Sub

    ''' <summary>
    ''' Fills one radio-button group from a record of at least 19 parts. Part 1 is a flag and part 2
    ''' the mstrGbxNm name. Parts 3 to 14 are four triples of flag, sum name and button name, so
    ''' parts 6 to 8 fill button 2. Parts 15 to 18 are the group's X, Y, width and height. CInt
    ''' throws on any non-numeric flag or size.
    ''' </summary>
    Private Sub subラジオボタン定義変換処理(ByVal strData() As String, ByVal intI As Integer)

        gudtラジオボタン項目Data(intI).mintFlag = CInt(strData(1))
        gudtラジオボタン項目Data(intI).mstrGbxNm = strData(2)
        gudtラジオボタン項目Data(intI).mintRbnFlag1 = CInt(strData(3))
        gudtラジオボタン項目Data(intI).mstrSumNm1 = strData(4)
        gudtラジオボタン項目Data(intI).mstrRbnNm1 = strData(5)
        gudtラジオボタン項目Data(intI).mintRbnFlag2 = CInt(strData(6))
        gudtラジオボタン項目Data(intI).mstrSumNm2 = strData(7)
        gudtラジオボタン項目Data(intI).mstrRbnNm2 = strData(8)
        gudtラジオボタン項目Data(intI).mintRbnFlag3 = CInt(strData(9))
        gudtラジオボタン項目Data(intI).mstrSumNm3 = strData(10)
        gudtラジオボタン項目Data(intI).mstrRbnNm3 = strData(11)
        gudtラジオボタン項目Data(intI).mintRbnFlag4 = CInt(strData(12))
        gudtラジオボタン項目Data(intI).mstrSumNm4 = strData(13)
        gudtラジオボタン項目Data(intI).mstrRbnNm4 = strData(14)
        gudtラジオボタン項目Data(intI).mintLocationX = CInt(strData(15))
        gudtラジオボタン項目Data(intI).mintLocationY = CInt(strData(16))
        gudtラジオボタン項目Data(intI).mintSizeWidth = CInt(strData(17))
        gudtラジオボタン項目Data(intI).mintSizeHeight = CInt(strData(18))

    End Sub

    ''' <summary>
    ''' Maps parts 1 to 18 of one item record onto gudt項目Data(intI) in fixed order. Part 1 is the
    ''' name and parts 11, 17 and 18 are text; the rest are numbers. Parts 13 and 14 use CLng, so
    ''' initial From and To values may exceed the Integer range.
    ''' </summary>
    Private Sub sub各項目定義変換処理(ByVal strData() As String, ByVal intI As Integer)

        ' Every field up to position 18 must be present, and the numeric ones must convert with
        ' CInt or CLng.
        gudt項目Data(intI).mstrName = strData(1)
        gudt項目Data(intI).mintFlag = CInt(strData(2))
        gudt項目Data(intI).mintKey = CInt(strData(3))
        gudt項目Data(intI).mintPosX = CInt(strData(4))
        gudt項目Data(intI).mintPosY = CInt(strData(5))
        gudt項目Data(intI).mintIndex = CInt(strData(6))
        gudt項目Data(intI).mintTabStop = CInt(strData(7))
        gudt項目Data(intI).mintHome = CInt(strData(8))
        gudt項目Data(intI).mintOrder = CInt(strData(9))
        gudt項目Data(intI).mintNoteFlag = CInt(strData(10))
        gudt項目Data(intI).mstrNoteContents = strData(11)
        gudt項目Data(intI).mintToTxtFlag = CInt(strData(12))
        gudt項目Data(intI).mlngInitFrom = CLng(strData(13))
        gudt項目Data(intI).mlngInitTo = CLng(strData(14))
        gudt項目Data(intI).mintNnsMaxByte = CInt(strData(15))
        gudt項目Data(intI).mintCopyFlag = CInt(strData(16))
        gudt項目Data(intI).mstrMemo1 = strData(17)
        gudt項目Data(intI).mstrMemo2 = strData(18)

    End Sub

    ''' <summary>
    ''' Function keys F1 to F24 become numbers 1 to 24 for CntFP, e.g. F5 minus F1 plus 1 gives 5.
    ''' Shift alone is ignored. Up and Down move backward and forward through tab stops with
    ''' wrap-around. PageUp jumps to mTxtBox, or to the first tab stop after it when mTxtBox is
    ''' disabled. PageDown goes to the tab stop before mTxtBox, wrapping to the end of the order.
    ''' </summary>
    Private Sub FrmSK0421_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = Keys.ShiftKey Then
        ElseIf e.KeyCode >= Keys.F1 And e.KeyCode <= Keys.F24 Then
            CntFP.cntFkey_Down_Chk(e.KeyCode - Keys.F1 + 1)
        ElseIf e.KeyCode = Keys.Home Then
            subタグ処理()

        ElseIf e.KeyCode = Keys.Up Then
            '↑キー押下時のフォーカス移動
            If Me.ActiveControl.Name = "mTxtBox" Then
                ' Marks that focus is leaving mTxtBox by the Up key; the flag stays set until
                ' something clears it, as the Shown handler does.
                mblnChk_Cancel = True
            End If
            Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
        ElseIf e.KeyCode = Keys.Down Then
            '↓キー押下時のフォーカス移動
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        ElseIf e.KeyCode = Keys.PageUp Then
            'PageUpキー押下時のフォーカス移動
            If mTxtBox.Enabled Then
                mTxtBox.Focus()
            Else
                Me.SelectNextControl(mTxtBox, True, True, True, True)
            End If
        ElseIf e.KeyCode = Keys.PageDown Then
            'PageDownキー押下時のフォーカス移動
            Me.SelectNextControl(mTxtBox, False, True, True, True)
        End If

    End Sub

#End Region
    ''' <summary>
    ''' Runs the fetch through fncGet_Exec. On success it switches the screen to state 1; otherwise
    ''' it sets mdecRec_Cnt to 0, so the count reads zero after a failed fetch.
    ''' </summary>
    Private Sub subSearch_Syori()

        If fncGet_Exec() = True Then
            subChangeState(1)
        Else
            mdecRec_Cnt = 0
        End If

    End Sub


End Class
