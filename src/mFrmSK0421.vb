' Declares the controls, module-level state and constants of the mFrmSK0421 form, and no
' procedures of its own. The controls form range rows, each pairing labels with a From and a To
' combo box. The thirty row constants C_日付 through C_ダミー3 match the thirty cbo…To fields one for
' one. The other fields hold SQL text pieces, check flags and a focus tag shared across the form.
' The position constants place the From and To columns 235 pixels apart. Option Strict Off lets
' the file use late binding and implicit narrowing conversions.
Option Strict Off
Option Explicit On

Imports System
Imports System.Data.OracleClient
Imports System.Text
Imports System.Xml.Serialization

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class mFrmSK0421
    Inherits System.Windows.Forms.Form

#Region "Windows フォーム デザイナで生成されたコード "
    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Plain labels for the three ダミー rows, separate from their から and NmFrom labels below.
    ''' </summary>
    Friend WithEvents lblダミー1 As System.Windows.Forms.Label
    Friend WithEvents lblダミー2 As System.Windows.Forms.Label
    Friend WithEvents lblダミー3 As System.Windows.Forms.Label
    ''' <summary>
    ''' "から" labels go between a row's From and To entries; ten rows have one here, 特売 through ダミー3.
    ''' </summary>
    Friend WithEvents lbl特売から As System.Windows.Forms.Label
    Friend WithEvents lbl年月から As System.Windows.Forms.Label
    Friend WithEvents lbl委託から As System.Windows.Forms.Label
    Friend WithEvents lbl移動先店舗から As System.Windows.Forms.Label
    Friend WithEvents lbl伝票日付から As System.Windows.Forms.Label
    Friend WithEvents lbl入荷日付から As System.Windows.Forms.Label
    Friend WithEvents lbl発注日付から As System.Windows.Forms.Label
    Friend WithEvents lblダミー1から As System.Windows.Forms.Label
    Friend WithEvents lblダミー2から As System.Windows.Forms.Label
    Friend WithEvents lblダミー3から As System.Windows.Forms.Label
    ''' <summary>
    ''' Name labels beside the From entry of a row, one each for the rows listed.
    ''' </summary>
    Friend WithEvents lbl特売NmFrom As System.Windows.Forms.Label
    Friend WithEvents lbl委託NmFrom As System.Windows.Forms.Label
    Friend WithEvents lbl移動先店舗NmFrom As System.Windows.Forms.Label
    Friend WithEvents lbl年月NmFrom As System.Windows.Forms.Label
    Friend WithEvents lbl伝票日付NmFrom As System.Windows.Forms.Label
    Friend WithEvents lbl入荷日付NmFrom As System.Windows.Forms.Label
    Friend WithEvents lbl発注日付NmFrom As System.Windows.Forms.Label
    Friend WithEvents lblダミー1NmFrom As System.Windows.Forms.Label
    Friend WithEvents lblダミー2NmFrom As System.Windows.Forms.Label
    ''' <summary>
    ''' From combo boxes, declared here for eight rows, 振替区分 through 日付.
    ''' </summary>
    Friend WithEvents cbo振替区分From As System.Windows.Forms.ComboBox
    Friend WithEvents cbo区分From As System.Windows.Forms.ComboBox
    Friend WithEvents cbo端末番号From As System.Windows.Forms.ComboBox
    Friend WithEvents cbo棚番号From As System.Windows.Forms.ComboBox
    Friend WithEvents cbo酒級From As System.Windows.Forms.ComboBox
    Friend WithEvents cbo客層From As System.Windows.Forms.ComboBox
    Friend WithEvents cbo時間From As System.Windows.Forms.ComboBox
    Friend WithEvents cbo日付From As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' One To combo for each row constant, in no particular order; for example cbo大分類To belongs to
    ''' row C_大分 (4), and cbo日付To to C_日付 (1).
    ''' </summary>
    Friend WithEvents cbo年月To As System.Windows.Forms.ComboBox
    Friend WithEvents cboダミー3To As System.Windows.Forms.ComboBox
    Friend WithEvents cboダミー2To As System.Windows.Forms.ComboBox
    Friend WithEvents cboダミー1To As System.Windows.Forms.ComboBox
    Friend WithEvents cbo発注日付To As System.Windows.Forms.ComboBox
    Friend WithEvents cbo入荷日付To As System.Windows.Forms.ComboBox
    Friend WithEvents cbo伝票日付To As System.Windows.Forms.ComboBox
    Friend WithEvents cbo委託To As System.Windows.Forms.ComboBox
    Friend WithEvents cbo伝票番号To As System.Windows.Forms.ComboBox
    Friend WithEvents cbo振替区分To As System.Windows.Forms.ComboBox
    Friend WithEvents cbo区分To As System.Windows.Forms.ComboBox
    Friend WithEvents cbo端末番号To As System.Windows.Forms.ComboBox
    Friend WithEvents cbo棚番号To As System.Windows.Forms.ComboBox
    Friend WithEvents cbo酒級To As System.Windows.Forms.ComboBox
    Friend WithEvents cbo客層To As System.Windows.Forms.ComboBox
    Friend WithEvents cbo時間To As System.Windows.Forms.ComboBox
    Friend WithEvents cbo日付To As System.Windows.Forms.ComboBox
    Friend WithEvents cbo移動先店舗To As System.Windows.Forms.ComboBox
    Friend WithEvents cbo特売To As System.Windows.Forms.ComboBox
    Friend WithEvents cboレジ番号To As System.Windows.Forms.ComboBox
    Friend WithEvents cbo顧客To As System.Windows.Forms.ComboBox
    Friend WithEvents cbo担当To As System.Windows.Forms.ComboBox
    Friend WithEvents cbo商品To As System.Windows.Forms.ComboBox
    Friend WithEvents cboクラスTo As System.Windows.Forms.ComboBox
    Friend WithEvents cboメーカーTo As System.Windows.Forms.ComboBox
    Friend WithEvents cbo仕入To As System.Windows.Forms.ComboBox
    Friend WithEvents cbo部門To As System.Windows.Forms.ComboBox
    Friend WithEvents cbo分類To As System.Windows.Forms.ComboBox
    Friend WithEvents cbo大分類To As System.Windows.Forms.ComboBox
    Friend WithEvents cbo店舗To As System.Windows.Forms.ComboBox
