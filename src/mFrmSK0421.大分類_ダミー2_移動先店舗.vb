' Handles the From and To range inputs for the large category, the second placeholder item and the
' destination store on this form. Each LostFocus handler fills an empty box with the item's
' initial value, and the large-category and store handlers also look up the name for an entered
' code. The To handlers check that From is not greater than To and show the result in message slot
' 5 of the function panel CntFP. mblnERR_On marks a failure in the running handler, and
' mblnChk_Cancel, set at the end of each handler, makes the next LostFocus skip its checks, so the
' forced refocus does not validate a second time. Each combo box widens while its list is open and
' writes the chosen code and name back into the text box and label, and KeyDown copies From into
' To when the item's copy flag is 1.
Imports SK0421.ModSK0421_Main
Partial Public Class mFrmSK0421
    Inherits System.Windows.Forms.Form

    'Wait20141127 仕入モニター(改)↓
    'Wait20141127 仕入モニター(改)↑

    Structure XmlData   'レポート見出しタイトル変数

        Dim Xml名称 As String
        Dim Xmlタイトル As String
        Dim Xml日付 As String
        Dim Xml時間 As String
        Dim Xml店舗 As String
        Dim Xml大分類 As String
        Dim Xml分類 As String
        Dim Xml部門 As String
        Dim Xml仕入 As String
        Dim Xmlメーカー As String
        Dim Xmlクラス As String
        Dim Xml商品 As String
        Dim Xml担当 As String
        Dim Xml顧客 As String
        Dim Xml客層 As String
        Dim Xml酒級 As String
        Dim Xmlレジ番号 As String
        Dim Xml棚番号 As String
        Dim Xml端末番号 As String
        Dim Xml区分 As String
        Dim Xml振替区分 As String
        Dim Xml伝票番号 As String
        Dim Xml特売 As String
        Dim Xml委託 As String
        Dim Xml移動先店舗 As String
        Dim Xml年月 As String
        Dim Xml伝票日付 As String
        Dim Xml入荷日付 As String
        Dim Xml発注日付 As String
        Dim Xmlダミー1 As String
        Dim Xmlダミー2 As String
        Dim Xmlダミー3 As String
        Dim Xml帳票ヘッダー As String
        Dim Xmlラジオボタン1 As String
        Dim Xmlラジオボタン2 As String
        Dim Xmlプリンター As String

    End Structure

    ''' <summary>
    ''' WithEvents is what lets the Handles clauses below attach LostFocus, KeyDown and DoubleClick
    ''' handlers to these NnsTextBox fields.
    ''' </summary>
    Private WithEvents txt移動先店舗From As NnsTextBox.NnsTextBox
    Private WithEvents txtダミー2From As NnsTextBox.NnsTextBox
    Private WithEvents txt移動先店舗To As NnsTextBox.NnsTextBox
    Private WithEvents txtダミー2To As NnsTextBox.NnsTextBox

    'Wait20141127 仕入モニター(改)↓
    'Wait20141127 仕入モニター(改)↑

