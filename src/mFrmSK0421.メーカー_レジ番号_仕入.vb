' Handles entry of From/To code ranges for three items on the form (maker, register number and
' supplier), plus the memo label that follows a control's tag. Each item has a From and a To text
' box, a name label filled by looking the code up in a shared DataTable (gdtbMaker, gdtbRegmf,
' gdtbSiire), and a pair of combo boxes that widen while open and write the chosen row back into
' the text box. The LostFocus handlers share form fields: mblnChk_Cancel carries an error from one
' handler into the next so its checks are skipped once, and mintHomeFlag with mstrCd and mstrNm
' restores a saved code and name instead of validating. Each To handler also compares From and To
' numerically and shows a message through the function key panel CntFP when the range is reversed.
Option Strict Off
Option Explicit On

Imports cntFkeyPanel
Imports cntHaedPanel


Partial Public Class mFrmSK0421
    Inherits System.Windows.Forms.Form

#Region "メモ欄設定 全部まるごと作成"
    '********************************************************************************
    'Summary  : メモ欄の設定
    'Parm     : ARG1 - コントロールのタグ番号
    'Returns  : なし
    'Date     : 2009/06/16
    '********************************************************************************
    Private Sub subメモ設定(ByVal intTag As Integer)
        ' Tags come in pairs: the odd tag and the even tag after it share one item, so tag 2n-1 or
        ' 2n shows item n's memo. For example, tags 29 and 30 both show the memo of C_レジ番号. Any
        ' tag outside 1 to 60 matches no case and leaves lblMemo1 with whatever text it already
        ' had.
        Select Case intTag
            Case 1, 2
                lblMemo1.Text = gudt項目Data(C_日付).mstrMemo1
            Case 3, 4
                lblMemo1.Text = gudt項目Data(C_時間).mstrMemo1
            Case 5, 6
                lblMemo1.Text = gudt項目Data(C_店舗).mstrMemo1
            Case 7, 8
                lblMemo1.Text = gudt項目Data(C_大分).mstrMemo1
            Case 9, 10
                lblMemo1.Text = gudt項目Data(C_分類).mstrMemo1
            Case 11, 12
                lblMemo1.Text = gudt項目Data(C_部門).mstrMemo1
            Case 13, 14
                lblMemo1.Text = gudt項目Data(C_仕入).mstrMemo1
            Case 15, 16
                lblMemo1.Text = gudt項目Data(C_メーカー).mstrMemo1
            Case 17, 18
                lblMemo1.Text = gudt項目Data(C_クラス).mstrMemo1
            Case 19, 20
                lblMemo1.Text = gudt項目Data(C_商品).mstrMemo1
            Case 21, 22
                lblMemo1.Text = gudt項目Data(C_担当).mstrMemo1
            Case 23, 24
                lblMemo1.Text = gudt項目Data(C_顧客).mstrMemo1
            Case 25, 26
                lblMemo1.Text = gudt項目Data(C_客層).mstrMemo1
            Case 27, 28
                lblMemo1.Text = gudt項目Data(C_酒級).mstrMemo1
            Case 29, 30
                lblMemo1.Text = gudt項目Data(C_レジ番号).mstrMemo1
            Case 31, 32
                lblMemo1.Text = gudt項目Data(C_棚番号).mstrMemo1
            Case 33, 34
                lblMemo1.Text = gudt項目Data(C_端末番号).mstrMemo1
            Case 35, 36
                lblMemo1.Text = gudt項目Data(C_区分).mstrMemo1
            Case 37, 38
                lblMemo1.Text = gudt項目Data(C_振替区分).mstrMemo1
            Case 39, 40
                lblMemo1.Text = gudt項目Data(C_伝票番号).mstrMemo1
            Case 41, 42
                lblMemo1.Text = gudt項目Data(C_特売).mstrMemo1
            Case 43, 44
                lblMemo1.Text = gudt項目Data(C_委託).mstrMemo1
            Case 45, 46
                lblMemo1.Text = gudt項目Data(C_移動先店舗).mstrMemo1
            Case 47, 48
                lblMemo1.Text = gudt項目Data(C_年月).mstrMemo1
            Case 49, 50
                lblMemo1.Text = gudt項目Data(C_伝票日付).mstrMemo1
            Case 51, 52
                lblMemo1.Text = gudt項目Data(C_入荷日付).mstrMemo1
            Case 53, 54
                lblMemo1.Text = gudt項目Data(C_発注日付).mstrMemo1
            Case 55, 56
                lblMemo1.Text = gudt項目Data(C_ダミー1).mstrMemo1
            Case 57, 58
                lblMemo1.Text = gudt項目Data(C_ダミー2).mstrMemo1
            Case 59, 60
                lblMemo1.Text = gudt項目Data(C_ダミー3).mstrMemo1
        End Select
    End Sub
#End Region

#Region "メーカー名Get"
    '********************************************************************************
    'Performance:メーカー名Get（テーブルから）
    'Parameter  :メーカーコード
    'Date 　　　:2008/04/01
    '********************************************************************************