#End Region

    '-------------------------------------------------------------------------------
    ' モジュール変数
    '-------------------------------------------------------------------------------

    Private mstrXml画面定義_File As String 'Xml形式画面定義を読込する
    'Serializeオブジェクトの作成する

    '-------------------------------------------------------------------------------
    '   モジュール内変数 定義
    '-------------------------------------------------------------------------------
    Dim mblnChk_Cancel As Boolean       ' Boolen:一括チェック用中止ボタン
    Dim mblnERR_On As Boolean       ' Boolen:一括チェック用エラー有無
    Dim mblnFButton_On As Boolean   ' Boolean:Fキー選択チェック

    ''' <summary>
    ''' The query text is held as a main part, a condition part and an order part, in addition to
    ''' mstrSQL itself.
    ''' </summary>
    Dim mstrSQL As String
    Dim mstrSQL_Main As String
    Dim mstrSQL_Where As String
    Dim mstrSQL_Order As String
    Dim mstrCd As String                ' インナージョインの最小キー
    Dim mstrNm As String                ' 名称マスタ検索時の変数（コード）
    ''' <summary>
    ''' One NnsTextBox reference held at module level, so any procedure of the form can reach it.
    ''' </summary>
    Dim mTxtBox As NnsTextBox.NnsTextBox
    Dim mintTag As Integer              ' 検索や集計し直しボタンが押されたときにフォーカスをコピー

    '-------------------------------------------------------------------------------
    '   定 数 定 義
    '-------------------------------------------------------------------------------
    '*** 画面制御用変数 ***
    '----------------------------------------------------------------------
    '   Fキー用ボタンサイズ
    '----------------------------------------------------------------------

    Private Const F終了 As Integer = 1
    ''' <summary>
    ''' Function-key numbers are not contiguous (2, 4, 9–12 and 14–16 are unused), so they cannot be
    ''' looped over as a range.
    ''' </summary>
    Private Const F中止 As Integer = 3
    Private Const F印刷 As Integer = 5
    Private Const F即印刷 As Integer = 6
    Private Const FＰＤＦ As Integer = 7
    Private Const FＣＳＶ As Integer = 8
    Private Const F担当 As Integer = 13
    Private Const F設定 As Integer = 17
    '----------------------------------------------------------------------
    '   位置
    '----------------------------------------------------------------------
    Private Const C_Left_A As Integer = 152 'ラベル
    ''' <summary>
    ''' Offsets from a row's mintPosX: the From box and its name and note labels at C_Left_A,
    ''' "から" at C_Left_B, the To box and its name label at C_Left_C, and the From and To combos
    ''' at C_Left_E and C_Left_F. C_Left_D is not used.
    ''' </summary>
    Private Const C_Left_B As Integer = 355 'From
    ''' <summary>
    ''' Label and combo offsets keep the same From-to-To gap: C_Left_C − C_Left_A = 387 − 152 = 235,
    ''' and C_Left_F − C_Left_E = 570 − 335 = 235. Changing one of a pair without the other shifts
    ''' the To column out of line.
    ''' </summary>
    Private Const C_Left_C As Integer = 387 'ラベル
    Private Const C_Left_D As Integer = 695 'To
    Private Const C_Left_E As Integer = 335 '○印
    Private Const C_Left_F As Integer = 570 '～

    ''' <summary>
    ''' Vertical offsets in pixels, kept as a pair beside the horizontal C_Left values.
    ''' </summary>
    Private Const C_Top_A As Integer = 34
    Private Const C_Top_B As Integer = 6

    '2011/08/23 追加
    '範囲指定するときに何列目かわかるように
    '使用目的は範囲指定+範囲以外が有効か無効かとか
    Private Const C_日付 As Integer = 1
    ''' <summary>
    ''' Row numbers run from 1 to 30 without gaps. A new row would take 31 and need its own To
    ''' combo, like the existing thirty.
    ''' </summary>
    Private Const C_時間 As Integer = 2
    Private Const C_店舗 As Integer = 3
    Private Const C_大分 As Integer = 4
    Private Const C_分類 As Integer = 5
    Private Const C_部門 As Integer = 6
    Private Const C_仕入 As Integer = 7
    Private Const C_メーカー As Integer = 8
    Private Const C_クラス As Integer = 9
    Private Const C_商品 As Integer = 10
    Private Const C_担当 As Integer = 11
    Private Const C_顧客 As Integer = 12
    Private Const C_客層 As Integer = 13
    Private Const C_酒級 As Integer = 14
    Private Const C_レジ番号 As Integer = 15
    Private Const C_棚番号 As Integer = 16
    Private Const C_端末番号 As Integer = 17
    Private Const C_区分 As Integer = 18
    Private Const C_振替区分 As Integer = 19
    Private Const C_伝票番号 As Integer = 20
    Private Const C_特売 As Integer = 21
    Private Const C_委託 As Integer = 22
    Private Const C_移動先店舗 As Integer = 23
    Private Const C_年月 As Integer = 24
    Private Const C_伝票日付 As Integer = 25
    Private Const C_入荷日付 As Integer = 26
    Private Const C_発注日付 As Integer = 27
    Private Const C_ダミー1 As Integer = 28
    Private Const C_ダミー2 As Integer = 29
    Private Const C_ダミー3 As Integer = 30

    '2009/04/13 追加
    '○印をクリックされたときにメッセージを変えるため
    Private Const C_基本 As Integer = 0
    ''' <summary>
    ''' Only the values 0 and 1 are defined, so the choice between them is two-way.
    ''' </summary>
    Private Const C_バラ As Integer = 1

    ''' <summary>
    ''' These codes are 33, 34, 36, 38 and 39. They are all distinct, but they do not follow the
    ''' order of the names, so compare against the constants rather than assuming a sequence.
    ''' </summary>
    Private Const C_仕入_T As Integer = 36
    Private Const C_売上_T As Integer = 34
    Private Const C_移動_T As Integer = 38
    Private Const C_発注_T As Integer = 33
    Private Const C_棚卸_T As Integer = 39

    'MonthCalendar 用
    Private Const C_CalendarX_From As Integer = 575 'FromのX座標
    ''' <summary>
    ''' The To calendar sits 808 − 575 = 233 pixels right of the From calendar, two pixels less than
    ''' the 235 gap between the combo columns. Each calendar is 136 wide and 145 high.
    ''' </summary>
    Private Const C_CalendarX_To As Integer = 808 'ToのX座標
    Private Const C_CalendarWidth As Integer = 136
    Private Const C_CalendarHeight As Integer = 145

    ''' <summary>
    ''' A full-width From combo spans 373 to 373 + 200 = 573. The To combo starts at 608, again 235
    ''' to the right.
    ''' </summary>
    Private Const C_ComboBoxX_From As Integer = 373 'FromのX座標
    Private Const C_ComboBoxX_To As Integer = 608 'ToのX座標
    ''' <summary>
    ''' Narrow variants: the From combo at 555 with width 20 ends at 575, exactly C_CalendarX_From,
    ''' so it meets the From calendar's left edge. The To combo at 790 ends at 810, two pixels past
    ''' C_CalendarX_To.
    ''' </summary>
    Private Const C_ComboBoxX_From_Min As Integer = 555 'FromのX座標
    Private Const C_ComboBoxX_To_Min As Integer = 790 'ToのX座標
    Private Const C_ComboBoxWidth As Integer = 200
    ''' <summary>
    ''' With C_ComboBoxHeight also 20, a narrow combo is a 20 by 20 square.
    ''' </summary>
    Private Const C_ComboBoxWidth_Min As Integer = 20
    Private Const C_ComboBoxHeight As Integer = 20

End Class
