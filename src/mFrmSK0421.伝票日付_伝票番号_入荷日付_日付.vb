' Input handlers for a search-condition form with paired From/To fields for slip date, slip
' number, arrival date, a general date and a classification code, plus the supplier drop-downs.
' Every LostFocus handler follows the same protocol: it clears mblnERR_On, records the newly
' active control in mconCONTROL, and skips its own checks when mblnChk_Cancel is already set or
' the control reports NnsErrValue. On a blank entry it fills in a default, pulls focus back and
' marks an error, then rewrites mblnChk_Cancel so that the next LostFocus handler to run knows
' whether to stand down. Per-field settings come from gudt項目Data: mintCopyFlag turns on copying
' From into To, and mintToTxtFlag turns off the label-click calendar. Double-clicks and label
' clicks load a MonthCalendar control (mclMCalenderFrom or mclMCalenderTo), call subタグ処理 and move
' focus to that calendar.
Option Explicit On 
Option Strict On

Imports System.Data.OracleClient

Partial Public Class mFrmSK0421
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents so that the Handles clauses below can bind the LostFocus, KeyDown and
    ''' DoubleClick handlers of these four date boxes.
    ''' </summary>
    Private WithEvents txt伝票日付From As NnsTextBox.NnsTextBox
    Private WithEvents txt入荷日付From As NnsTextBox.NnsTextBox
    Private WithEvents txt伝票日付To As NnsTextBox.NnsTextBox
    Private WithEvents txt入荷日付To As NnsTextBox.NnsTextBox

    '入力規制項目のINDEX

    'コンボボックス関連の固定値定義
    'Y軸位置は 0 で固定
        
#Region "コンボボックス操作"
    '************************************************************************************************
    '* 機能      : コンボボックス【to】にフォーカス取る
    '* 機能説明  :  
    '* 戻り値    : なし
    '* 備考      : 
    '************************************************************************************************
    Private Sub cbo仕入To_DropDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbo仕入To.DropDown
        ' Opening the list widens the To combo to C_ComboBoxWidth at the row's Y position plus 6,
        ' so the entries are readable while the list is shown.
        cbo仕入To.SetBounds(C_ComboBoxX_To, gudt項目Data(C_仕入).mintPosY + 6, C_ComboBoxWidth, 20)
        cbo仕入To.MaxDropDownItems = 10
    End Sub

    '************************************************************************************************
    '* 機能      : コンボボックス【from】からフォーカス離す
    '* 機能説明  :  
    '* 戻り値    : なし
    '* 備考      : 
    '************************************************************************************************
    Private Sub cbo仕入From_DropDownClosed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbo仕入From.DropDownClosed
        ' Closing the list shrinks the combo back to a 20-wide button at the _Min X position,
        ' level with the field row, and Refresh redraws it at that size before focus moves on.
        cbo仕入From.SetBounds(C_ComboBoxX_From_Min, gudt項目Data(C_仕入).mintPosY + 6, 20, 20)
        cbo仕入From.Refresh()
        Me.txt仕入To.Focus()
    End Sub

    '************************************************************************************************
    '* 機能      : コンボボックス【to】からフォーカス離す
    '* 機能説明  :  
    '* 戻り値    : なし
    '* 備考      : 
    '************************************************************************************************
    Private Sub cbo仕入To_DropDownClosed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbo仕入To.DropDownClosed
        ' Same collapse as the From combo, using the To-side minimum X position.
        cbo仕入To.SetBounds(C_ComboBoxX_To_Min, gudt項目Data(C_仕入).mintPosY + 6, 20, 20)
        cbo仕入To.Refresh()
        Me.txt仕入To.Focus()
    End Sub

    '************************************************************************************************
    '* 機能      : コンボボックス【from】で値が変わった時の処理
    '* 機能説明  :  
    '* 戻り値    : なし
    '* 備考      : 
    '************************************************************************************************
    Private Sub cbo仕入From_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo仕入From.SelectionChangeCommitted

        ' SelectedIndex is used directly as a row index into gdtbSiire, so the combo items must be
        ' in the same order as the table rows, with none added or removed.
        Dim drwData As DataRow = gdtbSiire.Rows(cbo仕入From.SelectedIndex)

        ' The code is converted to Integer and formatted without padding, so a CD of 42 shows as
        ' "42" and a CD of 0 shows as "0". The name goes into the label beside the box.
        Me.txt仕入From.Text = Format(CInt(drwData("CD")), "#####0")
        Me.lbl仕入NmFrom.Text = CStr(drwData("NM"))
        Me.txt仕入From.Focus()

    End Sub

    '************************************************************************************************
    '* 機能      : コンボボックス【to】で値が変わった時の処理
    '* 機能説明  :  
    '* 戻り値    : なし
    '* 備考      : 
    '************************************************************************************************
    Private Sub cbo仕入To_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo仕入To.SelectionChangeCommitted

        ' Same lookup as the From combo: the To combo's index picks the gdtbSiire row whose CD and
        ' NM fill the To box and its label.
        Dim drwData As DataRow = gdtbSiire.Rows(cbo仕入To.SelectedIndex)

        Me.txt仕入To.Text = Format(CInt(drwData("CD")), "#####0")
        Me.lbl仕入NmTo.Text = CStr(drwData("NM"))
        Me.txt仕入To.Focus()

    End Sub
