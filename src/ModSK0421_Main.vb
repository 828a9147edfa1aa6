' Holds the state that the SK0421 forms share, and runs the program's start and end. main loads
' the common settings through gobjCommDB and opens the database. It then hands that connection and
' the log settings to the master-table objects and the sub-forms, and copies the XML initial
' settings into the gIni globals. Three company switches are read through gobjSname before the
' main form is shown modally. Once the form closes, the operator, the operator level and the last
' CSV write path are written back, common shutdown runs, the connection is closed and the shared
' objects are released to Nothing. gfncその他名取得 reads a name from gdtbSname by a two-part key and
' falls back to a common message text.
Imports System.Drawing
Imports System.Data
Imports System.Data.OracleClient

''******************************************************************
'' プログラムID       : SK0421_MAIN.vb
''******************************************************************
Module ModSK0421_Main
    ''' <summary>
    ''' One group box with up to four radio buttons, each with its own flag and two names, plus the
    ''' box location and size. A fifth button would need new fields, since the slots are fixed.
    ''' gudtラジオボタン項目Data(2) holds three such groups, indices 0 to 2.
    ''' </summary>
    Public Structure ラジオボタン項目
        Dim mintFlag As Integer
        Dim mstrGbxNm As String
        Dim mintRbnFlag1 As Integer
        Dim mstrSumNm1 As String
        Dim mstrRbnNm1 As String
        Dim mintRbnFlag2 As Integer
        Dim mstrSumNm2 As String
        Dim mstrRbnNm2 As String
        Dim mintRbnFlag3 As Integer
        Dim mstrSumNm3 As String
        Dim mstrRbnNm3 As String
        Dim mintRbnFlag4 As Integer
        Dim mstrSumNm4 As String
        Dim mstrRbnNm4 As String
        Dim mintLocationX As Integer
        Dim mintLocationY As Integer
        Dim mintSizeWidth As Integer
        Dim mintSizeHeight As Integer
    End Structure
    ''' <summary>
    ''' Up to thirty report header names in fixed fields; gudt帳票ヘッダー項目Data(1) declares two such
    ''' sets, indices 0 and 1.
    ''' </summary>
    Public Structure 帳票ヘッダー項目
        Dim mstrHeaderNm1 As String
        Dim mstrHeaderNm2 As String
        Dim mstrHeaderNm3 As String
        Dim mstrHeaderNm4 As String
        Dim mstrHeaderNm5 As String
        Dim mstrHeaderNm6 As String
        Dim mstrHeaderNm7 As String
        Dim mstrHeaderNm8 As String
        Dim mstrHeaderNm9 As String
        Dim mstrHeaderNm10 As String
        Dim mstrHeaderNm11 As String
        Dim mstrHeaderNm12 As String
        Dim mstrHeaderNm13 As String
        Dim mstrHeaderNm14 As String
        Dim mstrHeaderNm15 As String
        Dim mstrHeaderNm16 As String
        Dim mstrHeaderNm17 As String
        Dim mstrHeaderNm18 As String
        Dim mstrHeaderNm19 As String
        Dim mstrHeaderNm20 As String
        Dim mstrHeaderNm21 As String
        Dim mstrHeaderNm22 As String
        Dim mstrHeaderNm23 As String
        Dim mstrHeaderNm24 As String
        Dim mstrHeaderNm25 As String
        Dim mstrHeaderNm26 As String
        Dim mstrHeaderNm27 As String
        Dim mstrHeaderNm28 As String
        Dim mstrHeaderNm29 As String
        Dim mstrHeaderNm30 As String
    End Structure
    ''' <summary>
    ''' Layout and input settings for one screen item; gudt項目Data(50) gives 51 slots, indices 0 to
    ''' 50. The From/To initial values are Long, while the position, flag and order fields are
    ''' Integer.
    ''' </summary>
    Public Structure 項目
        Dim mstrName As String                              ' 項目名
        Dim mintFlag As Integer                             ' 項目使用フラグ
        Dim mintKey As Integer                              ' キー項目
        Dim mintPosX As Integer                             ' 項目位置(X座標）
        Dim mintPosY As Integer                             ' 項目位置(Y座標）
        Dim mintIndex As Integer                            ' 項目のＩＮＤＥＸ
        Dim mintTabStop As Integer                          ' TabStop
        Dim mintHome As Integer                             ' 起動ホーム
        Dim mintOrder As Integer                            ' 取得別表示順序
        Dim mintNoteFlag As Integer                         ' データ入力時備考表示
        Dim mstrNoteContents As String                      ' データ入力時備考内客
        Dim mintToTxtFlag As Integer                        ' To入力フラグ
        Dim mlngInitFrom As Long                            ' 初期値From
        Dim mlngInitTo As Long                              ' 初期値To
        Dim mintNnsMaxByte As Integer                       ' ＤＢ項目の長さ
        Dim mintCopyFlag As Integer                         ' ｺﾋﾟｰ項目フラグ
        Dim mstrMemo1 As String                             ' メモ欄の表示内容
        Dim mstrMemo2 As String                             ' 未使用の項目
    End Structure

    ''' <summary>
    ''' These globals keep their default 0, Nothing or False until main copies them from Xml初期設定,
    ''' which happens only after the database has opened.
    ''' </summary>
    Public gintIni会社 As Integer
    Public gintIni店舗 As Integer
    Public gstrIni名称 As String
    Public gintIni端末 As Integer
    Public gstrIni端末名称 As String
    ''' <summary>
    ''' This and gintIni担当Level are formatted back into Xml初期設定 after the main form closes, so a
    ''' change made during the session is carried back into the settings.
    ''' </summary>
    Public glngIni担当者 As Long
    Public gintInt複数起動 As Integer
    Public gstrIniオラクル As String
    Public gstrIniCSV_READ_PATH As String
    Public gstrIniCSV_READ_PATHLast As String
    Public gintIniCSV_READ_Last As Integer
    Public gstrIniCSV_WRITE_PATH As String
    ''' <summary>
    ''' Also written back into Xml初期設定 after the main form closes, unlike the other CSV paths, which
    ''' are only read.
    ''' </summary>
    Public gstrIniCSV_WRITE_PATHLast As String
    Public gintIniCSV_WRITE_Last As Integer
    Public gstrIniEXCEL_PATH As String
    Public gstrIniPDF_PATH As String
    Public gstrIniLOG_PATH As String
    Public gstrIniLOG As String
    Public gintIni端末Level As Integer
    Public gintIni担当Level As Integer
    Public gintIniメンテMode As Integer
    Public gblnIni実行chk As Boolean
    Public gintIniSuperPassWord As Integer
    Public gintIniPrintNo As Integer

    Public gintIni検索 As Integer
    Public gintIni処理店舗 As Integer
    Public gstrIniプリンター As String
    Public gintIni下代表示 As Integer
    Public gintIniTotalPage As Integer          '2018/06/13 追加

    ''' <summary>
    ''' Set to 0 in main, then replaced by VALUE1 of the company other-name row with main key 999,
    ''' sub key 40 when that lookup succeeds; gobjSyohn gets a copy of it.
    ''' </summary>
    Public gintSyohnTenpoLock As Integer        '2020/04/02 追加
    ''' <summary>
    ''' Both start at 0 in main and are filled from the other-name rows with sub keys 49 and 50,
    ''' each only when its own lookup succeeds.
    ''' </summary>
    Public gintColor_Select As Integer          '2020/08/26 追加
    Public gintSize_Select As Integer           '2020/08/26 追加

    '各クラス定義
    Public gobjCommDB As New clsCommDB.mclsCommDB
    ''' <summary>
    ''' These objects exist once the module is first used, but they receive the database connection
    ''' and log settings only in main, and only after pfcDBOpen succeeds.
    ''' </summary>
    Public gobjTenpo As New clsTENPO.mclsTENPO
    Public gobjDbnri As New clsDBNRI.mclsDBNRI
    Public gobjBunri As New clsBUNRI.mclsBUNRI
    Public gobjBumon As New clsBUMON.mclsBUMON
    Public gobjSiire As New clsSIIRE.mclsSIIRE
    Public gobjMaker As New clsMAKER.mclsMAKER
    Public gobjClass As New clsCLASS.mclsCLASS
    Public gobjSyohn As New clsSYOHN.mclsSYOHN
    Public gobjTanto As New clsTANTO.mclsTANTO
    Public gobjRegmf As New clsREGMF.mclsREGMF
    Public gobjKmf As New clsKMF.mclsKMF
    Public gobjSname As New clsSNAME.mclsSNAME
    Public gobjSystm As New clsSYSTM.mclsSYSTM
    Public gobjToknm As New clsTOKNM.mclsTOKNM
    Public gobjBainm As New clsBAINM.mclsBAINM
    Public gobjMixmt As New clsMIXMT.mclsMIXMT
    Public gobjPassWord As New cls共通.mFrmPassWord

    ''' <summary>
    ''' The shared sub-forms get gobjCommDB's connection in main: gFrmMs_Get through mcnnMate, the
    ''' other four through gcnnMate.
    ''' </summary>
    Public gFrmMs_Get As New frmMASTER_GET.mfrmMASTER_GET
    Public gFrmモニター明細 As New Frmモニター明細.mFrmモニター明細
    Public gFrm集計合計 As New Frm集計合計.mFrm集計合計
    Public gFrm集計明細 As New Frm集計明細.mFrm集計明細
    Public gFrm特別集計 As New Frm特別集計.mFrm特別集計

    ''' <summary>
    ''' One F colour and one B colour for each output mode: display, immediate print, PDF and CSV.
    ''' </summary>
    Public gcolF表示 As System.Drawing.Color = System.Drawing.Color.FromArgb(&H28, &HFF, &H28)        '表示
    Public gcolF即印字 As System.Drawing.Color = System.Drawing.Color.FromArgb(&HFF, &H82, &H0)      '即印字
    Public gcolFＰＤＦ As System.Drawing.Color = System.Drawing.Color.FromArgb(&HFF, &H0, &H82)       'PDF
    Public gcolFＣＳＶ As System.Drawing.Color = System.Drawing.Color.FromArgb(&H0, &H82, &HFF)       'CSV
    Public gcolB表示 As System.Drawing.Color = System.Drawing.Color.FromArgb(&HBE, &HFF, &HBE)        '表示
    Public gcolB即印字 As System.Drawing.Color = System.Drawing.Color.FromArgb(&HFF, &HFF, &HBE)      '即印字
    Public gcolBＰＤＦ As System.Drawing.Color = System.Drawing.Color.FromArgb(&HFF, &HBE, &HFF)       'PDF
    Public gcolBＣＳＶ As System.Drawing.Color = System.Drawing.Color.FromArgb(&HBE, &HFF, &HFF)       'CSV

    ''' <summary>
    ''' These tables are module level, so rows loaded into them stay visible to any later caller
    ''' until they are cleared or replaced.
    ''' </summary>
    Public gDBTableM As DataTable = New DataTable          'マスターファイル取得用
    Public gDBTableT As DataTable = New DataTable          '取引ファイル取得用

    Public gcntFP As New cntFkeyPanel.cntFkeyPanel

    ''' <summary>
    ''' gfncその他名取得 searches gdtbSname with Rows.Find, so that table needs a primary key of the main
    ''' and sub columns in that order, or Find throws.
    ''' </summary>
    Public gdtbTenpo As System.Data.DataTable = New DataTable            '店舗データテーブル
    Public gdtbDbnri As System.Data.DataTable = New DataTable            '大分類データテーブル
    Public gdtbBunri As System.Data.DataTable = New DataTable            '分類データテーブル
    Public gdtbBumon As System.Data.DataTable = New DataTable            '部門データテーブル
    Public gdtbSiire As System.Data.DataTable = New DataTable            '仕入先データテーブル
    Public gdtbMaker As System.Data.DataTable = New DataTable            'メーカーデータテーブル
    Public gdtbClass As System.Data.DataTable = New DataTable            'クラスデータテーブル
    Public gdtbTanto As System.Data.DataTable = New DataTable            '担当者データテーブル
    Public gdtbRegmf As System.Data.DataTable = New DataTable            'レジ番号マスタデータテーブル
    Public gdtbSname As System.Data.DataTable = New DataTable            '会社其の他マスタデータテーブル
    Public gdtbToknm As System.Data.DataTable = New DataTable            '特価名称データテーブル
    Public gdtbBainm As System.Data.DataTable = New DataTable            '販売条件名称データテーブル
    Public gdtbMixmt As System.Data.DataTable = New DataTable            '特殊名称データテーブル


    'モニター明細IMAGE定義
    Public gPara基本(30) As Frmモニター明細.mFrmモニター明細.基本項目
    Public gpara取得M(60) As Frmモニター明細.mFrmモニター明細.取得項目
    Public gpara取得T(60) As Frmモニター明細.mFrmモニター明細.取得項目

    '集計合計IMAGE定義

    Public gPara基本合計(20) As Frm集計合計.mFrm集計合計.基本項目
    Public gpara明細合計(30) As Frm集計合計.mFrm集計合計.明細項目
    Public gpara取得合計(50) As Frm集計合計.mFrm集計合計.取得項目
    Public gparaソート合計(5) As Frm集計合計.mFrm集計合計.ソート項目

    '集計明細IMAGE定義

    Public gPara基本明細(20) As Frm集計明細.mFrm集計明細.基本項目
    Public gpara明細明細(12) As Frm集計明細.mFrm集計明細.明細項目
    Public gpara取得明細(50) As Frm集計明細.mFrm集計明細.取得項目
    Public gparaソート明細(5) As Frm集計明細.mFrm集計明細.ソート項目
    Public gudt帳票ヘッダー項目Data(1) As 帳票ヘッダー項目
    Public gudtラジオボタン項目Data(2) As ラジオボタン項目
    Public gudt項目Data(50) As 項目

    Public gstrAPL_PATH As String
    Public gstrName As String = "NNS_MATE"
    Public gstrVER As String = "Ver 1.20"
    Public gstrPGMID As String = "SK0421"
    ''' <summary>
    ''' Taken once in main from pfcGetSysdate, before the form opens, and not refreshed for the rest
    ''' of the run.
    ''' </summary>
    Public gintSTART_Date As Integer
    Public gintSTART_Time As Integer
    Public gintPrintType As Integer

    Public gHeaderTitle As String

    Public gintRbnFlag As Integer
    Public gstrPrinterNm As String

    Public gHandle As IntPtr

    Public g日付管理 As New cls共通.mCls日付管理

    '------------------------------------------------------------------------------------------------------------------------------
    '　名称　： main()
    '　機能　:　開始処理
    '　返り値：　なし
    '------------------------------------------------------------------------------------------------------------------------------
    <STAThread()> _
    Sub main()
        ' Stored on gobjCommDB before pfc共通開始 is called, so the path is already in place when that
        ' call runs.
        gstrAPL_PATH = Application.StartupPath
        gobjCommDB.mstrPATH = gstrAPL_PATH

        '共通開始処理
        If (gobjCommDB.pfc共通開始()) = False Then
            ' The ElseIf chain means the database is opened only after common start succeeds; on
            ' either failure a message is shown and main ends without any later step, including
            ' common shutdown.
            MsgBox("プログラム開始できませんでした。強制終了いたします。")

        'データベースＯＰＥＮ
        ElseIf (gobjCommDB.pfcDBOpen()) = False Then
            MsgBox("データベースに接続できませんでした。強制終了いたします。")

        Else
            ' The master objects and the sub-forms are given gobjCommDB's connection, so closing
            ' that connection at the end stops their database work as well.
            gobjTenpo.mcnnMate = gobjCommDB.mcnnMate
            gobjDbnri.mcnnMate = gobjCommDB.mcnnMate
            gobjBunri.mcnnMate = gobjCommDB.mcnnMate
            gobjBumon.mcnnMate = gobjCommDB.mcnnMate
            gobjSiire.mcnnMate = gobjCommDB.mcnnMate
            gobjMaker.mcnnMate = gobjCommDB.mcnnMate
            gobjClass.mcnnMate = gobjCommDB.mcnnMate
            gobjSyohn.mcnnMate = gobjCommDB.mcnnMate

            gobjTanto.mcnnMate = gobjCommDB.mcnnMate
            gobjRegmf.mcnnMate = gobjCommDB.mcnnMate
            gobjKmf.mcnnMate = gobjCommDB.mcnnMate
            gobjSname.mcnnMate = gobjCommDB.mcnnMate
            gobjSystm.mcnnMate = gobjCommDB.mcnnMate
            gobjToknm.mcnnMate = gobjCommDB.mcnnMate
            gobjBainm.mcnnMate = gobjCommDB.mcnnMate
            gobjMixmt.mcnnMate = gobjCommDB.mcnnMate

            gFrmMs_Get.mcnnMate = gobjCommDB.mcnnMate
            gFrmモニター明細.gcnnMate = gobjCommDB.mcnnMate
            gFrm集計合計.gcnnMate = gobjCommDB.mcnnMate
            gFrm集計明細.gcnnMate = gobjCommDB.mcnnMate
            gFrm特別集計.gcnnMate = gobjCommDB.mcnnMate

            ' Each master object also has its own mobjcommDB helper, which is given the connection
            ' too, so both the object and its helper have it set.
            gobjTenpo.mobjcommDB.mcnnMate = gobjCommDB.mcnnMate
            gobjDbnri.mobjcommDB.mcnnMate = gobjCommDB.mcnnMate
            gobjBunri.mobjcommDB.mcnnMate = gobjCommDB.mcnnMate
            gobjBumon.mobjcommDB.mcnnMate = gobjCommDB.mcnnMate
            gobjSiire.mobjcommDB.mcnnMate = gobjCommDB.mcnnMate
            gobjMaker.mobjcommDB.mcnnMate = gobjCommDB.mcnnMate
            gobjClass.mobjcommDB.mcnnMate = gobjCommDB.mcnnMate
            gobjSyohn.mobjcommDB.mcnnMate = gobjCommDB.mcnnMate

            gobjTanto.mobjcommDB.mcnnMate = gobjCommDB.mcnnMate
            gobjRegmf.mobjcommDB.mcnnMate = gobjCommDB.mcnnMate
            gobjKmf.mobjcommDB.mcnnMate = gobjCommDB.mcnnMate
            gobjSname.mobjcommDB.mcnnMate = gobjCommDB.mcnnMate
            gobjSystm.mobjcommDB.mcnnMate = gobjCommDB.mcnnMate
            gobjToknm.mobjcommDB.mcnnMate = gobjCommDB.mcnnMate
            gobjBainm.mobjcommDB.mcnnMate = gobjCommDB.mcnnMate
            gobjMixmt.mobjcommDB.mcnnMate = gobjCommDB.mcnnMate

            ' The log path and message-log setting follow the same pattern; gFrmMs_Get receives
            ' them through its mobjCmn helper, while its connection was assigned directly above.
            gobjTenpo.mobjcommDB.mstrLOG_Path = gobjCommDB.mstrLOG_Path
            gobjDbnri.mobjcommDB.mstrLOG_Path = gobjCommDB.mstrLOG_Path
            gobjBunri.mobjcommDB.mstrLOG_Path = gobjCommDB.mstrLOG_Path
            gobjBumon.mobjcommDB.mstrLOG_Path = gobjCommDB.mstrLOG_Path
            gobjSiire.mobjcommDB.mstrLOG_Path = gobjCommDB.mstrLOG_Path
            gobjMaker.mobjcommDB.mstrLOG_Path = gobjCommDB.mstrLOG_Path
            gobjClass.mobjcommDB.mstrLOG_Path = gobjCommDB.mstrLOG_Path
            gobjSyohn.mobjcommDB.mstrLOG_Path = gobjCommDB.mstrLOG_Path

            gobjTanto.mobjcommDB.mstrLOG_Path = gobjCommDB.mstrLOG_Path
            gobjRegmf.mobjcommDB.mstrLOG_Path = gobjCommDB.mstrLOG_Path
            gobjKmf.mobjcommDB.mstrLOG_Path = gobjCommDB.mstrLOG_Path
            gobjSname.mobjcommDB.mstrLOG_Path = gobjCommDB.mstrLOG_Path
            gobjSystm.mobjcommDB.mstrLOG_Path = gobjCommDB.mstrLOG_Path
            gobjToknm.mobjcommDB.mstrLOG_Path = gobjCommDB.mstrLOG_Path
            gobjBainm.mobjcommDB.mstrLOG_Path = gobjCommDB.mstrLOG_Path
            gobjMixmt.mobjcommDB.mstrLOG_Path = gobjCommDB.mstrLOG_Path
            gFrmMs_Get.mobjCmn.mstrLOG_Path = gobjCommDB.mstrLOG_Path

            gobjTenpo.mobjcommDB.mstrMs_Log = gobjCommDB.mstrMs_Log
            gobjDbnri.mobjcommDB.mstrMs_Log = gobjCommDB.mstrMs_Log
            gobjBunri.mobjcommDB.mstrMs_Log = gobjCommDB.mstrMs_Log
            gobjBumon.mobjcommDB.mstrMs_Log = gobjCommDB.mstrMs_Log
            gobjSiire.mobjcommDB.mstrMs_Log = gobjCommDB.mstrMs_Log
            gobjMaker.mobjcommDB.mstrMs_Log = gobjCommDB.mstrMs_Log
            gobjClass.mobjcommDB.mstrMs_Log = gobjCommDB.mstrMs_Log
            gobjSyohn.mobjcommDB.mstrMs_Log = gobjCommDB.mstrMs_Log

            gobjTanto.mobjcommDB.mstrMs_Log = gobjCommDB.mstrMs_Log
            gobjRegmf.mobjcommDB.mstrMs_Log = gobjCommDB.mstrMs_Log
            gobjKmf.mobjcommDB.mstrMs_Log = gobjCommDB.mstrMs_Log
            gobjSname.mobjcommDB.mstrMs_Log = gobjCommDB.mstrMs_Log
            gobjSystm.mobjcommDB.mstrMs_Log = gobjCommDB.mstrMs_Log
            gobjToknm.mobjcommDB.mstrMs_Log = gobjCommDB.mstrMs_Log
            gobjBainm.mobjcommDB.mstrMs_Log = gobjCommDB.mstrMs_Log
            gobjMixmt.mobjcommDB.mstrMs_Log = gobjCommDB.mstrMs_Log
            gFrmMs_Get.mobjCmn.mstrMs_Log = gobjCommDB.mstrMs_Log

            'システム日付取得
            gobjCommDB.pfcGetSysdate()
            gintSTART_Date = gobjCommDB.mintSYSDATE
            gintSTART_Time = gobjCommDB.mintSYSDATE_Time

            '初期処理
            gintIni会社 = gobjCommDB.Xml初期設定.Xml会社                'INI会社コード
            gintIni店舗 = gobjCommDB.Xml初期設定.Xml店舗               'INI店舗コード
            gstrIni名称 = gobjCommDB.Xml初期設定.Xml名称               'INI名称
            gintIni端末 = gobjCommDB.Xml初期設定.Xml端末               'INI端末
            gstrIni端末名称 = gobjCommDB.Xml初期設定.Xml端末名称              'INI端末名称
            glngIni担当者 = gobjCommDB.Xml初期設定.Xml担当者          'INI担当者
            gintInt複数起動 = gobjCommDB.Xml初期設定.Xml複数起動           'INI複数起動
            gstrIniオラクル = gobjCommDB.Xml初期設定.Xmlオラクル            'INIオラクル
            gstrIniCSV_READ_PATH = gobjCommDB.Xml初期設定.XmlCSV_READ_PATH    'INICSV_READ_PATH
            gstrIniCSV_READ_PATHLast = gobjCommDB.Xml初期設定.XmlCSV_READ_PATHLast    'INICSV_READ_PATHLast
            gintIniCSV_READ_Last = gobjCommDB.Xml初期設定.XmlCSV_READ_Last     'INICSV_READ_Last
            gstrIniCSV_WRITE_PATH = gobjCommDB.Xml初期設定.XmlCSV_WRITE_PATH   'INICSV_WRITE_PATH
            gstrIniCSV_WRITE_PATHLast = gobjCommDB.Xml初期設定.XmlCSV_WRITE_PATHLast    'INICSV_WRITE_PATHLast
            gintIniCSV_WRITE_Last = gobjCommDB.Xml初期設定.XmlCSV_WRITE_Last    'INICSV_WRITE_Last
            gstrIniEXCEL_PATH = gobjCommDB.Xml初期設定.XmlEXCEL_PATH   'INIEXCEL_PATH
            gstrIniPDF_PATH = gobjCommDB.Xml初期設定.XmlPDF_PATH   'INIPDF_PATH
            gstrIniLOG_PATH = gobjCommDB.Xml初期設定.XmlLOG_PATH       'INILOG_PATH
            gstrIniLOG = gobjCommDB.Xml初期設定.XmlLOG             'INILOG
            gintIni端末Level = gobjCommDB.Xml初期設定.Xml端末Level            'INI端末Level
            gintIni担当Level = gobjCommDB.Xml初期設定.Xml担当Level            'INI担当Level
            gintIniメンテMode = gobjCommDB.Xml初期設定.XmlメンテMode            'INIメンテMode
            gblnIni実行chk = gobjCommDB.Xml初期設定.Xml実行チェック            'INI実行チェック
            gintIniSuperPassWord = gobjCommDB.Xml初期設定.XmlSuperPassWord            'INISuperPassWord
            gintIniPrintNo = gobjCommDB.Xml初期設定.XmlPrintNo            'INIPrintNo
            gintIni検索 = gobjCommDB.Xml初期設定.Xml検索            'INI検索
            gintIni処理店舗 = gobjCommDB.Xml初期設定.Xml処理店舗            'INI処理店舗
            gstrIniプリンター = gobjCommDB.Xml初期設定.Xmlプリンター        'INIプリンター
            gintIni下代表示 = gobjCommDB.Xml初期設定.Xml下代表示            'INI下代表示
            gintIniTotalPage = gobjCommDB.Xml初期設定.XmlTotalPage     '2018/06/13 追加

            '商品マスタ時の店舗ロック
            '2020/04/02 ︾ ここから
            gintSyohnTenpoLock = 0
            With gobjSname
                .mudtSNAME(0).mintKAISYA = gintIni会社
                .mudtSNAME(0).mintMAIN = 999
                .mudtSNAME(0).mlngSUB = 40

                If .fncその他名_get = True Then
                    gintSyohnTenpoLock = CInt(.mudtSNAME(0).mdecVALUE1)
                End If
            End With
            ' This runs after the lookup has finished, so gobjSyohn receives either the found
            ' value or 0.
            gobjSyohn.mintSyohnTenpoLock = gintSyohnTenpoLock

            ' Both are reset before their lookups, so a missing row leaves 0. The colour and size
            ' lookups are separate, and one failing does not change the other.
            gintColor_Select = 0
            gintSize_Select = 0
            With gobjSname
                .mudtSNAME(0).mintKAISYA = gintIni会社
                .mudtSNAME(0).mintMAIN = 999
                .mudtSNAME(0).mlngSUB = 49

                If .fncその他名_get = True Then
                    gintColor_Select = CInt(.mudtSNAME(0).mdecVALUE1)
                End If
            End With

            With gobjSname
                .mudtSNAME(0).mintKAISYA = gintIni会社
                .mudtSNAME(0).mintMAIN = 999
                .mudtSNAME(0).mlngSUB = 50

                If .fncその他名_get = True Then
                    gintSize_Select = CInt(.mudtSNAME(0).mdecVALUE1)
                End If
            End With
            '2020/04/02 ︽ ここまで

            Dim frmSK0421 As mFrmSK0421
            ' ShowDialog blocks until the form closes, so every step after this runs only once the
            ' operator has left the main form.
            frmSK0421 = New mFrmSK0421
            frmSK0421.ShowDialog()
            ' Under Mono a form left to the finalizer crashes the exit when a message box it owned is still
            ' listed (after MsgBox, e.g. message 15): it is released here.
            frmSK0421.Dispose()
            frmSK0421 = Nothing

            'Appの無い情報を更新
            gobjCommDB.Xml初期設定.Xml担当者 = Format(glngIni担当者, "00000")
            gobjCommDB.Xml初期設定.Xml担当Level = Format(gintIni担当Level, "0")
            gobjCommDB.Xml初期設定.XmlCSV_WRITE_PATHLast = gstrIniCSV_WRITE_PATHLast

            '共通終了処理
            gobjCommDB.psb共通終了()

            ' Closed after common shutdown; because the connection was handed to every master
            ' object and sub-form, none of them can reach the database after this.
            gobjCommDB.mcnnMate.Close()

            ' Releasing the globals means any later use of them would raise
            ' NullReferenceException; this is the last step of main.
            gobjCommDB = Nothing
            gobjTenpo = Nothing
            gobjDbnri = Nothing
            gobjBunri = Nothing
            gobjBumon = Nothing
            gobjSiire = Nothing
            gobjMaker = Nothing
            gobjClass = Nothing
            gobjSyohn = Nothing

            gobjTanto = Nothing
            gobjRegmf = Nothing
            gobjKmf = Nothing
            gobjSname = Nothing
            gobjSystm = Nothing
            gobjToknm = Nothing
            gobjBainm = Nothing
            gobjMixmt = Nothing


            gFrmMs_Get = Nothing
            gFrmモニター明細 = Nothing
            gFrm集計合計 = Nothing
            gFrm集計明細 = Nothing
            gFrm特別集計 = Nothing
        End If

    End Sub

    ''' <summary>
    ''' Returns the NM column of the gdtbSname row whose primary key matches (intMain, lngSub). If
    ''' no row matches, it returns mstrMsg_1 from FncGET_MSG(87, 87), or an empty string if that
    ''' call returns False. For example, a key with no row gives the common message text, not an
    ''' error.
    ''' </summary>
    Function gfncその他名取得(ByVal intMain As Integer, ByVal lngSub As Long) As String

        Dim iRow As System.Data.DataRow
        ' Setting the return value first means both failure routes end with an empty string unless
        ' a later branch assigns one.
        gfncその他名取得 = ""

        ' The key array's element order must match the column order of gdtbSname's primary key;
        ' with the two swapped, Find would compare the wrong columns.
        Dim Key(1) As Object
        Key(0) = intMain
        Key(1) = lngSub

        iRow = gdtbSname.Rows.Find(Key)
        If iRow Is Nothing Then
            With gobjCommDB
                If .FncGET_MSG(87, 87) Then
                    gfncその他名取得 = .mstrMsg_1
                End If
            End With
        Else
            ' NM comes back as Object and is converted to String on assignment; a DBNull in that
            ' column does not convert and raises InvalidCastException.
            gfncその他名取得 = iRow("NM")
        End If

    End Function
End Module