#End Region
    ''' <summary>
    ''' Looks a maker code up by primary key. DataRowCollection.Find needs gdtbMaker to have a
    ''' one-column primary key, and the single-element array supplies that value. An unknown code
    ''' returns an empty string rather than Nothing, so callers can assign the result straight to a
    ''' label.
    ''' </summary>
    Private Function fncMaker_Nm_Get(ByVal intCd As Integer) As String
        Dim mObjAry(0) As Object    '主キー配列
        Dim dr As DataRow

        mObjAry(0) = intCd

        dr = gdtbMaker.Rows.Find(mObjAry)

        If dr Is Nothing Then
            Return ""
        Else
            Return dr.Item("NM").ToString
        End If

    End Function

#Region "メーカー：フォーカス離脱後"
    '*****************************************************************************
    'Performance:前落ちのチェックはREGMFになし、名称ロードのみ[サブルーチン呼出し]
    '           :ロスフォーカス制御
    'Parameter  :なし
    'Date 　　　:2008/04/01
#End Region
    Private Sub txtメーカーFrom_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtメーカーFrom.LostFocus
        Dim intCd As Integer

        ' mblnERR_On is the signal that the end of this handler turns into mblnChk_Cancel, so it
        ' must start False on every focus loss.
        mblnERR_On = False
        ' Records in the form-level mconCONTROL whichever control the form reports as active at
        ' the moment focus leaves this box.
        mconCONTROL = Me.ActiveControl

        ' When mintHomeFlag is 1, the saved code and name in mstrCd and mstrNm are put back
        ' without any lookup. The flag is then reset to 0, so this restore applies to one focus
        ' loss only.
        If mintHomeFlag = 1 Then
            txtメーカーFrom.Text = mstrCd
            lblメーカーNmFrom.Text = mstrNm
            mintHomeFlag = 0
        Else
            ' The empty Then branch skips every check when the previous handler left
            ' mblnChk_Cancel set, or when the text box itself reports an input error through
            ' NnsErrValue.
            If mblnChk_Cancel = True Or txtメーカーFrom.NnsErrValue = True Then
            Else
                ' An empty box is not accepted. It is refilled with the item's initial From value,
                ' focus is sent back to it, and the error flag makes the next handler skip its
                ' validation.
                If txtメーカーFrom.Text = vbNullString Then
                    ' The Long initial value reaches Text through the implicit conversion that
                    ' Option Strict Off allows.
                    txtメーカーFrom.Text = gudt項目Data(C_メーカー).mlngInitFrom

                    txtメーカーFrom.Focus()
                    mblnERR_On = True
                Else
                    ' Only the first 9 characters are converted, so the lookup key has at most
                    ' nine digits. For example, text "123" gives 123, and the label shows the
                    ' matching NM or nothing.
                    intCd = CInt(Mid(txtメーカーFrom.Text, 1, 9))

                    lblメーカーNmFrom.Text = fncMaker_Nm_Get(intCd)

                    ' A From value of exactly "0" keeps the label blank, even when the table has a
                    ' row with code 0.
                    If txtメーカーFrom.Text = "0" Then
                        lblメーカーNmFrom.Text = ""
                    End If
                End If
            End If
        End If

        ' mblnChk_Cancel is rebuilt from this handler alone. It ends True if this field raised an
        ' error or holds an input error, so the next LostFocus handler skips its checks once, and
        ' two fields that each call Focus() do not keep taking focus from each other.
        mblnChk_Cancel = False
        If mblnERR_On = True Then mblnChk_Cancel = True
        If txtメーカーFrom.NnsErrValue = True Then mblnChk_Cancel = True

    End Sub

#Region "メーカー：フォーカス離脱後"
    '*****************************************************************************
    'Performance:前落ちのチェックはREGMFになし、名称ロードのみ[サブルーチン呼出し]
    '           :ロスフォーカス制御
    'Parameter  :なし
    'Date 　　　:2008/04/01
    '前落ちチェック有り（初期値記載済）