#End Region

#Region "伝票日付"
    '************************************************************************************************
    '* 機能      : 伝票日付(from)項目からフォーカス離れる時の処理
    '* 機能説明  : ①未入力はエラー
    '* 戻り値    : なし
    '* 備考      : 
    '************************************************************************************************
    Private Sub txt伝票日付From_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt伝票日付From.LostFocus
        ' The error flag is cleared per call, and the control that now has focus is saved in
        ' mconCONTROL for code elsewhere in the form.
        mblnERR_On = False
        mconCONTROL = Me.ActiveControl

        ' Checks are skipped when an earlier handler has set mblnChk_Cancel or the box itself
        ' flags an input error, so that only one field at a time pulls focus back.
        If mblnChk_Cancel Or txt伝票日付From.NnsErrValue Then
        Else
            '入力が無かったら、処理日付をセットする
            If txt伝票日付From.Text = Nothing Then
                ' gintSTART_Date is an integer shown through the literal mask "0000/00/00", so
                ' 12345678 becomes "1234/56/78". Focus is pulled back to the box and the call
                ' counts as an error.
                txt伝票日付From.Text = Format(gintSTART_Date, "0000/00/00")
                txt伝票日付From.Focus()
                mblnERR_On = True
            End If
        End If

        'コピーフラグがＯＮならば（初期値ロジックを見る）
        If gudt項目Data(C_伝票日付).mintCopyFlag = 1 Then
            'コピー
            If IsDate(txt伝票日付From.Text) Then
                ' The copy lies outside the skip test, so To is overwritten even when validation
                ' was skipped, as long as From holds a valid date.
                txt伝票日付To.Text = txt伝票日付From.Text
            End If
        End If

        ' mblnChk_Cancel is rebuilt from this call alone: it is set only if this handler refilled
        ' the box or the box reports NnsErrValue, and that tells the next LostFocus handler to
        ' skip its checks.
        mblnChk_Cancel = False
        If mblnERR_On Then
            mblnChk_Cancel = True
        End If

        If txt伝票日付From.NnsErrValue Then
            mblnChk_Cancel = True
        End If

    End Sub

    '************************************************************************************************
    '* 機能      : 伝票日付(to)項目からフォーカス離れる時の処理
    '* 機能説明  : ①未入力はエラー
    '*             ②小さい方はエラー
    '*               →エラー処理を行い戻る
    '* 戻り値    : なし
    '* 備考      : 
    '************************************************************************************************
    Private Sub txt伝票日付To_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt伝票日付To.LostFocus
        mblnERR_On = False
        mconCONTROL = Me.ActiveControl

        ' Same skip rule as the From handler. Inside the Else branch, a blank To box gets the
        ' processing date and the From/To order is checked.
        If mblnChk_Cancel Or txt伝票日付To.NnsErrValue Then
        Else
            '入力が無かったら、処理日付をセットする
            If txt伝票日付To.Text = Nothing Then
                txt伝票日付To.Text = Format(gintSTART_Date, "0000/00/00")
                txt伝票日付To.Focus()
                mblnERR_On = True
            End If

            ' Both dates are compared as plain numbers once the slashes are removed. "1234/56/78"
            ' becomes 12345678, so the order holds only while both boxes use the same yyyy/mm/dd
            ' layout.
            If Not IsNumeric(Replace(txt伝票日付From.Text, "/", "")) Or Not IsNumeric(Replace(txt伝票日付To.Text, "/", "")) Then
                ' Text that is not a number is not compared.
            ElseIf CLng(Replace(txt伝票日付From.Text, "/", "")) > CLng(Replace(txt伝票日付To.Text, "/", "")) Then
                ' From is later than To: message 16,16 is loaded into the function-panel text when
                ' the lookup succeeds (otherwise the previous text stays), shown through
                ' cntsubFP_Disp(5), and focus goes back to the To box.
                With gobjCommDB
                    If .FncGET_MSG(16, 16) Then
                        CntFP.mcntFPstrMsg = .mstrMsg_1
                    End If
                    CntFP.cntsubFP_Disp(5)
                    txt伝票日付To.Focus()
                    mblnERR_On = True
                End With
            Else
                ' A valid order clears the message area, so an earlier range error no longer
                ' shows.
                CntFP.mcntFPstrMsg = ""
                CntFP.cntsubFP_Disp(5)
            End If
        End If

        mblnChk_Cancel = False
        If mblnERR_On Then
            mblnChk_Cancel = True
        End If

        If txt伝票日付To.NnsErrValue Then
            mblnChk_Cancel = True
        End If

    End Sub

    '************************************************************************************************
    '* 機能      : キー処理（伝票日付）
    '* 機能説明  : ENTERキーでコピー
    '* 戻り値    : なし
    '* 備考      : 
    '************************************************************************************************
    Private Sub txt伝票日付From_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt伝票日付From.KeyDown
        'コピーフラグがＯＮならば（初期値ロジックを見る）
        If gudt項目Data(C_伝票日付).mintCopyFlag = 1 Then
            'コピー
            If e.KeyCode = Keys.Return Then
                ' When copying is on, Enter copies From into To as soon as the key is pressed,
                ' without waiting for LostFocus.
                If txt伝票日付From.Text <> Nothing Then
                    ' The text is normalised by removing slashes, converting to Integer and
                    ' reapplying the mask, so "12345678" and "1234/56/78" both give "1234/56/78".
                    ' It is copied only if that result parses as a date.
                    If IsDate(Format(CInt(Replace(txt伝票日付From.Text, "/", "")), "0000/00/00")) Then
                        txt伝票日付To.Text = Format(CInt(Replace(txt伝票日付From.Text, "/", "")), "0000/00/00")
                    End If
                End If
            End If
        End If
    End Sub
    '************************************************************************************************
    '* 機能      : 日付（from）項目をダブルクリックした時の処理
    '* 機能説明  : MonthCalenderコントロールへの値のセット
    '*             MonthCalenderコントロールをフォーカスON
    '* 戻り値    : なし
    '* 備考      : 
    '************************************************************************************************
    Private Sub txt伝票日付From_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt伝票日付From.DoubleClick
        ' A valid date is passed to the calendar unchanged. Any other text is first replaced in
        ' the box by the processing date, so the box and the calendar always agree.
        If IsDate(txt伝票日付From.Text) Then
            mclMCalenderFrom.SelectionEnd = CDate(txt伝票日付From.Text)
        Else
            txt伝票日付From.Text = Format(gintSTART_Date, "0000/00/00")
            mclMCalenderFrom.SelectionEnd = CDate(txt伝票日付From.Text)
        End If
        ' subタグ処理 runs after the calendar selection is set and before the calendar gets focus.
        Call subタグ処理()
        mclMCalenderFrom.Focus()
    End Sub
    '************************************************************************************************
    '* 機能      : 日付（to）項目をダブルクリックした時の処理
    '* 機能説明  : MonthCalenderコントロールへの値のセット
    '*             MonthCalenderコントロールをフォーカスON
    '* 戻り値    : なし
    '* 備考      : 
    '************************************************************************************************
    Private Sub txt伝票日付To_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt伝票日付To.DoubleClick
        ' Mirror of the From double-click, feeding mclMCalenderTo from the To box.
        If IsDate(txt伝票日付To.Text) Then
            mclMCalenderTo.SelectionEnd = CDate(txt伝票日付To.Text)
        Else
            txt伝票日付To.Text = Format(gintSTART_Date, "0000/00/00")
            mclMCalenderTo.SelectionEnd = CDate(txt伝票日付To.Text)
        End If
        Call subタグ処理()
        mclMCalenderTo.Focus()
    End Sub
    '************************************************************************************************
    '* 機能      : ラベルをクリックした時の処理
    '* 機能説明  : MonthCalenderコントロールへの値のセット
    '*             MonthCalenderコントロールをフォーカスON
    '* 戻り値    : なし
    '* 備考      : 
    '************************************************************************************************
    Private Sub lbl伝票日付_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbl伝票日付.MouseClick
        ' When this field's mintToTxtFlag is 1, clicking the label does nothing.
        If gudt項目Data(C_伝票日付).mintToTxtFlag = 1 Then
            Exit Sub
        End If

        If IsDate(txt伝票日付From.Text) Then
            mclMCalenderFrom.SelectionEnd = CDate(txt伝票日付From.Text)
        Else
            ' Unlike the double-click handlers, an invalid From value is not overwritten here:
            ' only the calendar gets the processing date.
            mclMCalenderFrom.SelectionEnd = CDate(Format(gintSTART_Date, "0000/00/00"))
        End If
        Call subタグ処理()
        mclMCalenderFrom.Focus()
    End Sub
