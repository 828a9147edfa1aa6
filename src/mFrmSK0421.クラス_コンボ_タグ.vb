' Option Strict Off lets the Object-typed Tag and the numeric initial values below be assigned to
' Integer and Text fields without explicit conversion. The code on this form loads lookup tables,
' binds combo boxes and validates From/To code ranges. The subGet routines add key columns to
' global DataTables and then hand each table to a loader object set to the company in gintIni会社.
' subコンボボックスデータ設定 binds those tables to paired From/To combos, and the SelectionChangeCommitted
' handlers depend on that binding. The LostFocus handlers share the flags mblnERR_On,
' mblnChk_Cancel and mintHomeFlag. subタグ処理 maps the active control's Tag to an item index in
' gudt項目Data and passes it to subHome_Key_Down.
Option Strict Off
Option Explicit On

Partial Public Class mFrmSK0421
    Inherits System.Windows.Forms.Form

#Region "変数定義部"

#End Region

#Region "サブルーチン定義部"

    ''' <summary>
    ''' 名称データテーブル取得
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub subGetSnameNM()

        Dim wstrGetData As String
        Dim wdcaPrimaryKey(1) As DataColumn

        wstrGetData = ""
        ' The schema is built before the fill. MAIN (Int32) and SUB (Int64) form a two-column
        ' primary key, so the table rejects rows with a repeated pair. Columns.Add throws on a
        ' name that is already present, so this routine can run only once per table instance.
        wdcaPrimaryKey(0) = gdtbSname.Columns.Add("MAIN", Type.GetType("System.Int32"))
        wdcaPrimaryKey(1) = gdtbSname.Columns.Add("SUB", Type.GetType("System.Int64"))
        gdtbSname.PrimaryKey = wdcaPrimaryKey
        gdtbSname.Columns.Add("NM", Type.GetType("System.String"))

        With gobjSname
            .mintKaisya = gintIni会社
            ' The company code is set on the loader first, and then the keyed table is passed to
            ' fncSQL_DataTable_Index_Get.
            .fncSQL_DataTable_Index_Get(gdtbSname)
        End With

    End Sub

    ''' <summary>
    ''' 特売名データテーブル取得
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub subGetToknmNM()

        Dim wstrGetData As String
        Dim wdcaPrimaryKey(1) As DataColumn

        wstrGetData = ""
        ' This is the same layout as the name table, but the key is TENPO plus CD, both Int32,
        ' with NM added as a plain column after the key is set.
        wdcaPrimaryKey(0) = gdtbToknm.Columns.Add("TENPO", Type.GetType("System.Int32"))
        wdcaPrimaryKey(1) = gdtbToknm.Columns.Add("CD", Type.GetType("System.Int32"))
        gdtbToknm.PrimaryKey = wdcaPrimaryKey
        gdtbToknm.Columns.Add("NM", Type.GetType("System.String"))

        With gobjToknm
            .mintKaisya = gintIni会社
            .fncSQL_DataTable_Index_Get(gdtbToknm)
        End With

    End Sub

    ''' <summary>
    ''' 売価変更名データテーブル取得
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub subGetBainmNM()

        Dim wstrGetData As String
        Dim wdcaPrimaryKey(1) As DataColumn

        wstrGetData = ""
        ' The price-change name table uses the TENPO plus CD composite key, and the same
        ' once-per-instance rule for Columns.Add applies.
        wdcaPrimaryKey(0) = gdtbBainm.Columns.Add("TENPO", Type.GetType("System.Int32"))
        wdcaPrimaryKey(1) = gdtbBainm.Columns.Add("CD", Type.GetType("System.Int32"))
        gdtbBainm.PrimaryKey = wdcaPrimaryKey
        gdtbBainm.Columns.Add("NM", Type.GetType("System.String"))

        With gobjBainm
            .mintKaisya = gintIni会社
            .fncSQL_DataTable_Index_Get(gdtbBainm)
        End With

    End Sub

    ''' <summary>
    ''' ミックスマッチデータテーブル取得
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub subGetMixmtNM()

        Dim wstrGetData As String
        Dim wdcaPrimaryKey(1) As DataColumn

        wstrGetData = ""
        ' The mix-match table has the same TENPO plus CD key, loaded through gobjMixmt for the
        ' configured company.
        wdcaPrimaryKey(0) = gdtbMixmt.Columns.Add("TENPO", Type.GetType("System.Int32"))
        wdcaPrimaryKey(1) = gdtbMixmt.Columns.Add("CD", Type.GetType("System.Int32"))
        gdtbMixmt.PrimaryKey = wdcaPrimaryKey
        gdtbMixmt.Columns.Add("NM", Type.GetType("System.String"))

        With gobjMixmt
            .mintKAISYA = gintIni会社
            .fncSQL_DataTable_Index_Get(gdtbMixmt)
        End With

    End Sub

#End Region