#End Region
    ''' <summary>
    ''' Follows the From handler's flow using the initial To value. It then runs a range check
    ''' against the From box, and that check runs on every focus loss, including the restore path
    ''' and the skipped path.
    ''' </summary>
    Private Sub txtメーカーTo_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtメーカーTo.LostFocus
        Dim dblclasm_Cd As Integer
        Dim objCommDB As clsCommDB.mclsCommDB
        Dim blnRtn As Boolean

        mblnERR_On = False
        mconCONTROL = Me.ActiveControl

        ' The restore from mstrCd and mstrNm also bypasses the lookup here, but the range check
        ' below still runs on the restored value.
        If mintHomeFlag = 1 Then
            txtメーカーTo.Text = mstrCd
            lblメーカーNmTo.Text = mstrNm
            mintHomeFlag = 0
        Else
            If mblnChk_Cancel = True Or txtメーカーTo.NnsErrValue = True Then
            Else
                ' An empty To box is refilled with the item's initial To value and treated as an
                ' error, exactly as the From side does.
                If txtメーカーTo.Text = vbNullString Then
                    txtメーカーTo.Text = gudt項目Data(C_メーカー).mlngInitTo

                    txtメーカーTo.Focus()
                    mblnERR_On = True
                Else
                    ' Converts the first 9 characters the same way as the From side before the
                    ' name lookup.
                    dblclasm_Cd = CInt(Mid(txtメーカーTo.Text, 1, 9))

                    lblメーカーNmTo.Text = fncMaker_Nm_Get(dblclasm_Cd)

                    ' A To value of exactly "999999999" leaves the label blank, mirroring the "0"
                    ' case on the From side.
                    If txtメーカーTo.Text = "999999999" Then
                        lblメーカーNmTo.Text = ""
                    End If
                End If
            End If
        End If

        ' Or evaluates both IsNumeric calls. When either box is not numeric, no comparison is made
        ' and the panel message is left as it was.
        If Not IsNumeric(txtメーカーFrom.Text) Or Not IsNumeric(txtメーカーTo.Text) Then
            ' Text that is not a number is not compared.
        ElseIf CLng(txtメーカーFrom.Text) > CLng(txtメーカーTo.Text) Then
            ' Reached only when From is numerically greater than To. Comparing as Long matters:
            ' From "9" with To "10" passes because 9 < 10, whereas a string comparison would put
            ' "9" after "10". The message text is taken from gobjCommDB only if FncGET_MSG reports
            ' success; otherwise CntFP keeps its previous mcntFPstrMsg when cntsubFP_Disp(5) shows
            ' it.
            objCommDB = gobjCommDB
            blnRtn = objCommDB.FncGET_MSG(16, 16)
            If blnRtn = True Then
                CntFP.mcntFPstrMsg = objCommDB.mstrMsg_1
            End If
            CntFP.cntsubFP_Disp(5)
            ' Focus returns to the To box, and the error flag makes mblnChk_Cancel True below, so
            ' the handler of the control that was receiving focus skips its own checks.
            txtメーカーTo.Focus()
            mblnERR_On = True

            objCommDB = Nothing
        Else
            ' A forward or equal range lands here; From 100 with To 100 is accepted. The panel
            ' message is cleared and redrawn, which removes any message left from an earlier
            ' reversed range.
            CntFP.mcntFPstrMsg = ""
            CntFP.cntsubFP_Disp(5)
        End If

        mblnChk_Cancel = False
        If mblnERR_On = True Then mblnChk_Cancel = True
        If txtメーカーTo.NnsErrValue = True Then mblnChk_Cancel = True

    End Sub

#Region "メーカー：フォーカス離脱後"
    '*****************************************************************************
    'Performance:キーダウン制御
    'Parameter  :ARG1 - オブジェクト
    '           :ARG2 - イベント
    'Date 　　　:2008/03/27
#End Region
    ''' <summary>
    ''' With the item's copy flag on, pressing Return or Home in the From box copies its text into
    ''' the To box, so a single code becomes a one-value range. An empty box or "0" is not copied,
    ''' and the To box keeps its value.
    ''' </summary>
    Private Sub txtメーカーFrom_KeyDown(ByVal sender As Object, _
                                      ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtメーカーFrom.KeyDown

        '特殊処理[KeyDown]：ommitした場合の処理
        If gudt項目Data(C_メーカー).mintCopyFlag = C_FLG_ON Then
            If _
            e.KeyCode = System.Windows.Forms.Keys.Return Or _
            e.KeyCode = System.Windows.Forms.Keys.Home Then
                If txtメーカーFrom.Text = vbNullString Then
                    Exit Sub
                ElseIf txtメーカーFrom.Text = "0" Then
                    Exit Sub
                Else
                    txtメーカーTo.Text = txtメーカーFrom.Text
                End If
            End If
        End If

    End Sub

#Region "メーカー：フォーカス離脱後"
    '*****************************************************************************
    'Performance:ダブルクリック制御
    'Parameter  :ARG1 - オブジェクト
    '           :ARG2 - イベント
    'Date 　　　:2008/03/27
#End Region
    ''' <summary>
    ''' Both maker text boxes hand double-clicks to the shared subタグ処理 routine with no arguments, so
    ''' the routine cannot tell From from To by parameter.
    ''' </summary>
    Private Sub txtメーカーFrom_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtメーカーFrom.DoubleClick
        subタグ処理()
    End Sub

#Region " メーカー：コントロールのダブルクリック"
    '********************************************************************************
    'Performance:   ダブルクリック制御
    'Parameter  :   なし
    'Date 　　　:　 2008/03/27
    '********************************************************************************
#End Region
    ''' <summary>
    ''' The To box reacts to a double-click the same way as the From box.
    ''' </summary>
    Private Sub txtメーカーTo_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtメーカーTo.DoubleClick
        subタグ処理()
    End Sub

#Region "ラベルクリック：メーカー"
    '********************************************************************************
    'Summary  :   ラベルクリック
    'Parm     :   ARG1 - オブジェクト
    '            ARG2 - イベント
    'Returns  :   なし
    'Date     :   2009/12/18
    '********************************************************************************
#End Region
    ''' <summary>
    ''' Label clicks are ignored while the item's mintToTxtFlag is C_FLG_ON. Otherwise they go to
    ''' the same subタグ処理 routine as the double-clicks.
    ''' </summary>
    Private Sub lblメーカー_MouseClick(ByVal sender As Object, _
                                      ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblメーカー.MouseClick
        '終了日のみのに、ノークリック
        If gudt項目Data(C_メーカー).mintToTxtFlag = C_FLG_ON Then Exit Sub

        subタグ処理()
    End Sub

#Region "ドロップダウン：メーカーFrom"
    '******************************************************************************
    'Summary  : ドロップダウン
    'Date     : 2009/09/07
    '******************************************************************************
#End Region
    Private Sub cboメーカーFrom_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboメーカーFrom.DropDown
        ' While the list is open, the combo is moved to C_ComboBoxX_From and widened to
        ' C_ComboBoxWidth, placed six pixels below the item's row position mintPosY, with room for
        ' ten visible items.
        cboメーカーFrom.SetBounds(C_ComboBoxX_From, gudt項目Data(C_メーカー).mintPosY + 6, C_ComboBoxWidth, 20)
        cboメーカーFrom.MaxDropDownItems = 10
    End Sub
#Region "ドロップダウン：メーカーTo"
    '******************************************************************************
    'Summary  : ドロップダウン
    'Date     : 2009/09/07
    '******************************************************************************
#End Region
    Private Sub cboメーカーTo_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboメーカーTo.DropDown
        ' The To combo uses the same row offset and width but its own X constant, C_ComboBoxX_To.
        cboメーカーTo.SetBounds(C_ComboBoxX_To, gudt項目Data(C_メーカー).mintPosY + 6, C_ComboBoxWidth, 20)
        cboメーカーTo.MaxDropDownItems = 10
    End Sub
#Region "ドロップダウンクローズ：メーカーFrom"
    '******************************************************************************
    'Summary  : ドロップダウンの外を指定 ・Spaceキー
    'Date     : 2009/09/07
    '******************************************************************************
#End Region
    Private Sub cboメーカーFrom_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboメーカーFrom.DropDownClosed
        ' On close, the combo shrinks back to a 20 by 20 box at the _Min X position, and Refresh
        ' repaints it at that size.
        cboメーカーFrom.SetBounds(C_ComboBoxX_From_Min, gudt項目Data(C_メーカー).mintPosY + 6, 20, 20)
        cboメーカーFrom.Refresh()
        ' Closing the From list moves focus to the maker To text box, not back to the From box.
        txtメーカーTo.Focus()
    End Sub
#Region "ドロップダウンクローズ：メーカーTo"
    '******************************************************************************
    'Summary  : ドロップダウンの外を指定 ・Spaceキー
    'Date     : 2009/09/07
    '******************************************************************************
#End Region
    Private Sub cboメーカーTo_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboメーカーTo.DropDownClosed
        cboメーカーTo.SetBounds(C_ComboBoxX_To_Min, gudt項目Data(C_メーカー).mintPosY + 6, 20, 20)
        cboメーカーTo.Refresh()
        ' Closing the To list also leaves focus in the maker To text box.
        txtメーカーTo.Focus()
    End Sub
#Region "ドロップダウン：メーカーFrom"
    '******************************************************************************
    'Summary  : 値を選択時
    'Date     : 2009/09/07
    '******************************************************************************
#End Region
    Private Sub cboメーカーFrom_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboメーカーFrom.SelectionChangeCommitted
        Dim dr As DataRow
        ' SelectedIndex is used directly as a row index into gdtbMaker, so the combo's items must
        ' be in the same order as the table's rows.
        dr = gdtbMaker.Rows(cboメーカーFrom.SelectedIndex)
        ' The "###0" format writes the code with no leading zeros or group separators; for
        ' example, CD 42 becomes "42".
        txtメーカーFrom.Text = Format(CInt(dr.Item("CD")), "###0")
        lblメーカーNmFrom.Text = dr.Item("NM")
        ' Focus goes back to the text box, so its LostFocus handler validates the chosen code,
        ' like a typed one, when focus next leaves it.
        txtメーカーFrom.Focus()
    End Sub
#Region "ドロップダウン：メーカーTo"
    '******************************************************************************
    'Summary  : 値を選択時
    'Date     : 2009/09/07
    '******************************************************************************
#End Region
    Private Sub cboメーカーTo_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboメーカーTo.SelectionChangeCommitted
        Dim dr As DataRow
        dr = gdtbMaker.Rows(cboメーカーTo.SelectedIndex)
        ' Fills the To box and name label from the chosen row, with the same row-order requirement
        ' as the From combo.
        txtメーカーTo.Text = Format(CInt(dr.Item("CD")), "###0")
        lblメーカーNmTo.Text = dr.Item("NM")
        txtメーカーTo.Focus()
    End Sub

#Region "レジ番号名Get"
    '********************************************************************************
    'Performance:レジ番号名Get（テーブルから）
    'Parameter  :店舗コード,レジ番号コード
    'Date 　　　:2008/04/01
    '********************************************************************************
#End Region
    ''' <summary>
    ''' The key array order must match gdtbRegmf's two primary key columns, store first and register
    ''' second. With store 12 and register 3, the lookup is Find({12, 3}). A pair that is not found
    ''' returns an empty string.
    ''' </summary>
    Private Function fncRegmf_Nm_Get(ByVal intTenpo As Integer, ByVal intCd As Integer) As String
        Dim mObjAry(1) As Object    '主キー配列
        Dim dr As DataRow

        mObjAry(0) = intTenpo
        mObjAry(1) = intCd

        dr = gdtbRegmf.Rows.Find(mObjAry)

        If dr Is Nothing Then
            Return ""
        Else
            Return dr.Item("NM").ToString
        End If

    End Function

#Region "レジ番号：フォーカス離脱後"
    '*****************************************************************************
    'Performance:前落ちのチェックはREGMFになし、名称ロードのみ[サブルーチン呼出し]
    '           :ロスフォーカス制御
    'Parameter  :なし
    'Date 　　　:2008/04/01
#End Region
    Private Sub txtレジ番号From_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtレジ番号From.LostFocus
        Dim intCd As Integer
        Dim intRegmf_Cd As Integer

        mblnERR_On = False
        ' Shares the maker handlers' form-level flags and restore logic, so the same
        ' mblnChk_Cancel rule links this box to whatever field is validated next.
        mconCONTROL = Me.ActiveControl

        If mintHomeFlag = 1 Then
            txtレジ番号From.Text = mstrCd
            lblレジ番号NmFrom.Text = mstrNm
            mintHomeFlag = 0
        Else
            If mblnChk_Cancel = True Or txtレジ番号From.NnsErrValue = True Then
            Else
                If txtレジ番号From.Text = vbNullString Then
                    ' An empty box gets the register item's initial From value and is flagged as
                    ' an error before any store check.
                    txtレジ番号From.Text = gudt項目Data(C_レジ番号).mlngInitFrom

                    txtレジ番号From.Focus()
                    mblnERR_On = True
                Else
                    '反転項目チェック
                    '店舗コード、レジ番号コード
                    If gudt項目Data(C_店舗).mintFlag = C_FLG_ON Then
                        If gudt項目Data(C_店舗).mintToTxtFlag = C_FLG_ON Then
                            ' With a store To box in use, a name is shown only when store From and
                            ' store To hold the same text, because only then is there a single
                            ' store to look in. A store range such as 1 to 5 blanks the label.
                            If txt店舗From.Text = txt店舗To.Text Then
                                ' The store code is cut to C_LEN_CD_5 characters and the register
                                ' code to C_LEN_CD_4 characters before conversion, so both keys
                                ' stay within those lengths.
                                intCd = CInt(Mid(txt店舗From.Text, 1, C_LEN_CD_5))
                                intRegmf_Cd = CInt(Mid(txtレジ番号From.Text, 1, C_LEN_CD_4))
                                lblレジ番号NmFrom.Text = fncRegmf_Nm_Get(intCd, intRegmf_Cd)
                                If txtレジ番号From.Text = "0" Then
                                    lblレジ番号NmFrom.Text = ""
                                End If
                            Else
                                lblレジ番号NmFrom.Text = ""
                            End If
                        Else
                            ' Without a store To box, the store From value alone selects the store
                            ' for the lookup.
                            intCd = CInt(Mid(txt店舗From.Text, 1, C_LEN_CD_5))
                            intRegmf_Cd = CInt(Mid(txtレジ番号From.Text, 1, C_LEN_CD_4))
                            lblレジ番号NmFrom.Text = fncRegmf_Nm_Get(intCd, intRegmf_Cd)
                            If txtレジ番号From.Text = "0" Then
                                lblレジ番号NmFrom.Text = ""
                            End If
                        End If
                    End If
                End If
            End If
        End If

        mblnChk_Cancel = False
        If mblnERR_On = True Then mblnChk_Cancel = True
        If txtレジ番号From.NnsErrValue = True Then mblnChk_Cancel = True

    End Sub

#Region "レジ番号：フォーカス離脱後"
    '*****************************************************************************
    'Performance:前落ちのチェックはREGMFになし、名称ロードのみ[サブルーチン呼出し]
    '           :ロスフォーカス制御
    'Parameter  :なし
    'Date 　　　:2008/04/01
    '前落ちチェック有り（初期値記載済）
#End Region
    Private Sub txtレジ番号To_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtレジ番号To.LostFocus
        Dim intCd As Integer
        Dim intRegmf_Cd As Integer
        Dim objCommDB As clsCommDB.mclsCommDB
        Dim blnRtn As Boolean

        mblnERR_On = False
        mconCONTROL = Me.ActiveControl


        If mintHomeFlag = 1 Then
            txtレジ番号To.Text = mstrCd
            lblレジ番号NmTo.Text = mstrNm
            mintHomeFlag = 0
        Else
            If mblnChk_Cancel = True Or txtレジ番号To.NnsErrValue = True Then
            Else
                If txtレジ番号To.Text = vbNullString Then
                    ' An empty register To box gets the initial To value and is flagged as an
                    ' error, like the From side.
                    txtレジ番号To.Text = gudt項目Data(C_レジ番号).mlngInitTo

                    txtレジ番号To.Focus()
                    mblnERR_On = True
                Else
                    '反転項目チェック
                    '店舗コード、レジ番号コード
                    If gudt項目Data(C_店舗).mintFlag = C_FLG_ON Then
                        If gudt項目Data(C_店舗).mintToTxtFlag = C_FLG_ON Then
                            '店舗コード、レジ番号コードセットしてるので同じ店舗にしか表示しないのでOK
                            If txt店舗From.Text = txt店舗To.Text Then
                                intCd = CInt(Mid(txt店舗From.Text, 1, C_LEN_CD_5))
                                intRegmf_Cd = CInt(Mid(txtレジ番号To.Text, 1, C_LEN_CD_4))
                                lblレジ番号NmTo.Text = fncRegmf_Nm_Get(intCd, intRegmf_Cd)
                                ' The register To label is blanked only for the exact text "9999".
                                If txtレジ番号To.Text = "9999" Then
                                    lblレジ番号NmTo.Text = ""
                                End If
                            Else
                                lblレジ番号NmTo.Text = ""
                            End If
                        Else
                            intCd = CInt(Mid(txt店舗From.Text, 1, C_LEN_CD_5))
                            intRegmf_Cd = CInt(Mid(txtレジ番号To.Text, 1, C_LEN_CD_4))
                            lblレジ番号NmTo.Text = fncRegmf_Nm_Get(intCd, intRegmf_Cd)
                            If txtレジ番号To.Text = "9999" Then
                                lblレジ番号NmTo.Text = ""
                            End If
                        End If
                    End If

                End If
            End If
        End If

        ' Runs the same numeric range check as the maker To handler on the register boxes. Only
        ' the register codes are compared; the store boxes take no part.
        If Not IsNumeric(txtレジ番号From.Text) Or Not IsNumeric(txtレジ番号To.Text) Then
            ' Text that is not a number is not compared.
        ElseIf CLng(txtレジ番号From.Text) > CLng(txtレジ番号To.Text) Then
            objCommDB = gobjCommDB
            blnRtn = objCommDB.FncGET_MSG(16, 16)
            If blnRtn = True Then
                CntFP.mcntFPstrMsg = objCommDB.mstrMsg_1
            End If
            CntFP.cntsubFP_Disp(5)
            ' Returning focus here and setting the error flag has the same effect on the following
            ' handler as in the maker pair.
            txtレジ番号To.Focus()
            mblnERR_On = True

            objCommDB = Nothing
        Else
            CntFP.mcntFPstrMsg = ""
            CntFP.cntsubFP_Disp(5)
        End If

        mblnChk_Cancel = False
        If mblnERR_On = True Then mblnChk_Cancel = True
        If txtレジ番号To.NnsErrValue = True Then mblnChk_Cancel = True

    End Sub

#Region "レジ番号：フォーカス離脱後"
    '*****************************************************************************
    'Performance:キーダウン制御
    'Parameter  :ARG1 - オブジェクト
    '           :ARG2 - イベント
    'Date 　　　:2008/04/01
#End Region
    Private Sub txtレジ番号From_KeyDown(ByVal sender As Object, _
                                      ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtレジ番号From.KeyDown

        '特殊処理[KeyDown]：ommitした場合の処理
        If gudt項目Data(C_レジ番号).mintCopyFlag = C_FLG_ON Then
            If _
            e.KeyCode = System.Windows.Forms.Keys.Return Or _
            e.KeyCode = System.Windows.Forms.Keys.Home Then
                If txtレジ番号From.Text = vbNullString Then
                    Exit Sub
                ElseIf txtレジ番号From.Text = "0" Then
                    Exit Sub
                Else
                    txtレジ番号To.Text = txtレジ番号From.Text
                End If
            End If
        End If

    End Sub

#Region "レジ番号：フォーカス離脱後"
    '*****************************************************************************
    'Performance:ダブルクリック制御
    'Parameter  :ARG1 - オブジェクト
    '           :ARG2 - イベント
    'Date 　　　:2008/04/01
#End Region
    ''' <summary>
    ''' Register double-clicks go to the same subタグ処理 routine as the maker boxes.
    ''' </summary>
    Private Sub txtレジ番号From_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtレジ番号From.DoubleClick
        subタグ処理()
    End Sub

#Region " レジ番号：コントロールのダブルクリック"
    '********************************************************************************
    'Performance:   ダブルクリック制御
    'Parameter  :   なし
    'Date 　　　:　 2008/04/01
    '********************************************************************************
#End Region
    Private Sub txtレジ番号To_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtレジ番号To.DoubleClick
        subタグ処理()
    End Sub

#Region "ラベルクリック：レジ番号"
    '********************************************************************************
    'Summary  :   ラベルクリック
    'Parm     :   ARG1 - オブジェクト
    '            ARG2 - イベント
    'Returns  :   なし
    'Date     :   2009/12/18
    '********************************************************************************
#End Region
    ''' <summary>
    ''' Register label clicks are blocked by the register item's mintToTxtFlag, independently of the
    ''' maker item.
    ''' </summary>
    Private Sub lblレジ番号_MouseClick(ByVal sender As Object, _
                                     ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblレジ番号.MouseClick
        '終了日のみのに、ノークリック
        If gudt項目Data(C_レジ番号).mintToTxtFlag = C_FLG_ON Then Exit Sub

        subタグ処理()
    End Sub

#Region "ドロップダウン：レジ番号From"
    '******************************************************************************
    'Summary  : ドロップダウン
    'Date     : 2009/09/07
    '******************************************************************************
#End Region
    Private Sub cboレジ番号From_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboレジ番号From.DropDown
        ' Opens the register From list at the wide size, using the register item's row position.
        cboレジ番号From.SetBounds(C_ComboBoxX_From, gudt項目Data(C_レジ番号).mintPosY + 6, C_ComboBoxWidth, 20)
        cboレジ番号From.MaxDropDownItems = 10
    End Sub
#Region "ドロップダウン：レジ番号To"
    '******************************************************************************
    'Summary  : ドロップダウン
    'Date     : 2009/09/07
    '******************************************************************************
#End Region
    Private Sub cboレジ番号To_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboレジ番号To.DropDown
        cboレジ番号To.SetBounds(C_ComboBoxX_To, gudt項目Data(C_レジ番号).mintPosY + 6, C_ComboBoxWidth, 20)
        cboレジ番号To.MaxDropDownItems = 10
    End Sub
#Region "ドロップダウンクローズ：レジ番号From"
    '******************************************************************************
    'Summary  : ドロップダウンの外を指定 ・Spaceキー
    'Date     : 2009/09/07
    '******************************************************************************
#End Region
    Private Sub cboレジ番号From_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboレジ番号From.DropDownClosed
        cboレジ番号From.SetBounds(C_ComboBoxX_From_Min, gudt項目Data(C_レジ番号).mintPosY + 6, 20, 20)
        cboレジ番号From.Refresh()
        ' As with the maker lists, closing the register From list sends focus to the register To
        ' box.
        txtレジ番号To.Focus()
    End Sub
#Region "ドロップダウンクローズ：レジ番号To"
    '******************************************************************************
    'Summary  : ドロップダウンの外を指定 ・Spaceキー
    'Date     : 2009/09/07
    '******************************************************************************
#End Region
    Private Sub cboレジ番号To_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboレジ番号To.DropDownClosed
        cboレジ番号To.SetBounds(C_ComboBoxX_To_Min, gudt項目Data(C_レジ番号).mintPosY + 6, 20, 20)
        cboレジ番号To.Refresh()
        txtレジ番号To.Focus()
    End Sub
#Region "ドロップダウン：レジ番号From"
    '******************************************************************************
    'Summary  : 値を選択時
    'Date     : 2009/09/07
    '******************************************************************************
#End Region
    Private Sub cboレジ番号From_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboレジ番号From.SelectionChangeCommitted
        Dim dr As DataRow
        ' Indexes gdtbRegmf by the combo's SelectedIndex with no store filter, so the combo must
        ' list the table's rows in the same order.
        dr = gdtbRegmf.Rows(cboレジ番号From.SelectedIndex)
        txtレジ番号From.Text = Format(CInt(dr.Item("CD")), "###0")
        lblレジ番号NmFrom.Text = dr.Item("NM")
        txtレジ番号From.Focus()
    End Sub
#Region "ドロップダウン：レジ番号To"
    '******************************************************************************
    'Summary  : 値を選択時
    'Date     : 2009/09/07
    '******************************************************************************
#End Region
    Private Sub cboレジ番号To_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboレジ番号To.SelectionChangeCommitted
        Dim dr As DataRow
        dr = gdtbRegmf.Rows(cboレジ番号To.SelectedIndex)
        ' The register To combo writes the code and name the same way, without leading zeros.
        txtレジ番号To.Text = Format(CInt(dr.Item("CD")), "###0")
        lblレジ番号NmTo.Text = dr.Item("NM")
        txtレジ番号To.Focus()
    End Sub

#Region "仕入名Get"
    '********************************************************************************
    'Performance:仕入コード、仕入名Get（テーブルから）
    'Parameter  :仕入コード
    'Date 　　　:2008/04/01
    '********************************************************************************
#End Region
    ''' <summary>
    ''' Performs a single-column primary key lookup on gdtbSiire, returning an empty string for an
    ''' unknown supplier code.
    ''' </summary>
    Private Function fncSiire_Nm_Get(ByVal intCd As Integer) As String
        Dim mObjAry(0) As Object    '主キー配列
        Dim dr As DataRow

        mObjAry(0) = intCd

        dr = gdtbSiire.Rows.Find(mObjAry)

        If dr Is Nothing Then
            Return ""
        Else
            Return dr.Item("NM").ToString
        End If

    End Function

#Region "仕入：フォーカス離脱後"
    '*****************************************************************************
    'Performance:前落ちのチェックはSIIREになし、名称ロードのみ[サブルーチン呼出し]
    '           :ロスフォーカス制御
    'Parameter  :なし
    'Date 　　　:2008/04/01
#End Region
    Private Sub txt仕入From_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt仕入From.LostFocus
        Dim intCd As Integer

        mblnERR_On = False
        mconCONTROL = Me.ActiveControl

        If mintHomeFlag = 1 Then
            txt仕入From.Text = mstrCd
            lbl仕入NmFrom.Text = mstrNm
            mintHomeFlag = 0
        Else
            If mblnChk_Cancel = True Or txt仕入From.NnsErrValue = True Then
            Else
                If txt仕入From.Text = vbNullString Then
                    ' An empty supplier From box gets the supplier item's initial From value and
                    ' is flagged as an error.
                    txt仕入From.Text = gudt項目Data(C_仕入).mlngInitFrom

                    txt仕入From.Focus()
                    mblnERR_On = True
                Else
                    ' Supplier codes are cut to C_LEN_CD_6 characters before conversion. A text of
                    ' "0" then blanks the label below.
                    intCd = CInt(Mid(txt仕入From.Text, 1, C_LEN_CD_6))

                    lbl仕入NmFrom.Text = fncSiire_Nm_Get(intCd)

                    If txt仕入From.Text = "0" Then
                        lbl仕入NmFrom.Text = ""
                    End If
                End If
            End If
        End If

        mblnChk_Cancel = False
        If mblnERR_On = True Then mblnChk_Cancel = True
        If txt仕入From.NnsErrValue = True Then mblnChk_Cancel = True

    End Sub

#Region "仕入：フォーカス離脱後"
    '*****************************************************************************
    'Performance:前落ちのチェックはSIIREになし、名称ロードのみ[サブルーチン呼出し]
    '           :ロスフォーカス制御
    'Parameter  :なし
    'Date 　　　:2008/04/01
    '前落ちチェック有り（初期値記載済）
#End Region
    Private Sub txt仕入To_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt仕入To.LostFocus
        Dim intCd As Integer
        Dim objCommDB As clsCommDB.mclsCommDB
        Dim blnRtn As Boolean

        mblnERR_On = False
        mconCONTROL = Me.ActiveControl


        If mintHomeFlag = 1 Then
            txt仕入To.Text = mstrCd
            lbl仕入NmTo.Text = mstrNm
            mintHomeFlag = 0
        Else
            If mblnChk_Cancel = True Or txt仕入To.NnsErrValue = True Then
            Else
                If txt仕入To.Text = vbNullString Then
                    ' An empty supplier To box gets the initial To value and is flagged as an
                    ' error.
                    txt仕入To.Text = gudt項目Data(C_仕入).mlngInitTo

                    txt仕入To.Focus()
                    mblnERR_On = True
                Else
                    intCd = CInt(Mid(txt仕入To.Text, 1, C_LEN_CD_6))

                    lbl仕入NmTo.Text = fncSiire_Nm_Get(intCd)

                    ' The supplier To label is blanked for the exact text "999999".
                    If txt仕入To.Text = "999999" Then
                        lbl仕入NmTo.Text = ""
                    End If
                End If
            End If
        End If

        ' Runs the numeric range check for the supplier pair, with the same message, focus and
        ' flag handling as the maker To handler.
        If Not IsNumeric(txt仕入From.Text) Or Not IsNumeric(txt仕入To.Text) Then
            ' Text that is not a number is not compared.
        ElseIf CLng(txt仕入From.Text) > CLng(txt仕入To.Text) Then
            objCommDB = gobjCommDB
            blnRtn = objCommDB.FncGET_MSG(16, 16)
            If blnRtn = True Then
                CntFP.mcntFPstrMsg = objCommDB.mstrMsg_1
            End If
            CntFP.cntsubFP_Disp(5)
            txt仕入To.Focus()
            mblnERR_On = True

            objCommDB = Nothing
        Else
            CntFP.mcntFPstrMsg = ""
            CntFP.cntsubFP_Disp(5)
        End If

        mblnChk_Cancel = False
        If mblnERR_On = True Then mblnChk_Cancel = True
        If txt仕入To.NnsErrValue = True Then mblnChk_Cancel = True

    End Sub

#Region "仕入：フォーカス離脱後"
    '*****************************************************************************
    'Performance:キーダウン制御
    'Parameter  :ARG1 - オブジェクト
    '           :ARG2 - イベント
    'Date 　　　:2008/04/01
#End Region
    Private Sub txt仕入From_KeyDown(ByVal sender As Object, _
                                      ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt仕入From.KeyDown

        '特殊処理[KeyDown]：ommitした場合の処理
        If gudt項目Data(C_仕入).mintCopyFlag = C_FLG_ON Then
            If _
            e.KeyCode = System.Windows.Forms.Keys.Return Or _
            e.KeyCode = System.Windows.Forms.Keys.Home Then
                If txt仕入From.Text = vbNullString Then
                    Exit Sub
                ElseIf txt仕入From.Text = "0" Then
                    Exit Sub
                Else
                    txt仕入To.Text = txt仕入From.Text
                End If
            End If
        End If

    End Sub

#Region "仕入：フォーカス離脱後"
    '*****************************************************************************
    'Performance:ダブルクリック制御
    'Parameter  :ARG1 - オブジェクト
    '           :ARG2 - イベント
    'Date 　　　:2008/04/01
#End Region
    ''' <summary>
    ''' Supplier double-clicks on either box go to the shared subタグ処理 routine.
    ''' </summary>
    Private Sub txt仕入From_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt仕入From.DoubleClick
        subタグ処理()
    End Sub

#Region " 仕入：コントロールのダブルクリック"
    '********************************************************************************
    'Performance:   ダブルクリック制御
    'Parameter  :   なし
    'Date 　　　:　 2008/04/01
    '********************************************************************************
#End Region
    Private Sub txt仕入To_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt仕入To.DoubleClick
        subタグ処理()
    End Sub

#Region "ラベルクリック：仕入"
    '********************************************************************************
    'Summary  :   ラベルクリック
    'Parm     :   ARG1 - オブジェクト
    '            ARG2 - イベント
    'Returns  :   なし
    'Date     :   2009/12/18
    '********************************************************************************
#End Region
    Private Sub lbl仕入_MouseClick(ByVal sender As Object, _
                                   ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbl仕入.MouseClick

        '終了日のみのに、ノークリック
        If gudt項目Data(C_仕入).mintToTxtFlag = C_FLG_ON Then Exit Sub

        subタグ処理()
    End Sub

#Region "ドロップダウン：仕入先"
    '******************************************************************************
    'Summary  : ドロップダウン
    'Date     : 2009/09/07
    '******************************************************************************
#End Region
    Private Sub cbo仕入From_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo仕入From.DropDown
        ' Opens the supplier From list at the wide size, using the supplier item's row position
        ' plus six pixels, with room for ten visible items.
        cbo仕入From.SetBounds(C_ComboBoxX_From, gudt項目Data(C_仕入).mintPosY + 6, C_ComboBoxWidth, 20)
        cbo仕入From.MaxDropDownItems = 10
    End Sub
End Class