#End Region

#Region "伝票番号"

    '************************************************************************************************
    '* 機能      : 伝票番号(from)項目からフォーカス離れる時の処理
    '* 機能説明  : ①未入力はエラー
    '* 戻り値    : なし
    '* 備考      : 
    '************************************************************************************************
    Private Sub txt伝票番号From_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt伝票番号From.LostFocus
        ' Same LostFocus protocol as the date fields, but a blank entry gets the configured
        ' mlngInitFrom value from gudt項目Data instead of a date.
        mblnERR_On = False
        mconCONTROL = Me.ActiveControl

        If mblnChk_Cancel Or txt伝票番号From.NnsErrValue Then
        Else
            '入力が無かったら、初期値をセットする
            If txt伝票番号From.Text = Nothing Then
                ' The configured initial value is written back as text, focus returns to the box
                ' and the call counts as an error.
                txt伝票番号From.Text = CStr(gudt項目Data(C_伝票番号).mlngInitFrom)
                txt伝票番号From.Focus()
                mblnERR_On = True
            End If
        End If

        mblnChk_Cancel = False
        If mblnERR_On Then
            mblnChk_Cancel = True
        End If

        If txt伝票番号From.NnsErrValue Then
            mblnChk_Cancel = True
        End If

    End Sub

    '************************************************************************************************
    '* 機能      : 伝票番号(to)項目からフォーカス離れる時の処理
    '* 機能説明  : ①未入力はエラー
    '*             ②小さい方はエラー
    '*               →エラー処理を行い戻る
    '* 戻り値    : なし
    '* 備考      : 
    '************************************************************************************************
    Private Sub txt伝票番号To_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt伝票番号To.LostFocus
        mblnERR_On = False
        mconCONTROL = Me.ActiveControl

        ' When it is not skipped, a blank To box gets mlngInitTo, and then the two numbers are
        ' compared.
        If mblnChk_Cancel Or txt伝票番号To.NnsErrValue Then
        Else
            '入力が無かったら、初期値をセットする
            If txt伝票番号To.Text = Nothing Then
                txt伝票番号To.Text = CStr(gudt項目Data(C_伝票番号).mlngInitTo)
                txt伝票番号To.Focus()
                mblnERR_On = True
            End If

            ' Slip numbers are compared directly as Long, with no slash stripping. For example,
            ' From 500 and To 100 raises message 16,16 and returns focus to To.
            If Not IsNumeric(txt伝票番号From.Text) Or Not IsNumeric(txt伝票番号To.Text) Then
                ' Text that is not a number is not compared.
            ElseIf CLng(txt伝票番号From.Text) > CLng(txt伝票番号To.Text) Then
                With gobjCommDB
                    If .FncGET_MSG(16, 16) Then
                        CntFP.mcntFPstrMsg = .mstrMsg_1
                    End If
                    CntFP.cntsubFP_Disp(5)
                    txt伝票番号To.Focus()
                    mblnERR_On = True
                End With
            Else
                ' A valid order clears any earlier range message.
                CntFP.mcntFPstrMsg = ""
                CntFP.cntsubFP_Disp(5)
            End If
        End If

        mblnChk_Cancel = False
        If mblnERR_On Then
            mblnChk_Cancel = True
        End If

        If txt伝票番号To.NnsErrValue Then
            mblnChk_Cancel = True
        End If

    End Sub

    '************************************************************************************************
    '* 機能      : キー処理（伝票番号）
    '* 機能説明  : ENTERキーでコピー
    '* 戻り値    : なし
    '* 備考      : 
    '************************************************************************************************
    Private Sub txt伝票番号From_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt伝票番号From.KeyDown
        'コピーフラグがＯＮならば（初期値ロジックを見る）
        If gudt項目Data(C_伝票番号).mintCopyFlag = 1 Then
            'コピー
            If e.KeyCode = Keys.Return Then
                ' Enter copies From into To only for non-blank text that is not exactly "0". A
                ' From of "0" leaves To as it was.
                If txt伝票番号From.Text <> Nothing Then
                    If txt伝票番号From.Text = "0" Then
                    Else
                        txt伝票番号To.Text = txt伝票番号From.Text
                    End If
                End If
            End If
        End If
    End Sub