#Region "大分類"

    '大分類----------------------------------------
    Private Sub txt大分類To_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt大分類To.LostFocus

        ' Runs when the large-category To box loses focus. It fills in or names the code, then
        ' compares From and To after whichever branch ran, so slot 5 is refreshed even after a
        ' cancel or when the box shows an input error.
        Dim objCommDB As clsCommDB.mclsCommDB
        Dim intTo As Integer

        'フラグ
        mblnERR_On = False

        'コンロント変数の中に現在アクティブなコントロールを格納する
        mconCONTROL = Me.ActiveControl

        'Wait20141127 仕入モニター(改)↓
        If mintHomeFlag = 1 Then
            ' When mintHomeFlag is 1, the code and name already held in mstrCd and mstrNm are
            ' copied in without any check. The flag is then cleared, so only this one LostFocus
            ' uses them.
            txt大分類To.Text = mstrCd
            lbl大分類NmTo.Text = mstrNm
            mintHomeFlag = 0
            'Wait20141127 仕入モニター(改)↑
        ElseIf mblnChk_Cancel = True Or Me.txt大分類To.NnsErrValue = True Then
            'キャンセルキー押下の場合なにもしない
            'エラー表示している場合、帳票フォーカス制御が可能なのでフォーカス等の制御は行わなくてよい
        Else

            ' An empty box gets mlngInitTo, focus is pulled back and mblnERR_On is set. The range
            ' check below then compares From against that default.
            If Me.txt大分類To.Text = vbNullString Then
                '未入力の場合、初期値を表示
                Me.txt大分類To.Text = gudt項目Data(C_大分).mlngInitTo
                Me.txt大分類To.Focus()
                mblnERR_On = True
            Else
                '大分類マスタ存在チェック
                intTo = CInt((Mid(txt大分類To.Text, 1, 4)))
                ' intTo is taken from the first four characters only, so "0123" gives 123. CInt
                ' raises an exception for text that is not a number.
                Me.lbl大分類NmTo.Text = fncDbnri_Nm_Get(intTo)
                ' Only the exact text "9999" blanks the label after the lookup; "09999" does not
                ' match.
                If Me.txt大分類To.Text = "9999" Then Me.lbl大分類NmTo.Text = ""
            End If
        End If

        '大小チェック
        If Not IsNumeric(Me.txt大分類From.Text) Or Not IsNumeric(Me.txt大分類To.Text) Then
            ' Text that is not a number is not compared.
        ElseIf CLng(Me.txt大分類From.Text) > CLng(Me.txt大分類To.Text) Then

            ' Runs when both texts are numbers and From is greater than To, for example From "20"
            ' and To "5". Message 16,16 is fetched through gobjCommDB, shown in slot 5, and focus
            ' goes back to To.
            objCommDB = gobjCommDB

            ' If FncGET_MSG returns False, the earlier mcntFPstrMsg text stays and is redrawn in
            ' slot 5.
            If objCommDB.FncGET_MSG(16, 16) Then
                CntFP.mcntFPstrMsg = objCommDB.mstrMsg_1
            End If
            CntFP.cntsubFP_Disp(5)

            'フォーカス制御処理へ設定
            Me.txt大分類To.Focus()
            mblnERR_On = True

            objCommDB = Nothing

        Else

            ' A valid pair, or one that cannot be compared, clears slot 5 and so removes an
            ' earlier range message.
            CntFP.mcntFPstrMsg = ""
            CntFP.cntsubFP_Disp(5)

        End If

        'フラグＯＦＦ
        mblnChk_Cancel = False
        'フォーカス制御エラーの場合
        If mblnERR_On = True Then
            ' mblnChk_Cancel is first reset and then raised again on error. The LostFocus fired by
            ' the next focus move therefore skips its checks once, and a clean pass leaves the
            ' flag False.
            mblnChk_Cancel = True
        End If
        'Mod更新中チェック  中でエラーの場合
        If txt大分類To.NnsErrValue = True Then
            ' An input error reported by the NnsTextBox itself also raises the flag, even when no
            ' check here failed.
            mblnChk_Cancel = True
        End If


    End Sub

    Private Sub txt大分類From_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt大分類From.KeyDown

        ' With the copy flag at 1, Enter or Home copies the From text to To, so From "12" sets To
        ' to "12". An empty From or "0" leaves To as it was.
        If gudt項目Data(C_大分).mintCopyFlag = 1 Then
            'EnterもしくはHomeキーの場合
            If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Home Then
                '画面に入力された項目を内部変数へ格納
                '未入力はないものとする
                If Me.txt大分類From.Text = vbNullString Then
                    '値なし
                    '「到」に移す
                ElseIf Me.txt大分類From.Text = "0" Then
                    '値なし
                    '「到」に移す
                Else
                    Me.txt大分類To.Text = Me.txt大分類From.Text
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Double-clicking either box calls the same subタグ処理 as the label click below.
    ''' </summary>
    Private Sub txt大分類From_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt大分類From.DoubleClick
        Call subタグ処理()
    End Sub

    Private Sub txt大分類To_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt大分類To.DoubleClick
        Call subタグ処理()
    End Sub

    Private Sub lbl大分類_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbl大分類.MouseClick
        ' A label click does nothing when mintToTxtFlag is 1 for this item; the text-box
        ' double-clicks have no such check.
        If gudt項目Data(C_大分).mintToTxtFlag = 1 Then Exit Sub
        Call subタグ処理()
    End Sub

    '''------------------------------------------------------------------------
    '''  <summary>
    '''    項目 開始コンボ DropDown イベント処理
    '''  </summary>
    '''------------------------------------------------------------------------
    Private Sub cbo大分類From_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo大分類From.DropDown
        ' While the list is open, the combo is widened to C_ComboBoxWidth on the item's row, at
        ' mintPosY + 6, and shows up to ten entries.
        Me.cbo大分類From.SetBounds(C_ComboBoxX_From, gudt項目Data(C_大分).mintPosY + 6, C_ComboBoxWidth, 20)
        Me.cbo大分類From.MaxDropDownItems = 10
    End Sub

    '''------------------------------------------------------------------------
    '''  <summary>
    '''    項目 到コンボ DropDown イベント処理
    '''  </summary>
    '''------------------------------------------------------------------------
    Private Sub cbo大分類To_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo大分類To.DropDown
        ' The To combo is widened the same way, anchored at C_ComboBoxX_To.
        Me.cbo大分類To.SetBounds(C_ComboBoxX_To, gudt項目Data(C_大分).mintPosY + 6, C_ComboBoxWidth, 20)
        Me.cbo大分類To.MaxDropDownItems = 10
    End Sub

    '''------------------------------------------------------------------------
    '''  <summary>
    '''    項目 開始コンボ DropDownClosed イベント処理
    '''  </summary>
    '''------------------------------------------------------------------------
    Private Sub cbo大分類From_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo大分類From.DropDownClosed
        ' On close, the combo shrinks back to a 20 by 20 button at C_ComboBoxX_From_Min.
        Me.cbo大分類From.SetBounds(C_ComboBoxX_From_Min, gudt項目Data(C_大分).mintPosY + 6, 20, 20)
        Me.cbo大分類From.Refresh()
        ' Focus goes to the To box here, not the From box.
        Me.txt大分類To.Focus()
    End Sub

    '''------------------------------------------------------------------------
    '''  <summary>
    '''    項目 到コンボ DropDownClosed イベント処理
    '''  </summary>
    '''------------------------------------------------------------------------
    Private Sub cbo大分類To_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo大分類To.DropDownClosed
        ' The To combo shrinks back to its small button at C_ComboBoxX_To_Min and also sends focus
        ' to the To box.
        Me.cbo大分類To.SetBounds(C_ComboBoxX_To_Min, gudt項目Data(C_大分).mintPosY + 6, 20, 20)
        Me.cbo大分類To.Refresh()
        Me.txt大分類To.Focus()
    End Sub

    '''------------------------------------------------------------------------
    '''  <summary>
    '''    項目 開始コンボ SelectionChangeCommitted イベント処理
    '''  </summary>
    '''------------------------------------------------------------------------
    Private Sub cbo大分類From_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo大分類From.SelectionChangeCommitted
        Dim datRowData As DataRow

        ' SelectedIndex is used directly as a row index into gdtbDbnri, so the combo items must be
        ' in the same order as the table rows.
        datRowData = gdtbDbnri.Rows(cbo大分類From.SelectedIndex)
        ' CD is shown with the format "###0", so code 7 becomes "7" without leading zeros, and the
        ' NM column fills the name label.
        Me.txt大分類From.Text = Format(CInt(datRowData.Item("CD")), "###0")
        Me.lbl大分類NmFrom.Text = CStr(datRowData.Item("NM"))
        Me.txt大分類From.Focus()

    End Sub

    '''------------------------------------------------------------------------
    '''  <summary>
    '''    項目 到コンボ SelectionChangeCommitted イベント処理
    '''  </summary>
    '''------------------------------------------------------------------------
    Private Sub cbo大分類To_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo大分類To.SelectionChangeCommitted
        Dim datRowData As DataRow

        ' The To side looks up its row by index in the same way.
        datRowData = gdtbDbnri.Rows(cbo大分類To.SelectedIndex)
        Me.txt大分類To.Text = Format(CInt(datRowData.Item("CD")), "###0")
        Me.lbl大分類NmTo.Text = CStr(datRowData.Item("NM"))
        Me.txt大分類To.Focus()

    End Sub

    'ダミー2----------------------------------------
    Private Sub txtダミー2From_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtダミー2From.LostFocus
        'フラグ
        mblnERR_On = False

        'コンロント変数の中に現在アクティブなコントロールを格納する
        mconCONTROL = Me.ActiveControl

        ' This handler looks up no name. Only an empty box is handled, by filling in mlngInitFrom,
        ' holding focus and setting mblnERR_On.
        If mblnChk_Cancel = True Or Me.txtダミー2From.NnsErrValue = True Then
            'キャンセルキー押下の場合なにもしない
            'エラー表示している場合、帳票フォーカス制御が可能なのでフォーカス等の制御は行わなくてよい
        Else

            If Me.txtダミー2From.Text = vbNullString Then
                '未入力の場合、初期値を表示
                Me.txtダミー2From.Text = CStr(gudt項目Data(C_ダミー2).mlngInitFrom)
                Me.txtダミー2From.Focus()
                mblnERR_On = True
            End If

        End If

        'フラグＯＦＦ
        mblnChk_Cancel = False
        'フォーカス制御エラーの場合
        If mblnERR_On = True Then
            mblnChk_Cancel = True
        End If
        'Mod更新中チェック  中でエラーの場合
        If txtダミー2From.NnsErrValue = True Then
            mblnChk_Cancel = True
        End If

    End Sub

    Private Sub txtダミー2To_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtダミー2To.LostFocus
        ' Unlike the large-category To handler, the From/To comparison here sits inside the else
        ' branch. A cancel or a box error therefore skips both the default fill and the slot 5
        ' update.
        Dim objCommDB As clsCommDB.mclsCommDB

        'フラグ
        mblnERR_On = False

        'コンロント変数の中に現在アクティブなコントロールを格納する
        mconCONTROL = Me.ActiveControl

        If mblnChk_Cancel = True Or Me.txtダミー2To.NnsErrValue = True Then
            'キャンセルキー押下の場合なにもしない
            'エラー表示している場合、帳票フォーカス制御が可能なのでフォーカス等の制御は行わなくてよい
        Else

            ' The default is written before the comparison, so an empty To is compared as
            ' mlngInitTo.
            If Me.txtダミー2To.Text = vbNullString Then
                '未入力の場合、初期値を表示
                Me.txtダミー2To.Text = CStr(gudt項目Data(C_ダミー2).mlngInitTo)
                Me.txtダミー2To.Focus()
                mblnERR_On = True
            End If

            '大小チェック
            If Not IsNumeric(Me.txtダミー2From.Text) Or Not IsNumeric(Me.txtダミー2To.Text) Then
                ' Text that is not a number is not compared.
            ElseIf CLng(Me.txtダミー2From.Text) > CLng(Me.txtダミー2To.Text) Then

                ' On failure, as for the large category, message 16,16 goes to slot 5, focus
                ' returns to To, and mblnERR_On makes the next LostFocus skip.
                objCommDB = gobjCommDB

                If objCommDB.FncGET_MSG(16, 16) Then
                    CntFP.mcntFPstrMsg = objCommDB.mstrMsg_1
                End If
                CntFP.cntsubFP_Disp(5)

                'フォーカス制御処理へ設定
                Me.txtダミー2To.Focus()
                mblnERR_On = True

                objCommDB = Nothing

            Else
                CntFP.mcntFPstrMsg = ""
                CntFP.cntsubFP_Disp(5)

            End If
        End If

        'フラグＯＦＦ
        mblnChk_Cancel = False
        'フォーカス制御エラーの場合
        If mblnERR_On = True Then
            mblnChk_Cancel = True
        End If
        'Mod更新中チェック  中でエラーの場合
        If txtダミー2To.NnsErrValue = True Then
            mblnChk_Cancel = True
        End If

    End Sub

    ''' <summary>
    ''' For this item only Enter triggers the copy; Home does not, unlike the other two items.
    ''' </summary>
    Private Sub txtダミー2From_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtダミー2From.KeyDown

        If gudt項目Data(C_ダミー2).mintCopyFlag = 1 Then
            'Enterキーの場合
            If e.KeyCode = Keys.Return Then
                '画面に入力された項目を内部変数へ格納
                '未入力はないものとする
                If Me.txtダミー2From.Text = vbNullString Then
                    '値なし
                    '「到」に移す
                ElseIf Me.txtダミー2From.Text = "0" Then
                    '値なし
                    '「到」に移す
                Else
                    Me.txtダミー2To.Text = Me.txtダミー2From.Text
                End If
            End If
        End If

    End Sub

    '移動先店舗----------------------------------------
    Private Sub txt移動先店舗From_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt移動先店舗From.LostFocus
        ' Store codes are read from the first five characters and named through fncTenpo_Nm_Get.
        ' The mintHomeFlag path takes mstrCd and mstrNm as they are.
        Dim intFrom As Integer

        'フラグ
        mblnERR_On = False

        'コンロント変数の中に現在アクティブなコントロールを格納する
        mconCONTROL = Me.ActiveControl


        'Wait20141127 仕入モニター（改）↓
        If mintHomeFlag = 1 Then
            txt移動先店舗From.Text = mstrCd
            lbl移動先店舗NmFrom.Text = mstrNm
            mintHomeFlag = 0
            'Wait20141127 仕入モニター（改）↑
        ElseIf mblnChk_Cancel = True Or Me.txt移動先店舗From.NnsErrValue = True Then
            'キャンセルキー押下の場合なにもしない
            'エラー表示している場合、帳票フォーカス制御が可能なのでフォーカス等の制御は行わなくてよい
        Else

            If Me.txt移動先店舗From.Text = vbNullString Then
                '未入力の場合、初期値を表示
                Me.txt移動先店舗From.Text = gudt項目Data(C_移動先店舗).mlngInitFrom
                ' An empty box gets mlngInitFrom and keeps focus, so the user sees the default
                ' before moving on.
                Me.txt移動先店舗From.Focus()
                mblnERR_On = True
            Else
                '店舗マスタチェック
                intFrom = CInt(Mid(txt移動先店舗From.Text, 1, 5))
                ' For example, "00012" gives 12 before the lookup.
                lbl移動先店舗NmFrom.Text = fncTenpo_Nm_Get(intFrom)
                ' Text "0" blanks the name after the lookup; it is also the value the KeyDown copy
                ' refuses to move into To.
                If Me.txt移動先店舗From.Text = "0" Then
                    lbl移動先店舗NmFrom.Text = ""
                End If
            End If

        End If

        'フラグＯＦＦ
        mblnChk_Cancel = False

        'フォーカス制御エラーの場合
        If mblnERR_On = True Then
            mblnChk_Cancel = True
        End If
        'Mod更新中チェック  中でエラーの場合
        If txt移動先店舗From.NnsErrValue = True Then
            mblnChk_Cancel = True
        End If

    End Sub

    Private Sub txt移動先店舗To_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt移動先店舗To.LostFocus
        ' As in the large-category To handler, the range check sits outside the cancel branch, so
        ' slot 5 is updated on every LostFocus of this box.
        Dim objCommDB As clsCommDB.mclsCommDB
        Dim intTo As Integer

        'フラグ
        mblnERR_On = False

        'コンロント変数の中に現在アクティブなコントロールを格納する
        mconCONTROL = Me.ActiveControl

        'Wait20141127 仕入モニター(改)↓
        If mintHomeFlag = 1 Then
            txt移動先店舗To.Text = mstrCd
            lbl移動先店舗NmTo.Text = mstrNm
            mintHomeFlag = 0
            'Wait20141127 仕入モニター(改)↑
        ElseIf mblnChk_Cancel = True Or Me.txt移動先店舗To.NnsErrValue = True Then
            'キャンセルキー押下の場合なにもしない
            'エラー表示している場合、帳票フォーカス制御が可能なのでフォーカス等の制御は行わなくてよい
        Else

            If Me.txt移動先店舗To.Text = vbNullString Then
                '未入力の場合、初期値を表示
                Me.txt移動先店舗To.Text = gudt項目Data(C_移動先店舗).mlngInitTo
                Me.txt移動先店舗To.Focus()
                mblnERR_On = True
            Else
                '店舗マスタチェック
                intTo = CInt(Mid(txt移動先店舗To.Text, 1, 5))
                lbl移動先店舗NmTo.Text = fncTenpo_Nm_Get(intTo)
                ' "99999" blanks the name here, as "9999" does for the large category.
                If Me.txt移動先店舗To.Text = "99999" Then lbl移動先店舗NmTo.Text = ""
            End If
        End If

        '大小チェック
        If Not IsNumeric(Me.txt移動先店舗From.Text) Or Not IsNumeric(Me.txt移動先店舗To.Text) Then
            ' Text that is not a number is not compared.
        ElseIf CLng(Me.txt移動先店舗From.Text) > CLng(Me.txt移動先店舗To.Text) Then

            ' For example, From 300 and To 120 fails: the message appears, focus returns to To,
            ' and the flags make the next LostFocus skip.
            objCommDB = gobjCommDB

            If objCommDB.FncGET_MSG(16, 16) Then
                CntFP.mcntFPstrMsg = objCommDB.mstrMsg_1
            End If
            CntFP.cntsubFP_Disp(5)

            'フォーカス制御処理へ設定
            Me.txt移動先店舗To.Focus()
            mblnERR_On = True

            objCommDB = Nothing

        Else
            ' A pair in order, or one that is not numeric, clears any range message left in slot
            ' 5.
            CntFP.mcntFPstrMsg = ""
            CntFP.cntsubFP_Disp(5)
        End If

        'フラグＯＦＦ
        mblnChk_Cancel = False
        'フォーカス制御エラーの場合
        If mblnERR_On = True Then
            mblnChk_Cancel = True
        End If
        'Mod更新中チェック  中でエラーの場合
        If txt移動先店舗To.NnsErrValue = True Then
            mblnChk_Cancel = True
        End If

    End Sub

    Private Sub txt移動先店舗From_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt移動先店舗From.KeyDown

        ' With the copy flag at 1, Enter or Home copies the store code to To unless From is empty
        ' or "0".
        If gudt項目Data(C_移動先店舗).mintCopyFlag = 1 Then
            'EnterもしくはHomeキーの場合
            If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Home Then
                '画面に入力された項目を内部変数へ格納
                '未入力はないものとする
                If Me.txt移動先店舗From.Text = vbNullString Then
                    '値なし
                    '「到」に移す
                ElseIf Me.txt移動先店舗From.Text = "0" Then
                    '値なし
                    '「到」に移す
                Else
                    Me.txt移動先店舗To.Text = Me.txt移動先店舗From.Text
                End If
            End If
        End If

    End Sub

    Private Sub txt移動先店舗From_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt移動先店舗From.DoubleClick
        Call subタグ処理()
    End Sub

    Private Sub txt移動先店舗To_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt移動先店舗To.DoubleClick
        Call subタグ処理()
    End Sub

    Private Sub lbl移動先店舗_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbl移動先店舗.MouseClick
        ' The label click is ignored when this item's mintToTxtFlag is 1.
        If gudt項目Data(C_移動先店舗).mintToTxtFlag = 1 Then Exit Sub
        Call subタグ処理()
    End Sub

    '''------------------------------------------------------------------------
    '''  <summary>
    '''    項目 開始コンボ DropDown イベント処理
    '''  </summary>
    '''------------------------------------------------------------------------
    Private Sub cbo移動先店舗From_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo移動先店舗From.DropDown
        ' The store combo opens wide on its row at mintPosY + 6 with ten visible entries, using
        ' the same layout constants as the large category.
        Me.cbo移動先店舗From.SetBounds(C_ComboBoxX_From, gudt項目Data(C_移動先店舗).mintPosY + 6, C_ComboBoxWidth, 20)
        Me.cbo移動先店舗From.MaxDropDownItems = 10
    End Sub

    '''------------------------------------------------------------------------
    '''  <summary>
    '''    項目 到コンボ DropDown イベント処理
    '''  </summary>
    '''------------------------------------------------------------------------
    Private Sub cbo移動先店舗To_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo移動先店舗To.DropDown
        Me.cbo移動先店舗To.SetBounds(C_ComboBoxX_To, gudt項目Data(C_移動先店舗).mintPosY + 6, C_ComboBoxWidth, 20)
        Me.cbo移動先店舗To.MaxDropDownItems = 10
    End Sub

    '''------------------------------------------------------------------------
    '''  <summary>
    '''    項目 開始コンボ DropDownClosed イベント処理
    '''  </summary>
    '''------------------------------------------------------------------------
    Private Sub cbo移動先店舗From_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo移動先店舗From.DropDownClosed
        Me.cbo移動先店舗From.SetBounds(C_ComboBoxX_From_Min, gudt項目Data(C_移動先店舗).mintPosY + 6, 20, 20)
        Me.cbo移動先店舗From.Refresh()
        ' After the list closes, focus goes to the To box.
        Me.txt移動先店舗To.Focus()
    End Sub

    '''------------------------------------------------------------------------
    '''  <summary>
    '''    項目 到コンボ DropDownClosed イベント処理
    '''  </summary>
    '''------------------------------------------------------------------------
    Private Sub cbo移動先店舗To_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo移動先店舗To.DropDownClosed
        Me.cbo移動先店舗To.SetBounds(C_ComboBoxX_To_Min, gudt項目Data(C_移動先店舗).mintPosY + 6, 20, 20)
        Me.cbo移動先店舗To.Refresh()
        Me.txt移動先店舗To.Focus()
    End Sub

    '''------------------------------------------------------------------------
    '''  <summary>
    '''    項目 開始コンボ SelectionChangeCommitted イベント処理
    '''  </summary>
    '''------------------------------------------------------------------------
    Private Sub cbo移動先店舗From_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo移動先店舗From.SelectionChangeCommitted
        Dim datRowData As DataRow

        ' Rows come from gdtbTenpo by the combo index, so the item order must match the table.
        datRowData = gdtbTenpo.Rows(cbo移動先店舗From.SelectedIndex)
        ' The format "####0" turns, for example, code 5 into "5" without leading zeros.
        Me.txt移動先店舗From.Text = Format(CInt(datRowData.Item("CD")), "####0")
        Me.lbl移動先店舗NmFrom.Text = CStr(datRowData.Item("NM"))

        Me.txt移動先店舗From.Focus()

    End Sub

    '''------------------------------------------------------------------------
    '''  <summary>
    '''    項目 到コンボ SelectionChangeCommitted イベント処理
    '''  </summary>
    '''------------------------------------------------------------------------
    Private Sub cbo移動先店舗To_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo移動先店舗To.SelectionChangeCommitted
        Dim datRowData As DataRow

        ' The To side reads its row from gdtbTenpo by index and formats it the same way.
        datRowData = gdtbTenpo.Rows(cbo移動先店舗To.SelectedIndex)
        Me.txt移動先店舗To.Text = Format(CInt(datRowData.Item("CD")), "####0")
        Me.lbl移動先店舗NmTo.Text = CStr(datRowData.Item("NM"))

        Me.txt移動先店舗To.Focus()

    End Sub

#End Region

End Class