#Region "メソッド定義部"

    ''' <summary>
    ''' クラス名称取得
    ''' </summary>
    ''' <param name="intCd">クラスコード</param>
    ''' <remarks></remarks>
    Private Function fncClass_Nm_Get(ByVal intCd As Integer) As String

        Dim data As DataRow
        ' Rows.Find needs one value per primary-key column, so this one-element array requires
        ' gdtbClass to have a single-column key. Find throws if no key is set.
        Dim PrimaryKey(0) As Object

        'キー値設定
        PrimaryKey(0) = intCd

        'データ検索
        data = gdtbClass.Rows.Find(PrimaryKey)

        'データ取得
        If data Is Nothing Then
            ' A code with no matching row returns an empty string rather than Nothing, so the
            ' result can go straight into a label.
            Return ""
        Else
            Return data.Item("NM").ToString
        End If

    End Function

#End Region

#Region "イベントプロシージャ定義部"
    ''' <summary>
    ''' クラスFromイベント
    ''' </summary>
    ''' <param name="sender">オブジェクト</param>
    ''' <param name="e">イベント</param>
    ''' <remarks></remarks>
    Private Sub txtクラスFrom_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtクラスFrom.LostFocus

        Dim iRow As Integer
        Dim PrimaryKey(0) As Object

        '変数初期化
        mblnERR_On = False
        mconCONTROL = Me.ActiveControl

        'ホームキー押下時
        If mintHomeFlag = 1 Then

            '検索結果を画面にセット
            txtクラスFrom.Text = mstrCd
            lblクラスNmFrom.Text = mstrNm
            ' Clearing the flag makes the home-key result apply to one LostFocus only. The next
            ' exit runs the normal checks.
            mintHomeFlag = 0

        Else

            'Cancel　CLICK　OR　エラー無し　の時、次項目へ移動
            If mblnChk_Cancel = True Or txtクラスFrom.NnsErrValue = True Then
                '前ｺﾝﾄﾛｰﾙに戻る
            ElseIf txtクラスFrom.Text = "" Then

                '初期値に格納
                txtクラスFrom.Text = gudt項目Data(C_クラス).mlngInitFrom

                'フォーカスをセット
                txtクラスFrom.Focus()
                ' This marks an error so that the closing block sets mblnChk_Cancel. A blank box
                ' is refilled with mlngInitFrom and gets focus back, and the following LostFocus
                ' then skips the checks.
                mblnERR_On = True

            Else

                '数値に変換
                iRow = CInt(Mid(txtクラスFrom.Text, 1, 4))

                ' 名称検索
                lblクラスNmFrom.Text = fncClass_Nm_Get(iRow)
                ' Only the first four characters are used for the lookup: "12345" looks up class
                ' 1234, and a non-digit within those characters makes CInt throw. A From of
                ' exactly "0" then shows no name, even if gdtbClass holds a row for code 0.
                If txtクラスFrom.Text = "0" Then
                    lblクラスNmFrom.Text = ""
                End If

            End If

        End If

        'Cancelﾎﾞﾀﾝの設定
        mblnChk_Cancel = False
        ' mblnChk_Cancel is rebuilt on every exit. It ends True only when this handler flagged an
        ' error or the box reports NnsErrValue, and the next LostFocus reads it to decide whether
        ' to skip validation.
        If CBool(mblnERR_On) = True Then mblnChk_Cancel = True
        If txtクラスFrom.NnsErrValue = True Then mblnChk_Cancel = True

    End Sub

    ''' <summary>
    ''' クラスToイベント
    ''' </summary>
    ''' <param name="sender">オブジェクト</param>
    ''' <param name="e">イベント</param>
    ''' <remarks></remarks>
    Private Sub txtクラスTo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtクラスTo.LostFocus
        Dim iRow As Integer
        Dim blnRet As Boolean

        '変数初期化
        mblnERR_On = False
        mconCONTROL = Me.ActiveControl

        'ホームキー押下時
        If mintHomeFlag = 1 Then

            '検索結果を画面にセット
            txtクラスTo.Text = mstrCd
            lblクラスNmTo.Text = mstrNm
            ' As with From, the home-key values are taken once and the flag is cleared for the
            ' next exit.
            mintHomeFlag = 0

        Else

            'Cancel　CLICK　OR　エラー無し　の時、次項目へ移動
            If mblnChk_Cancel = True Or txtクラスTo.NnsErrValue = True Then
                '前ｺﾝﾄﾛｰﾙに戻る
            ElseIf txtクラスTo.Text = "" Then

                '初期値に格納
                txtクラスTo.Text = gudt項目Data(C_クラス).mlngInitTo

                'フォーカスをセット
                txtクラスTo.Focus()
                mblnERR_On = True

            Else

                '数値に変換
                iRow = CInt(Mid(txtクラスTo.Text, 1, 4))

                ' 名称検索
                lblクラスNmTo.Text = fncClass_Nm_Get(iRow)
                ' The same four-character lookup is used as for From, and a To of exactly "9999"
                ' shows no name.
                If txtクラスTo.Text = "9999" Then
                    lblクラスNmTo.Text = ""
                End If

            End If

        End If

        ' This range check runs after every To exit, including the home-key and cancel paths. It
        ' compares the whole texts as Long, not the four-character prefixes. For example, From
        ' "20" and To "15" gives 20 > 15, so message 16/16 is fetched and shown, focus returns to
        ' To, and the error flag is set.
        If Not IsNumeric(txtクラスFrom.Text) Or Not IsNumeric(txtクラスTo.Text) Then
            ' Text that is not a number is not compared.
        ElseIf CLng(txtクラスFrom.Text) > CLng(txtクラスTo.Text) Then
            With gobjCommDB
                blnRet = .FncGET_MSG(16, 16)
                If blnRet = True Then
                    ' The message text is replaced only when FncGET_MSG returns True. Otherwise
                    ' cntsubFP_Disp(5) shows whatever mcntFPstrMsg already held.
                    CntFP.mcntFPstrMsg = .mstrMsg_1
                End If
                CntFP.cntsubFP_Disp(5)
                txtクラスTo.Focus()
                mblnERR_On = True
            End With
        Else
            ' A valid pair, or one where either side is not numeric, clears the message text
            ' before the display call.
            CntFP.mcntFPstrMsg = ""
            CntFP.cntsubFP_Disp(5)
        End If

        'Cancelﾎﾞﾀﾝの設定
        mblnChk_Cancel = False
        If CBool(mblnERR_On) = True Then mblnChk_Cancel = True
        If txtクラスTo.NnsErrValue = True Then mblnChk_Cancel = True

    End Sub

    ''' <summary>
    ''' When the class item's copy flag is 1, pressing Return or Home copies the From text into To,
    ''' unless From is blank or exactly "0". Any other key, or a flag other than 1, leaves To
    ''' unchanged.
    ''' </summary>
    Private Sub txtクラスFrom_KeyDown(ByVal sender As System.Object, _
                         ByVal e As System.Windows.Forms.KeyEventArgs) _
                        Handles txtクラスFrom.KeyDown

        ' コピーフラグ判定
        If gudt項目Data(C_クラス).mintCopyFlag = 1 Then

            'From => To へコピー
            If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Home Then

                ' Fromがブランク時は処理を行わない
                If txtクラスFrom.Text = "" Then
                Else

                    ' Fromが0の時は処理を行わない
                    If txtクラスFrom.Text = "0" Then
                    Else

                        ' FromをToへコピー
                        txtクラスTo.Text = txtクラスFrom.Text

                    End If

                End If

            End If

        End If

    End Sub


    ''' <summary>
    ''' クラスFromダブルクリックイベント
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub txtクラスFrom_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtクラスFrom.DoubleClick
        ' Both double-click handlers call the same routine. It reads the Tag of Me.ActiveControl,
        ' not of sender, so the result depends on which control has focus.
        Call subタグ処理()
    End Sub

    ''' <summary>
    ''' クラスToダブルクリックイベント
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub txtクラスTo_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtクラスTo.DoubleClick
        Call subタグ処理()
    End Sub

    ''' <summary>
    ''' クラスコンボボックス表示ラベルのクリックイベント
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub lblクラス_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblクラス.MouseClick
        ' Toを表示中であればFromには反応しない
        If gudt項目Data(C_クラス).mintToTxtFlag = 1 Then
        Else
            ' When mintToTxtFlag is 1, the label click does nothing. Otherwise tag processing runs
            ' for whichever control is active.
            Call subタグ処理()
        End If

    End Sub

    ''' <summary>
    ''' クラスFrom DropDownイベント
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cboクラスFrom_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboクラスFrom.DropDown

        ' While the list is open, the combo is widened to C_ComboBoxWidth on the class row
        ' (mintPosY + 6). DropDownClosed shrinks it back to 20 pixels wide at the _Min X position.
        cboクラスFrom.SetBounds(C_ComboBoxX_From, gudt項目Data(C_クラス).mintPosY + 6, C_ComboBoxWidth, 20)
        ' At most 10 entries are shown before the list scrolls.
        cboクラスFrom.MaxDropDownItems = 10

    End Sub

    ''' <summary>
    ''' クラスTo DropDownイベント
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cboクラスTo_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboクラスTo.DropDown

        cboクラスTo.SetBounds(C_ComboBoxX_To, gudt項目Data(C_クラス).mintPosY + 6, C_ComboBoxWidth, 20)
        cboクラスTo.MaxDropDownItems = 10

    End Sub

    ''' <summary>
    ''' クラスFrom DropDownClosedイベント
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cboクラスFrom_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboクラスFrom.DropDownClosed

        ' The combo returns to its narrow 20 by 20 size on the same row, and Refresh repaints it
        ' at once.
        cboクラスFrom.SetBounds(C_ComboBoxX_From_Min, gudt項目Data(C_クラス).mintPosY + 6, 20, 20)
        Me.cboクラスFrom.Refresh()
        txtクラスTo.Focus()

    End Sub

    ''' <summary>
    ''' クラスTo DropDownClosedイベント
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cboクラスTo_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboクラスTo.DropDownClosed

        ' The To combo is restored to its narrow size the same way as the From one.
        cboクラスTo.SetBounds(C_ComboBoxX_To_Min, gudt項目Data(C_クラス).mintPosY + 6, 20, 20)
        Me.cboクラスTo.Refresh()
        txtクラスTo.Focus()

    End Sub

    ''' <summary>
    ''' クラスFrom　SelectionChangeCommittedイベント
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>選択確定時</remarks>
    Private Sub cboクラスFrom_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboクラスFrom.SelectionChangeCommitted
        Dim Drow As DataRow

        ' SelectedIndex is used as a row position in gdtbClass. This works because the combo is
        ' bound directly to that table in subコンボボックスデータ設定, so list order and row order match. A
        ' sorted or filtered binding would break this, and an index of -1 would throw.
        Drow = gdtbClass.Rows(cboクラスFrom.SelectedIndex)
        ' The "###0" format drops leading zeros and grouping, so CD 7 becomes "7" and 1234 stays
        ' "1234". The CD column must be convertible by CInt.
        txtクラスFrom.Text = Format(CInt(Drow.Item("CD")), "###0")
        lblクラスNmFrom.Text = CStr(Drow.Item("NM"))
        ' Focus returns to the text box, so its LostFocus checks run when the user moves on.
        txtクラスFrom.Focus()
    End Sub

    ''' <summary>
    ''' クラスTo　SelectionChangeCommittedイベント
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>選択確定時</remarks>
    Private Sub cboクラスTo_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboクラスTo.SelectionChangeCommitted
        Dim Drow As DataRow

        ' The To combo follows the same positional lookup into gdtbClass and the same "###0"
        ' formatting as From.
        Drow = gdtbClass.Rows(cboクラスTo.SelectedIndex)
        txtクラスTo.Text = Format(CInt(Drow.Item("CD")), "###0")
        lblクラスNmTo.Text = CStr(Drow.Item("NM"))
        txtクラスTo.Focus()
    End Sub

    ''' <summary>
    ''' コンボボックスデータ設定
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub subコンボボックスデータ設定()

        '店舗
        cbo店舗From.DataSource = gdtbTenpo
        ' Each From/To pair is bound to one shared DataTable. Under the form's single
        ' BindingContext, both controls share one CurrencyManager, so choosing a row in one moves
        ' the other to the same row.
        cbo店舗From.DisplayMember = "NM"
        cbo店舗To.DataSource = gdtbTenpo
        cbo店舗To.DisplayMember = "NM"

        '大分類
        cbo大分類From.DataSource = gdtbDbnri
        cbo大分類From.DisplayMember = "NM"
        cbo大分類To.DataSource = gdtbDbnri
        cbo大分類To.DisplayMember = "NM"

        '分類
        cbo分類From.DataSource = gdtbBunri
        cbo分類From.DisplayMember = "NM"
        cbo分類To.DataSource = gdtbBunri
        cbo分類To.DisplayMember = "NM"

        '部門
        cbo部門From.DataSource = gdtbBumon
        cbo部門From.DisplayMember = "NM"
        cbo部門To.DataSource = gdtbBumon
        cbo部門To.DisplayMember = "NM"

        '仕入
        cbo仕入From.DataSource = gdtbSiire
        cbo仕入From.DisplayMember = "NM"
        cbo仕入To.DataSource = gdtbSiire
        cbo仕入To.DisplayMember = "NM"

        'メーカー
        cboメーカーFrom.DataSource = gdtbMaker
        cboメーカーFrom.DisplayMember = "NM"
        cboメーカーTo.DataSource = gdtbMaker
        cboメーカーTo.DisplayMember = "NM"

        'クラス
        cboクラスFrom.DataSource = gdtbClass
        ' The class combos must be bound here before their SelectionChangeCommitted handlers can
        ' map SelectedIndex to gdtbClass rows.
        cboクラスFrom.DisplayMember = "NM"
        cboクラスTo.DataSource = gdtbClass
        cboクラスTo.DisplayMember = "NM"

        '担当
        cbo担当From.DataSource = gdtbTanto
        cbo担当From.DisplayMember = "NM"
        cbo担当To.DataSource = gdtbTanto
        cbo担当To.DisplayMember = "NM"

        '移動先店舗
        cbo移動先店舗From.DataSource = gdtbTenpo
        ' The move-destination pair reuses gdtbTenpo, so it lists the same stores as the store
        ' pair.
        cbo移動先店舗From.DisplayMember = "NM"
        cbo移動先店舗To.DataSource = gdtbTenpo
        cbo移動先店舗To.DisplayMember = "NM"

    End Sub

    ''' <summary>
    ''' レジ番号コンボボックス生成
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub subレジ番号コンボボックス生成()

        ' A new table is created on each call, so rebinding replaces the earlier list instead of
        ' adding to it.
        Dim wTbl As New DataTable
        Dim wstrGetData As String
        Dim wdcaPrimaryKey(1) As DataColumn

        wstrGetData = ""
        wdcaPrimaryKey(0) = wTbl.Columns.Add("TENPO", Type.GetType("System.Int32"))
        wdcaPrimaryKey(1) = wTbl.Columns.Add("CD", Type.GetType("System.Int32"))
        wTbl.PrimaryKey = wdcaPrimaryKey
        wTbl.Columns.Add("NM", Type.GetType("System.String"))

        ' データテーブルにデータをセットする
        With gobjRegmf
            .mintKaisya = gintIni会社
            ' txt店舗From must hold a number. CInt on empty or non-numeric text throws before any
            ' row is read.
            .mintTenpo = CInt(txt店舗From.Text)
            .fncSQL_DataTable_Index_Get(wTbl)
        End With

        ' レジ番号キーの項目が0の場合は以降処理を行わない
        If CInt(txt店舗From.Text) = 0 Then
            Exit Sub
        End If

        ' Fromコンボボックスにデータテーブルをセット
        cboレジ番号From.DataSource = wTbl
        cboレジ番号From.DisplayMember = "NM"

        ' Toコンボボックスにデータテーブルをセット
        cboレジ番号To.DataSource = wTbl
        cboレジ番号To.DisplayMember = "NM"

    End Sub

    ''' <summary>
    ''' ミックスマッチコンボボックス生成
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub subミックスマッチコンボボックス生成()

        Dim wTbl As New DataTable
        Dim wstrGetData As String
        Dim wdcaPrimaryKey(1) As DataColumn

        '------------------------------------------------------------------------'
        'データテーブル取得
        '------------------------------------------------------------------------'
        wstrGetData = ""
        ' The table uses the TENPO plus CD key and an NM column, built fresh for each call.
        wdcaPrimaryKey(0) = wTbl.Columns.Add("TENPO", Type.GetType("System.Int32"))
        wdcaPrimaryKey(1) = wTbl.Columns.Add("CD", Type.GetType("System.Int32"))
        wTbl.PrimaryKey = wdcaPrimaryKey
        wTbl.Columns.Add("NM", Type.GetType("System.String"))

        'データテーブルにデータをセットする
        With gobjMixmt
            .mintKAISYA = gintIni会社
            ' The fill is scoped by company and by the store number in txt店舗From, which must be
            ' numeric for CInt.
            .mintTENPO = CInt(txt店舗From.Text)
            .fncSQL_DataTable_Index_Get(wTbl)
        End With

    End Sub

    ''' <summary>
    ''' 特売名コンボボックス生成
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub sub特売名コンボボックス生成()

        Dim wTbl As New DataTable
        Dim wstrGetData As String
        Dim wdcaPrimaryKey(1) As DataColumn

        wstrGetData = ""
        ' The bargain-name table is built fresh each call with the TENPO plus CD key.
        wdcaPrimaryKey(0) = wTbl.Columns.Add("TENPO", Type.GetType("System.Int32"))
        wdcaPrimaryKey(1) = wTbl.Columns.Add("CD", Type.GetType("System.Int32"))
        wTbl.PrimaryKey = wdcaPrimaryKey
        wTbl.Columns.Add("NM", Type.GetType("System.String"))

        ' データテーブルにデータをセットする
        With gobjToknm
            .mintKaisya = gintIni会社
            .mintTenpo = CInt(txt店舗From.Text)
            .fncSQL_DataTable_Index_Get(wTbl)
        End With

        ' 特売キーの項目が0の場合は以降処理を行わない
        If CInt(txt店舗From.Text) = 0 Then
            Exit Sub
        End If

        ' Fromコンボボックスにデータテーブルをセット
        cbo特売From.DataSource = wTbl
        cbo特売From.DisplayMember = "NM"

        ' Toコンボボックスにデータテーブルをセット
        cbo特売To.DataSource = wTbl
        cbo特売To.DisplayMember = "NM"

    End Sub

    ''' <summary>
    ''' 予約売価変更名コンボボックス生成
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub sub予約売価変更名コンボボックス生成()

        Dim wTbl As New DataTable
        Dim wstrGetData As String
        Dim wdcaPrimaryKey(1) As DataColumn

        wstrGetData = ""
        ' The price-change table uses the TENPO plus CD key and is filled for the current company
        ' and the store in txt店舗From.
        wdcaPrimaryKey(0) = wTbl.Columns.Add("TENPO", Type.GetType("System.Int32"))
        wdcaPrimaryKey(1) = wTbl.Columns.Add("CD", Type.GetType("System.Int32"))
        wTbl.PrimaryKey = wdcaPrimaryKey
        wTbl.Columns.Add("NM", Type.GetType("System.String"))

        'データテーブルにデータをセットする
        With gobjBainm
            .mintKaisya = gintIni会社
            .mintTenpo = CInt(txt店舗From.Text)
            .fncSQL_DataTable_Index_Get(wTbl)
        End With

    End Sub

    ''' <summary>
    ''' タグ処理
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub subタグ処理()
        Dim lngTMP As Integer

        ' mintTag is reset and then set to the active control's Tag, so it reflects the control
        ' that was active when this routine ran.
        mintTag = 0

        ' The Object Tag converts to Integer implicitly: a Tag of Nothing becomes 0, and a
        ' non-numeric Tag throws.
        lngTMP = Me.ActiveControl.Tag

        mintTag = Me.ActiveControl.Tag

        'カーソル位置にマウスカーソルがある場合、表示設定のみ行う
        Select Case lngTMP
            'FROM
            Case 1
                ' This first Select only places a calendar. Tags 1, 47, 49, 51 and 53 use the From
                ' calendar, and tags 2, 48, 50, 52 and 54 use the To calendar. Each is set on its
                ' item's row at mintPosY + 6 and raised with BringToFront so it draws above nearby
                ' controls.
                mclMCalenderFrom.SetBounds(C_CalendarX_From, gudt項目Data(C_日付).mintPosY + 6, C_CalendarWidth, C_CalendarHeight)

                mclMCalenderFrom.BringToFront()

            'TO
            Case 2
                mclMCalenderTo.SetBounds(C_CalendarX_To, gudt項目Data(C_日付).mintPosY + 6, C_CalendarWidth, C_CalendarHeight)

                mclMCalenderTo.BringToFront()

            '精算年月Fromタグ処理
            Case 47
                mclMCalenderFrom.SetBounds(C_CalendarX_From, gudt項目Data(C_年月).mintPosY + 6, C_CalendarWidth, C_CalendarHeight)

                mclMCalenderFrom.BringToFront()

            '精算年月Toタグ処理
            Case 48
                mclMCalenderTo.SetBounds(C_CalendarX_To, gudt項目Data(C_年月).mintPosY + 6, C_CalendarWidth, C_CalendarHeight)

                mclMCalenderTo.BringToFront()

            'From
            Case 49
                mclMCalenderFrom.SetBounds(C_CalendarX_From, gudt項目Data(C_伝票日付).mintPosY + 6, C_CalendarWidth, C_CalendarHeight)

                mclMCalenderFrom.BringToFront()

            'To
            Case 50
                mclMCalenderTo.SetBounds(C_CalendarX_To, gudt項目Data(C_伝票日付).mintPosY + 6, C_CalendarWidth, C_CalendarHeight)

                mclMCalenderTo.BringToFront()

            'From
            Case 51
                mclMCalenderFrom.SetBounds(C_CalendarX_From, gudt項目Data(C_入荷日付).mintPosY + 6, C_CalendarWidth, C_CalendarHeight)

                mclMCalenderFrom.BringToFront()

            'To
            Case 52
                mclMCalenderTo.SetBounds(C_CalendarX_To, gudt項目Data(C_入荷日付).mintPosY + 6, C_CalendarWidth, C_CalendarHeight)

                mclMCalenderTo.BringToFront()

            'From
            Case 53
                mclMCalenderFrom.SetBounds(C_CalendarX_From, gudt項目Data(C_発注日付).mintPosY + 6, C_CalendarWidth, C_CalendarHeight)

                mclMCalenderFrom.BringToFront()

            'To
            Case 54
                mclMCalenderTo.SetBounds(C_CalendarX_To, gudt項目Data(C_発注日付).mintPosY + 6, C_CalendarWidth, C_CalendarHeight)

                mclMCalenderTo.BringToFront()

        End Select

        '項目タグの設定
        Select Case lngTMP

            '期間(From・TO)
            Case 1, 2
                ' This second Select turns each From/To tag pair into the item index for
                ' gudt項目Data; for example, tag 17 or 18 becomes C_クラス. A tag outside every listed
                ' pair, such as 3, keeps its raw value and is used directly as the index below.
                lngTMP = C_日付

            '店舗
            Case 5, 6
                lngTMP = C_店舗

            '大分類
            Case 7, 8
                lngTMP = C_大分

            '分類
            Case 9, 10
                lngTMP = C_分類

            '部門
            Case 11, 12
                lngTMP = C_部門

            '仕入先
            Case 13, 14
                lngTMP = C_仕入

            'メーカー
            Case 15, 16
                lngTMP = C_メーカー

            'クラス
            Case 17, 18
                lngTMP = C_クラス

            '商品　
            Case 19, 20
                lngTMP = C_商品

            '担当者　
            Case 21, 22
                lngTMP = C_担当

            '顧客　
            Case 23, 24
                lngTMP = C_顧客

            ' レジ番号
            Case 29, 30
                lngTMP = C_レジ番号

            ' 特売
            Case 41, 42
                lngTMP = C_特売

            ' 移動先
            Case 45, 46
                lngTMP = C_移動先店舗

            '精算年月
            Case 47, 48
                lngTMP = C_年月

            '伝票日付
            Case 49, 50
                lngTMP = C_伝票日付

            '入荷日付
            Case 51, 52
                lngTMP = C_入荷日付
            '発注日付
            Case 53, 54
                lngTMP = C_発注日付

        End Select

        'ホームキーFlagの設定
        If gudt項目Data(lngTMP).mintHome > 0 Then
            ' subHome_Key_Down runs only for items whose mintHome is above 0. For other items, the
            ' calendar placement above is the only effect.
            Call subHome_Key_Down(lngTMP)
        End If
    End Sub

    ''' <summary>
    ''' ダミー１Fromイベント
    ''' </summary>
    ''' <param name="sender">オブジェクト</param>
    ''' <param name="e">イベント</param>
    ''' <remarks></remarks>
    Private Sub txtダミー1From_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtダミー1From.LostFocus

        '変数初期化
        mblnERR_On = False
        mconCONTROL = Me.ActiveControl

        'Cancel　CLICK　OR　エラー無し　の時、次項目へ移動
        If mblnChk_Cancel = True Or txtダミー1From.NnsErrValue = True Then
            '前ｺﾝﾄﾛｰﾙに戻る
        ElseIf txtダミー1From.Text = "" Then

            ' 初期値をセット
            txtダミー1From.Text = gudt項目Data(C_ダミー1).mlngInitFrom

            ' フォーカスをセット
            txtダミー1From.Focus()
            ' A blank box is refilled with the ダミー1 initial value, and the error flag makes the
            ' next LostFocus pass without checks. This item has no name lookup.
            mblnERR_On = True

        End If

        'Cancelﾎﾞﾀﾝの設定
        mblnChk_Cancel = False
        If CBool(mblnERR_On) = True Then mblnChk_Cancel = True
        If txtダミー1From.NnsErrValue = True Then mblnChk_Cancel = True

    End Sub

    ''' <summary>
    ''' ダミー１ｔｏイベント
    ''' </summary>
    ''' <param name="sender">オブジェクト</param>
    ''' <param name="e">イベント</param>
    ''' <remarks></remarks>
    Private Sub txtダミー1To_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtダミー1To.LostFocus
        Dim blnRet As Boolean

        '変数初期化
        mblnERR_On = False
        mconCONTROL = Me.ActiveControl

        'Cancel　CLICK　OR　エラー無し　の時、次項目へ移動
        If mblnChk_Cancel = True Or txtダミー1To.NnsErrValue = True Then
            '前ｺﾝﾄﾛｰﾙに戻る
        Else

            If txtダミー1To.Text = "" Then

                ' 初期値をセット
                txtダミー1To.Text = gudt項目Data(C_ダミー1).mlngInitTo

                ' フォーカスをセット
                txtダミー1To.Focus()
                mblnERR_On = True

            End If

            ' Unlike the class To handler, this range check sits inside the non-cancel branch, so
            ' a cancelled exit skips it. A blank To is refilled with mlngInitTo first, and the
            ' comparison then uses that value.
            If Not IsNumeric(txtダミー1From.Text) Or Not IsNumeric(txtダミー1To.Text) Then
                ' Text that is not a number is not compared.
            ElseIf CLng(txtダミー1From.Text) > CLng(txtダミー1To.Text) Then
                With gobjCommDB
                    blnRet = .FncGET_MSG(16, 16)
                    If blnRet = True Then
                        ' When FncGET_MSG returns True, its first message line replaces the
                        ' display text before the From greater than To error is shown.
                        CntFP.mcntFPstrMsg = .mstrMsg_1
                    End If
                    CntFP.cntsubFP_Disp(5)
                    txtダミー1To.Focus()
                    mblnERR_On = True
                End With
            Else
                CntFP.mcntFPstrMsg = ""
                CntFP.cntsubFP_Disp(5)
            End If

        End If

        'Cancelﾎﾞﾀﾝの設定
        mblnChk_Cancel = False
        If CBool(mblnERR_On) = True Then mblnChk_Cancel = True
        If txtダミー1To.NnsErrValue = True Then mblnChk_Cancel = True

    End Sub

    ''' <summary>
    ''' This uses the same copy rule as the class KeyDown, controlled by the ダミー1 item's copy flag.
    ''' </summary>
    Private Sub txtダミー1From_KeyDown(ByVal sender As System.Object, _
                         ByVal e As System.Windows.Forms.KeyEventArgs) _
                        Handles txtダミー1From.KeyDown

        ' コピーフラグ判定
        If gudt項目Data(C_ダミー1).mintCopyFlag = 1 Then

            'From => To へコピー
            If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Home Then

                ' Fromがブランク時は処理を行わない
                If txtダミー1From.Text = "" Then
                Else

                    ' Fromが0の時は処理を行わない
                    If txtダミー1From.Text = "0" Then
                    Else

                        ' FromをToへコピー
                        txtダミー1To.Text = txtダミー1From.Text

                    End If

                End If

            End If

        End If

    End Sub


    ''' <summary>
    ''' ダミー3Fromイベント
    ''' </summary>
    ''' <param name="sender">オブジェクト</param>
    ''' <param name="e">イベント</param>
    ''' <remarks></remarks>
    Private Sub txtダミー3From_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtダミー3From.LostFocus

        '変数初期化
        mblnERR_On = False
        mconCONTROL = Me.ActiveControl

        'Cancel　CLICK　OR　エラー無し　の時、次項目へ移動
        If mblnChk_Cancel = True Or txtダミー3From.NnsErrValue = True Then
            '前ｺﾝﾄﾛｰﾙに戻る
        ElseIf txtダミー3From.Text = "" Then

            ' 初期値をセット
            txtダミー3From.Text = gudt項目Data(C_ダミー3).mlngInitFrom

            ' フォーカスをセット
            txtダミー3From.Focus()
            ' A blank ダミー3 From is refilled with mlngInitFrom, and the error flag lets the
            ' following LostFocus through.
            mblnERR_On = True

        End If

        'Cancelﾎﾞﾀﾝの設定
        mblnChk_Cancel = False
        If CBool(mblnERR_On) = True Then mblnChk_Cancel = True
        If txtダミー3From.NnsErrValue = True Then mblnChk_Cancel = True

    End Sub

    ''' <summary>
    ''' ダミー3Toイベント
    ''' </summary>
    ''' <param name="sender">オブジェクト</param>
    ''' <param name="e">イベント</param>
    ''' <remarks></remarks>
    Private Sub txtダミー3To_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtダミー3To.LostFocus
        Dim blnRet As Boolean

        '変数初期化
        mblnERR_On = False
        mconCONTROL = Me.ActiveControl

        'Cancel　CLICK　OR　エラー無し　の時、次項目へ移動
        If mblnChk_Cancel = True Or txtダミー3To.NnsErrValue = True Then
            '前ｺﾝﾄﾛｰﾙに戻る
        Else

            If txtダミー3To.Text = "" Then

                ' 初期値をセット
                txtダミー3To.Text = gudt項目Data(C_ダミー3).mlngInitTo

                ' フォーカスをセット
                txtダミー3To.Focus()
                mblnERR_On = True

            End If

            ' The comparison uses the whole texts as Long. From "8" and To "3" gives 8 > 3, so the
            ' message is shown and focus returns to To.
            If Not IsNumeric(txtダミー3From.Text) Or Not IsNumeric(txtダミー3To.Text) Then
                ' Text that is not a number is not compared.
            ElseIf CLng(txtダミー3From.Text) > CLng(txtダミー3To.Text) Then
                With gobjCommDB
                    blnRet = .FncGET_MSG(16, 16)
                    If blnRet = True Then
                        CntFP.mcntFPstrMsg = .mstrMsg_1
                    End If
                    CntFP.cntsubFP_Disp(5)
                    txtダミー3To.Focus()
                    mblnERR_On = True
                End With
            Else
                CntFP.mcntFPstrMsg = ""
                CntFP.cntsubFP_Disp(5)
            End If

        End If

        'Cancelﾎﾞﾀﾝの設定
        mblnChk_Cancel = False
        If CBool(mblnERR_On) = True Then mblnChk_Cancel = True
        If txtダミー3To.NnsErrValue = True Then mblnChk_Cancel = True

    End Sub

    ''' <summary>
    ''' Return or Home copies From to To when the ダミー3 item's copy flag is 1, skipping a blank or
    ''' "0" From.
    ''' </summary>
    Private Sub txtダミー3From_KeyDown(ByVal sender As System.Object, _
                         ByVal e As System.Windows.Forms.KeyEventArgs) _
                        Handles txtダミー3From.KeyDown

        ' コピーフラグ判定
        If gudt項目Data(C_ダミー3).mintCopyFlag = 1 Then

            'From => To へコピー
            If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Home Then

                ' Fromがブランク時は処理を行わない
                If txtダミー3From.Text = "" Then
                Else

                    ' Fromが0の時は処理を行わない
                    If txtダミー3From.Text = "0" Then
                    Else

                        ' FromをToへコピー
                        txtダミー3To.Text = txtダミー3From.Text

                    End If

                End If

            End If

        End If

    End Sub

#End Region

End Class