#End Region

#Region "入荷日付"
    '************************************************************************************************
    '* 機能      : 入荷日付(from)項目からフォーカス離れる時の処理
    '* 機能説明  : ①未入力はエラー
    '* 戻り値    : なし
    '* 備考      : 
    '************************************************************************************************
    Private Sub txt入荷日付From_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt入荷日付From.LostFocus
        ' Arrival-date From handler: same protocol and processing-date default as the slip-date
        ' From handler, using the arrival-date settings from gudt項目Data.
        mblnERR_On = False
        mconCONTROL = Me.ActiveControl

        If mblnChk_Cancel Or txt入荷日付From.NnsErrValue Then
        Else
            '入力が無かったら、処理日付をセットする
            If txt入荷日付From.Text = Nothing Then
                txt入荷日付From.Text = Format(gintSTART_Date, "0000/00/00")
                txt入荷日付From.Focus()
                mblnERR_On = True
            End If
        End If

        'コピーフラグがＯＮならば（初期値ロジックを見る）
        If gudt項目Data(C_入荷日付).mintCopyFlag = 1 Then
            'コピー
            If IsDate(txt入荷日付From.Text) Then
                ' This copy also runs after a skipped validation, as long as From parses as a
                ' date.
                txt入荷日付To.Text = txt入荷日付From.Text
            End If
        End If

        mblnChk_Cancel = False
        If mblnERR_On Then
            mblnChk_Cancel = True
        End If

        If txt入荷日付From.NnsErrValue Then
            mblnChk_Cancel = True
        End If

    End Sub

    '************************************************************************************************
    '* 機能      : 入荷日付(to)項目からフォーカス離れる時の処理
    '* 機能説明  : ①未入力はエラー
    '*             ②小さい方はエラー
    '*               →エラー処理を行い戻る
    '* 戻り値    : なし
    '* 備考      : 
    '************************************************************************************************
    Private Sub txt入荷日付To_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt入荷日付To.LostFocus
        mblnERR_On = False
        mconCONTROL = Me.ActiveControl

        ' Arrival-date To handler: blank To gets the processing date, and then the slash-stripped
        ' From and To are compared as yyyymmdd numbers.
        If mblnChk_Cancel Or txt入荷日付To.NnsErrValue Then
        Else
            '入力が無かったら、処理日付をセットする
            If txt入荷日付To.Text = Nothing Then
                txt入荷日付To.Text = Format(gintSTART_Date, "0000/00/00")
                txt入荷日付To.Focus()
                mblnERR_On = True
            End If

            ' Same numeric comparison as the slip dates: "1234/56/78" against "1234/56/79" gives
            ' 12345678 > 12345679, which is false, so the message is cleared.
            If Not IsNumeric(Replace(txt入荷日付From.Text, "/", "")) Or Not IsNumeric(Replace(txt入荷日付To.Text, "/", "")) Then
                ' Text that is not a number is not compared.
            ElseIf CLng(Replace(txt入荷日付From.Text, "/", "")) > CLng(Replace(txt入荷日付To.Text, "/", "")) Then
                With gobjCommDB
                    If .FncGET_MSG(16, 16) Then
                        CntFP.mcntFPstrMsg = .mstrMsg_1
                    End If
                    CntFP.cntsubFP_Disp(5)
                    txt入荷日付To.Focus()
                    mblnERR_On = True
                End With
            Else
                CntFP.mcntFPstrMsg = ""
                CntFP.cntsubFP_Disp(5)
            End If
        End If

        mblnChk_Cancel = False
        If mblnERR_On Then
            mblnChk_Cancel = True
        End If

        If txt入荷日付To.NnsErrValue Then
            mblnChk_Cancel = True
        End If

    End Sub

    '************************************************************************************************
    '* 機能      : キー処理（入荷日付）
    '* 機能説明  : ENTERキーでコピー
    '* 戻り値    : なし
    '* 備考      : 
    '************************************************************************************************
    Private Sub txt入荷日付From_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt入荷日付From.KeyDown
        'コピーフラグがＯＮならば（初期値ロジックを見る）
        If gudt項目Data(C_入荷日付).mintCopyFlag = 1 Then
            'コピー
            If e.KeyCode = Keys.Return Then
                If txt入荷日付From.Text <> Nothing Then
                    ' Enter copy for the arrival date: the value is normalised through Integer and
                    ' the mask, and copied only if the result is a valid date.
                    If IsDate(Format(CInt(Replace(txt入荷日付From.Text, "/", "")), "0000/00/00")) Then
                        txt入荷日付To.Text = Format(CInt(Replace(txt入荷日付From.Text, "/", "")), "0000/00/00")
                    End If
                End If
            End If
        End If
    End Sub
    '************************************************************************************************
    '* 機能      : 日付（from）項目をダブルクリックした時の処理
    '* 機能説明  : MonthCalenderコントロールへの値のセット
    '*             MonthCalenderコントロールをフォーカスON
    '* 戻り値    : なし
    '* 備考      : 
    '************************************************************************************************
    Private Sub txt入荷日付From_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt入荷日付From.DoubleClick
        ' Invalid or blank text is replaced by the processing date before the From calendar is
        ' loaded.
        If IsDate(txt入荷日付From.Text) Then
            mclMCalenderFrom.SelectionEnd = CDate(txt入荷日付From.Text)
        Else
            txt入荷日付From.Text = Format(gintSTART_Date, "0000/00/00")
            mclMCalenderFrom.SelectionEnd = CDate(txt入荷日付From.Text)
        End If
        Call subタグ処理()
        mclMCalenderFrom.Focus()
    End Sub
    '************************************************************************************************
    '* 機能      : 日付（to）項目をダブルクリックした時の処理
    '* 機能説明  : MonthCalenderコントロールへの値のセット
    '*             MonthCalenderコントロールをフォーカスON
    '* 戻り値    : なし
    '* 備考      : 
    '************************************************************************************************
    Private Sub txt入荷日付To_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt入荷日付To.DoubleClick
        ' To-side double-click for the arrival date, feeding mclMCalenderTo.
        If IsDate(txt入荷日付To.Text) Then
            mclMCalenderTo.SelectionEnd = CDate(txt入荷日付To.Text)
        Else
            txt入荷日付To.Text = Format(gintSTART_Date, "0000/00/00")
            mclMCalenderTo.SelectionEnd = CDate(txt入荷日付To.Text)
        End If
        Call subタグ処理()
        mclMCalenderTo.Focus()
    End Sub
    '************************************************************************************************
    '* 機能      : ラベルをクリックした時の処理
    '* 機能説明  : MonthCalenderコントロールへの値のセット
    '*             MonthCalenderコントロールをフォーカスON
    '* 戻り値    : なし
    '* 備考      : 
    '************************************************************************************************
    Private Sub lbl入荷日付_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbl入荷日付.MouseClick
        ' The label click is disabled for this field when its mintToTxtFlag is 1. Otherwise the
        ' From calendar opens on the entered date or, failing that, the processing date.
        If gudt項目Data(C_入荷日付).mintToTxtFlag = 1 Then
            Exit Sub
        End If

        If IsDate(txt入荷日付From.Text) Then
            mclMCalenderFrom.SelectionEnd = CDate(txt入荷日付From.Text)
        Else
            mclMCalenderFrom.SelectionEnd = CDate(Format(gintSTART_Date, "0000/00/00"))
        End If
        Call subタグ処理()
        mclMCalenderFrom.Focus()
    End Sub
#End Region

#Region "日付タグ処理"
    '************************************************************************************************
    '* 機能      : 日付（from）項目をダブルクリックした時の処理
    '* 機能説明  : MonthCalenderコントロールへの値のセット
    '*             MonthCalenderコントロールをフォーカスON
    '* 戻り値    : なし
    '* 備考      : 
    '************************************************************************************************
    Private Sub txt日付From_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt日付From.DoubleClick
        ' The general date field shares the same two calendars as the slip and arrival dates, so
        ' whichever field was clicked last decides their selection.
        If IsDate(txt日付From.Text) Then
            mclMCalenderFrom.SelectionEnd = CDate(txt日付From.Text)
        Else
            txt日付From.Text = Format(gintSTART_Date, "0000/00/00")
            mclMCalenderFrom.SelectionEnd = CDate(txt日付From.Text)
        End If
        Call subタグ処理()
        mclMCalenderFrom.Focus()
    End Sub
    '************************************************************************************************
    '* 機能      : 日付（from）項目からフォーカス離れる時の処理
    '* 機能説明  : ①未入力はエラー
    '* 戻り値    : なし
    '* 備考      : 
    '************************************************************************************************
    Private Sub txt日付From_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt日付From.LostFocus
        ' General date From handler. The blank default is the processing date, and the copy to To
        ' depends on C_日付's mintCopyFlag.
        mblnERR_On = False
        mconCONTROL = Me.ActiveControl

        If mblnChk_Cancel Or txt日付From.NnsErrValue Then
        Else
            '入力が無かったら、処理日付をセットする
            If txt日付From.Text = Nothing Then
                txt日付From.Text = Format(gintSTART_Date, "0000/00/00")
                txt日付From.Focus()
                mblnERR_On = True
            End If
        End If

        'コピーフラグがＯＮならば（初期値ロジックを見る）
        If gudt項目Data(C_日付).mintCopyFlag = 1 Then
            'コピー
            If IsDate(txt日付From.Text) Then
                ' When copying is on, a valid From date is copied to To even if this call skipped
                ' validation.
                txt日付To.Text = txt日付From.Text
            End If
        End If

        mblnChk_Cancel = False
        If mblnERR_On Then
            mblnChk_Cancel = True
        End If

        If txt日付From.NnsErrValue Then
            mblnChk_Cancel = True
        End If

    End Sub
    '************************************************************************************************
    '* 機能      : 日付（To）項目をダブルクリックした時の処理
    '* 機能説明  : MonthCalenderコントロールへの値のセット
    '*             MonthCalenderコントロールをフォーカスON
    '* 戻り値    : なし
    '* 備考      : 
    '************************************************************************************************
    Private Sub txt日付To_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt日付To.DoubleClick
        ' Loads mclMCalenderTo from the To box, replacing invalid text with the processing date
        ' first.
        If IsDate(txt日付To.Text) Then
            mclMCalenderTo.SelectionEnd = CDate(txt日付To.Text)
        Else
            txt日付To.Text = Format(gintSTART_Date, "0000/00/00")
            mclMCalenderTo.SelectionEnd = CDate(txt日付To.Text)
        End If
        Call subタグ処理()
        mclMCalenderTo.Focus()
    End Sub
    '************************************************************************************************
    '* 機能      : 日付（To）項目からフォーカス離れる時の処理
    '* 機能説明  : ①未入力はエラー
    '*             ②小さい方はエラー
    '*               →エラー処理を行い戻る
    '* 戻り値    : なし
    '* 備考      : 
    '************************************************************************************************
    Private Sub txt日付To_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt日付To.LostFocus
        ' General date To handler. A blank To is defaulted, and the numeric order check flags From
        ' later than To with message 16,16.
        mblnERR_On = False
        mconCONTROL = Me.ActiveControl

        If mblnChk_Cancel Or txt日付To.NnsErrValue Then
        Else
            '入力が無かったら、処理日付をセットする
            If txt日付To.Text = Nothing Then
                txt日付To.Text = Format(gintSTART_Date, "0000/00/00")
                txt日付To.Focus()
                mblnERR_On = True
            End If

            ' Non-numeric text after the slashes are removed skips the comparison, so only the
            ' NnsTextBox's own error state can flag it.
            If Not IsNumeric(Replace(txt日付From.Text, "/", "")) Or Not IsNumeric(Replace(txt日付To.Text, "/", "")) Then
                ' Text that is not a number is not compared.
            ElseIf CLng(Replace(txt日付From.Text, "/", "")) > CLng(Replace(txt日付To.Text, "/", "")) Then
                With gobjCommDB
                    If .FncGET_MSG(16, 16) Then
                        CntFP.mcntFPstrMsg = .mstrMsg_1
                    End If
                    CntFP.cntsubFP_Disp(5)
                    txt日付To.Focus()
                    mblnERR_On = True
                End With
            Else
                CntFP.mcntFPstrMsg = ""
                CntFP.cntsubFP_Disp(5)
            End If
        End If

        mblnChk_Cancel = False
        If mblnERR_On Then
            mblnChk_Cancel = True
        End If

        If txt日付To.NnsErrValue Then
            mblnChk_Cancel = True
        End If

    End Sub
    '************************************************************************************************
    '* 機能      : キー処理（日付）
    '* 機能説明  : ENTERキーでコピー
    '* 戻り値    : なし
    '* 備考      : 
    '************************************************************************************************
    Private Sub txt日付From_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt日付From.KeyDown
        'コピーフラグがＯＮならば（初期値ロジックを見る）
        If gudt項目Data(C_日付).mintCopyFlag = 1 Then
            'コピー
            If e.KeyCode = Keys.Return Then
                If txt日付From.Text <> Nothing Then
                    ' Normalises From through Integer and the mask, and copies it to To only when
                    ' the result is a valid date.
                    If IsDate(Format(CInt(Replace(txt日付From.Text, "/", "")), "0000/00/00")) Then
                        txt日付To.Text = Format(CInt(Replace(txt日付From.Text, "/", "")), "0000/00/00")
                    End If
                End If
            End If
        End If
    End Sub
    '************************************************************************************************
    '* 機能      : ラベルをクリックした時の処理
    '* 機能説明  : MonthCalenderコントロールへの値のセット
    '*             MonthCalenderコントロールをフォーカスON
    '* 戻り値    : なし
    '* 備考      : 
    '************************************************************************************************
    Private Sub lbl日付_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbl日付.MouseClick
        ' Label click for the general date. It stops when mintToTxtFlag is 1 and otherwise opens
        ' the From calendar without changing the text box.
        If gudt項目Data(C_日付).mintToTxtFlag = 1 Then
            Exit Sub
        End If

        If IsDate(txt日付From.Text) Then
            mclMCalenderFrom.SelectionEnd = CDate(txt日付From.Text)
        Else
            mclMCalenderFrom.SelectionEnd = CDate(Format(gintSTART_Date, "0000/00/00"))
        End If
        Call subタグ処理()
        mclMCalenderFrom.Focus()
    End Sub

#End Region

#Region "分類名・仕入名"

	''' <summary>
	''' Looks up a classification name by code in gdtbBunri and returns an empty string when no row
	''' matches.
	''' </summary>
	Private Function fncBunri_Nm_Get(ByVal intCd As Integer) As String
		' Rows.Find searches on the table's primary key, so gdtbBunri must have a single-column
		' key whose values match intCd.
		Dim drwData As DataRow = gdtbBunri.Rows.Find(New Object() {intCd})
		'***　データ無し
		If drwData Is Nothing Then
			fncBunri_Nm_Get = ""
			'***　データあり
		Else
			fncBunri_Nm_Get = drwData("NM").ToString
		End If
	End Function

	''' <summary>
	''' Classification From handler. It either restores a saved value or validates the code and
	''' shows its name.
	''' </summary>
	Private Sub txt分類From_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt分類From.LostFocus
		Dim intBunri As Integer
		mblnERR_On = False
		mconCONTROL = Me.ActiveControl

		'戻ってきた場合はキャンセル前の値を戻す
		If mintHomeFlag = 1 Then
			' mintHomeFlag = 1 marks a return to this box: the saved code and name are put back,
			' the flag is reset, and validation is skipped for this pass.
			Me.txt分類From.Text = mstrCd
			Me.lbl分類NmFrom.Text = mstrNm
			mintHomeFlag = 0
		Else
			' Otherwise it uses the same skip rule as the other fields. A blank box gets
			' mlngInitFrom and counts as an error.
			If mblnChk_Cancel Or txt分類From.NnsErrValue Then
			Else
				'入力が無かったら、初期値をセットする
				If Me.txt分類From.Text = Nothing Then
					Me.txt分類From.Text = CStr(gudt項目Data(C_分類).mlngInitFrom)
					Me.txt分類From.Focus()
					mblnERR_On = True
				Else
					' Only the first four characters are used as the code. For example, "123456"
					' is looked up as 1234, and a missing row leaves the name label empty.
					intBunri = CInt(Mid(Me.txt分類From.Text, 1, 4))
					Me.lbl分類NmFrom.Text = fncBunri_Nm_Get(intBunri)
					' A code of exactly "0" always clears the name, even if gdtbBunri holds a row
					' for 0.
					If Me.txt分類From.Text = "0" Then
						Me.lbl分類NmFrom.Text = ""
					End If
				End If
			End If
		End If

		' As in every handler, mblnChk_Cancel ends up true only if this call raised an error or
		' the box reports NnsErrValue.
		mblnChk_Cancel = False
		If mblnERR_On Then
			mblnChk_Cancel = True
		End If

		If txt分類From.NnsErrValue Then
			mblnChk_Cancel = True
		End If
    End Sub

#End Region

End Class
