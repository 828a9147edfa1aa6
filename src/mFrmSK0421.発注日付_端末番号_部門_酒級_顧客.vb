' Handles focus-loss, key, click and combo events for the paired From/To range boxes of order
' date, terminal number, department, sake grade, customer and major category on this form. Each
' LostFocus handler resets mblnERR_On, saves Me.ActiveControl into mconCONTROL, fills an empty box
' with a configured default and pulls focus back, then rebuilds mblnChk_Cancel from that field
' alone. The next field's handler reads mblnChk_Cancel and skips its own empty-value check while
' it is set. The To handlers also compare From with To as numbers and show or clear a message
' through CntFP. Per-field settings come from gudt項目Data: mintCopyFlag enables copying From into
' To, mintToTxtFlag = 1 disables the label-click handlers, and mlngInitFrom/mlngInitTo supply the
' defaults.
Partial Public Class mFrmSK0421
    Inherits System.Windows.Forms.Form

#Region "･･･定数・変数宣言･･･"

    '* --- Const定数 ──────────────────────────

    Private WithEvents txt発注日付From As NnsTextBox.NnsTextBox
    Private WithEvents txt発注日付To As NnsTextBox.NnsTextBox

#End Region

#Region "発注日付移動"
    '参考 FMOD0300380 自動発注
#Region "発注日付From"
    ''' <summary>
    ''' Fills an empty From date with gintSTART_Date and keeps the cursor here. The copy to To sits
    ''' outside the skip branch, so with mintCopyFlag = 1 it runs even when this box or the previous
    ''' field erred.
    ''' </summary>
    Private Sub txt発注日付From_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt発注日付From.LostFocus

        mblnERR_On = False
        ' mconCONTROL is saved before any Focus() call below can change which control is active.
        mconCONTROL = Me.ActiveControl

        With txt発注日付From

            '前項目にカーソルが移った場合で前項目でｴﾗｰの場合は何もしない
            If mblnChk_Cancel = True Or .NnsErrValue = True Then
                'ERROR発生時と前項目からｶｰｿﾙが移った場合で前項目ERROR無しの場合
            ElseIf .Text = Nothing Then
                ' gintSTART_Date is an eight-digit integer that the mask splits with slashes:
                ' 12345678 becomes "1234/56/78". The box is then refocused and mblnERR_On is set,
                ' so mblnChk_Cancel ends True for this field.
                .Text = Format(gintSTART_Date, "0000/00/00")

                .Focus()
                mblnERR_On = True
            End If

        End With

        '送日データが設定されている場合
        If gudt項目Data(C_発注日付).mintCopyFlag = 1 Then
            ' IsDate guards the copy, so unparsable From text never overwrites To.
            If IsDate(txt発注日付From.Text) = True Then
                txt発注日付To.Text = txt発注日付From.Text
            End If
        End If

        'ERROR判定
        mblnChk_Cancel = False
        ' mblnChk_Cancel is rebuilt from this field only. It ends True if a default was filled in
        ' here or the box's own NnsErrValue is set, and the next field's LostFocus reads it.
        If mblnERR_On = True Then
            mblnChk_Cancel = True
        End If
        If txt発注日付From.NnsErrValue = True Then
            mblnChk_Cancel = True
        End If

    End Sub

#End Region

#Region "発注日付To"
    ''' <summary>
    ''' Fills an empty To date with gintSTART_Date, then checks the range. Both the fill and the
    ''' range check are skipped while mblnChk_Cancel or this box's NnsErrValue is set.
    ''' </summary>
    Private Sub txt発注日付To_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt発注日付To.LostFocus

        mblnERR_On = False
        mconCONTROL = Me.ActiveControl

        With txt発注日付To
            '前項目にカーソルが移った場合で前項目でｴﾗｰの場合は何もしない
            If mblnChk_Cancel = True Or .NnsErrValue = True Then
                'ERROR発生時と前項目からｶｰｿﾙが移った場合で前項目ERROR無しの場合
            Else
                If .Text = Nothing Then
                    .Text = Format(gintSTART_Date, "0000/00/00")

                    .Focus()
                    mblnERR_On = True
                End If
                ' Slashes are removed before the numeric test, so "1234/05/06" compares as
                ' 12340506. The check also runs right after a default was filled in, so it uses
                ' the new To text. If either side is not numeric, the message area is left as it
                ' was.
                If Not IsNumeric(Replace(txt発注日付From.Text, "/", "")) Or Not IsNumeric(Replace(txt発注日付To.Text, "/", "")) Then
                    ' Text that is not a number is not compared.
                ElseIf CLng(Replace(txt発注日付From.Text, "/", "")) > CLng(Replace(txt発注日付To.Text, "/", "")) Then
                    '開始＞終了でｴﾗｰ
                    With gobjCommDB
                        ' mcntFPstrMsg is replaced only when FncGET_MSG returns True; otherwise
                        ' its current text is shown. Focus goes back to To, and mblnERR_On makes
                        ' the next field skip its check.
                        If .FncGET_MSG(16, 16) Then CntFP.mcntFPstrMsg = .mstrMsg_1
                        CntFP.cntsubFP_Disp(5)
                        txt発注日付To.Focus()
                        mblnERR_On = True
                    End With
                Else
                    ' An equal or ascending range clears the message area, which removes any range
                    ' error shown by an earlier focus loss.
                    CntFP.mcntFPstrMsg = ""
                    CntFP.cntsubFP_Disp(5)
                End If
            End If

        End With

        'ERROR判定
        mblnChk_Cancel = False
        If mblnERR_On = True Then
            mblnChk_Cancel = True
        End If
        If txt発注日付To.NnsErrValue = True Then
            mblnChk_Cancel = True
        End If

    End Sub
#End Region

#Region "発注日付From"
    ''' <summary>
    ''' With the copy flag set, Enter normalizes From and writes it to To. "12340506" and
    ''' "1234/05/06" both become the integer 12340506, which is formatted back to "1234/05/06".
    ''' IsDate is tested on that formatted text, so To is written only when it forms a valid date.
    ''' </summary>
    Private Sub txt発注日付From_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt発注日付From.KeyDown

        If gudt項目Data(C_発注日付).mintCopyFlag = 1 Then
            If e.KeyCode = Keys.Enter Then
                If txt発注日付From.Text = Nothing Then Exit Sub
                If IsDate(Format(CInt(Replace(txt発注日付From.Text, "/", "")), "0000/00/00")) = True Then
                    txt発注日付To.Text = Format(CInt(Replace(txt発注日付From.Text, "/", "")), "0000/00/00")
                End If
            End If
        End If

    End Sub

#End Region

#Region "カレンダー表示"
    ''' <summary>
    ''' Seeds the From calendar with the box's date. An empty or invalid box is first overwritten
    ''' with gintSTART_Date, so the calendar and the text agree. The string goes into SelectionEnd
    ''' through VB's implicit string-to-Date conversion, and subタグ処理 runs before the calendar takes
    ''' focus.
    ''' </summary>
    Private Sub txt発注日付From_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt発注日付From.DoubleClick
        If IsDate(txt発注日付From.Text) = True Then
            mclMCalenderFrom.SelectionEnd = txt発注日付From.Text
        Else
            txt発注日付From.Text = Format(gintSTART_Date, "0000/00/00")
            mclMCalenderFrom.SelectionEnd = txt発注日付From.Text
        End If
        subタグ処理()
        mclMCalenderFrom.Focus()
    End Sub
    ''' <summary>
    ''' Works the same way as the From double-click, but on the To box and its own calendar.
    ''' </summary>
    Private Sub txt発注日付To_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt発注日付To.DoubleClick
        If IsDate(txt発注日付To.Text) = True Then
            mclMCalenderTo.SelectionEnd = txt発注日付To.Text
        Else
            txt発注日付To.Text = Format(gintSTART_Date, "0000/00/00")
            mclMCalenderTo.SelectionEnd = txt発注日付To.Text
        End If
        subタグ処理()
        mclMCalenderTo.Focus()
    End Sub

    ''' <summary>
    ''' Unlike the double-click handlers, this does not rewrite an invalid From text; only the
    ''' calendar gets the gintSTART_Date default.
    ''' </summary>
    Private Sub lbl発注日付_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbl発注日付.MouseClick
        'TO項目を表示させない場合は、以下の処理は実行しない
        If gudt項目Data(C_発注日付).mintToTxtFlag = 1 Then Exit Sub

        If IsDate(txt発注日付From.Text) = True Then
            mclMCalenderFrom.SelectionEnd = txt発注日付From.Text
        Else
            mclMCalenderFrom.SelectionEnd = Format(gintSTART_Date, "0000/00/00")
        End If
        subタグ処理()
        mclMCalenderFrom.Focus()
    End Sub

#End Region
#End Region

#Region "端末番号移動"
    '参考 FMOD0300382 販売集計表
#Region "端末ナンバーFrom"

    ''' <summary>
    ''' Follows the same empty-value pattern as the date From box. The default is the terminal row's
    ''' mlngInitFrom, and there is no name lookup or copy on focus loss.
    ''' </summary>
    Private Sub txt端末番号From_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt端末番号From.LostFocus

        mblnERR_On = False
        mconCONTROL = Me.ActiveControl

        With txt端末番号From

            '前項目にカーソルが移った場合で前項目でｴﾗｰの場合は何もしない
            If mblnChk_Cancel = True Or .NnsErrValue = True Then
                'ERROR発生時と前項目からｶｰｿﾙが移った場合で前項目ERROR無しの場合
            ElseIf .Text = Nothing Then
                .Text = gudt項目Data(C_端末番号).mlngInitFrom

                .Focus()
                mblnERR_On = True
            End If

        End With

        'ERROR判定
        mblnChk_Cancel = False
        If mblnERR_On = True Then
            mblnChk_Cancel = True
        End If
        If txt端末番号From.NnsErrValue = True Then
            mblnChk_Cancel = True
        End If

    End Sub

#End Region

#Region "端末ナンバーTo"
    ''' <summary>
    ''' The terminal To box gets the mlngInitTo default when empty and then a range check against
    ''' From inside the skip branch.
    ''' </summary>
    Private Sub txt端末番号To_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt端末番号To.LostFocus

        mblnERR_On = False
        mconCONTROL = Me.ActiveControl

        With txt端末番号To
            '前項目にカーソルが移った場合で前項目でｴﾗｰの場合は何もしない
            If mblnChk_Cancel = True Or .NnsErrValue = True Then
                'ERROR発生時と前項目からｶｰｿﾙが移った場合で前項目ERROR無しの場合
            Else
                If .Text = Nothing Then
                    .Text = gudt項目Data(C_端末番号).mlngInitTo

                    .Focus()
                    mblnERR_On = True
                End If
                ' Terminal numbers are compared as Long without removing any characters. From 12
                ' with To 5 fails because 12 > 5.
                If Not IsNumeric(txt端末番号From.Text) Or Not IsNumeric(txt端末番号To.Text) Then
                    ' Text that is not a number is not compared.
                ElseIf CLng(txt端末番号From.Text) > CLng(txt端末番号To.Text) Then
                    '開始＞終了でｴﾗｰ
                    With gobjCommDB
                        If .FncGET_MSG(16, 16) Then CntFP.mcntFPstrMsg = .mstrMsg_1
                        CntFP.cntsubFP_Disp(5)
                        txt端末番号To.Focus()
                        mblnERR_On = True
                    End With
                Else
                    CntFP.mcntFPstrMsg = ""
                    CntFP.cntsubFP_Disp(5)
                End If
            End If

        End With

        'ERROR判定
        mblnChk_Cancel = False
        If mblnERR_On = True Then
            mblnChk_Cancel = True
        End If
        If txt端末番号To.NnsErrValue = True Then
            mblnChk_Cancel = True
        End If

    End Sub
#End Region

#Region "端末ナンバーFrom"

    ''' <summary>
    ''' Copying skips an empty box and the literal "0", so a From of 0 leaves To's current value
    ''' alone.
    ''' </summary>
    Private Sub txt端末番号From_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt端末番号From.KeyDown
        If gudt項目Data(C_端末番号).mintCopyFlag = 1 Then
            If e.KeyCode = Keys.Enter Then
                If txt端末番号From.Text = Nothing Then Exit Sub
                If txt端末番号From.Text = "0" Then Exit Sub
                txt端末番号To.Text = txt端末番号From.Text
            End If
        End If
    End Sub

#End Region
#End Region

#Region "部門移動"
    '参考 FMOD0300382 販売集計表
#Region "部門ナンバーFrom"

    ''' <summary>
    ''' Finds the department row by primary key in gdtbBumon. Rows.Find needs the table to have a
    ''' one-column primary key, and a code with no row gives an empty string rather than Nothing.
    ''' </summary>
    Private Function fncBumon_Nm_Get(ByVal intCd As Integer) As String

        Dim drwBumon As DataRow

        drwBumon = gdtbBumon.Rows.Find(New Object() {intCd})
        If drwBumon Is Nothing Then
            fncBumon_Nm_Get = ""
        Else
            fncBumon_Nm_Get = drwBumon.Item("NM").ToString
        End If

    End Function

    ''' <summary>
    ''' mintHomeFlag = 1 works once: the code and name are taken from mstrCd and mstrNm, the flag is
    ''' reset to 0, and no empty check or lookup runs. Because of the reset, a later department or
    ''' customer handler takes the normal path.
    ''' </summary>
    Private Sub txt部門From_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt部門From.LostFocus

        mblnERR_On = False
        mconCONTROL = Me.ActiveControl
        Dim intBmn As Integer

        'ホーム画面から呼ばれるか
        If mintHomeFlag = 1 Then
            txt部門From.Text = mstrCd                               'コードセット
            lbl部門NmFrom.Text = mstrNm                             '名称セット
            mintHomeFlag = 0

        Else

            With txt部門From

                '前項目にカーソルが移った場合で前項目でｴﾗｰの場合は何もしない
                If mblnChk_Cancel = True Or .NnsErrValue = True Then
                    'ERROR発生時と前項目からｶｰｿﾙが移った場合で前項目ERROR無しの場合
                ElseIf .Text = Nothing Then
                    .Text = gudt項目Data(C_部門).mlngInitFrom
                    .Focus()
                    mblnERR_On = True
                Else
                    ' Only the first four characters are converted, so "0123" looks up 123. The
                    ' name is looked up first and then blanked when the text is exactly "0".
                    intBmn = CInt(Mid(.Text, 1, 4))
                    lbl部門NmFrom.Text = fncBumon_Nm_Get(intBmn)

                    'ゼロの場合は部門名称セットしない
                    If .Text = "0" Then lbl部門NmFrom.Text = ""
                End If

            End With
        End If

        'ERROR判定
        mblnChk_Cancel = False
        If mblnERR_On = True Then
            mblnChk_Cancel = True
        End If
        If txt部門From.NnsErrValue = True Then
            mblnChk_Cancel = True
        End If
    End Sub

#End Region

#Region "部門ナンバーTo"
    ''' <summary>
    ''' Mirrors the From handler with the mlngInitTo default. Its range check runs after the
    ''' home-flag and skip branches.
    ''' </summary>
    Private Sub txt部門To_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt部門To.LostFocus

        Dim intBmn As Integer
        mblnERR_On = False
        mconCONTROL = Me.ActiveControl
        'ホーム画面から呼ばれるか
        If mintHomeFlag = 1 Then
            txt部門To.Text = mstrCd                                 'コードセット
            lbl部門NmTo.Text = mstrNm                               '名称セット
            mintHomeFlag = 0
        Else

            With txt部門To

                '前項目にカーソルが移った場合で前項目でｴﾗｰの場合は何もしない
                If mblnChk_Cancel = True Or .NnsErrValue = True Then
                    'ERROR発生時と前項目からｶｰｿﾙが移った場合で前項目ERROR無しの場合
                ElseIf .Text = Nothing Then
                    .Text = gudt項目Data(C_部門).mlngInitTo
                    .Focus()
                    mblnERR_On = True
                Else
                    ' The lookup key is taken from the first four characters, as in From.
                    intBmn = CInt(Mid(.Text, 1, 4))

                    lbl部門NmTo.Text = fncBumon_Nm_Get(intBmn)
                    ' The text "9999" shows no name, just as "0" does for From.
                    If .Text = "9999" Then
                        lbl部門NmTo.Text = ""
                    End If

                End If

            End With
        End If
        ' This range check is outside the home-flag and skip branches, so it runs on every focus
        ' loss of To, including right after a home-screen code was set.
        If Not IsNumeric(txt部門From.Text) Or Not IsNumeric(txt部門To.Text) Then
            ' Text that is not a number is not compared.
        ElseIf CLng(txt部門From.Text) > CLng(txt部門To.Text) Then
            '開始＞終了でｴﾗｰ
            With gobjCommDB
                If .FncGET_MSG(16, 16) Then CntFP.mcntFPstrMsg = .mstrMsg_1
                CntFP.cntsubFP_Disp(5)
                txt部門To.Focus()
                mblnERR_On = True
            End With
        Else
            CntFP.mcntFPstrMsg = ""
            CntFP.cntsubFP_Disp(5)
        End If
        'ERROR判定
        mblnChk_Cancel = False
        If mblnERR_On = True Then
            mblnChk_Cancel = True
        End If
        If txt部門To.NnsErrValue = True Then
            mblnChk_Cancel = True
        End If

    End Sub
#End Region

#Region "部門ナンバーFrom"

    ''' <summary>
    ''' For departments, Home triggers the copy as well as Enter. An empty From or "0" is never
    ''' copied.
    ''' </summary>
    Private Sub txt部門From_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt部門From.KeyDown
        If gudt項目Data(C_部門).mintCopyFlag = 1 Then
            If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Home Then
                If txt部門From.Text = Nothing Then Exit Sub
                If txt部門From.Text = "0" Then Exit Sub
                txt部門To.Text = txt部門From.Text
            End If
        End If
    End Sub

#End Region

#Region "マスタ検索表示"
    ''' <summary>
    ''' A double-click on either department box only calls subタグ処理. The text and name label are left
    ''' unchanged.
    ''' </summary>
    Private Sub txt部門From_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt部門From.DoubleClick
        subタグ処理()
    End Sub
    Private Sub txt部門To_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt部門To.DoubleClick
        subタグ処理()
    End Sub
    ''' <summary>
    ''' Does nothing when mintToTxtFlag is 1; otherwise it calls the same subタグ処理 as a double-click.
    ''' </summary>
    Private Sub lbl部門_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbl部門.MouseClick
        'TO項目を表示させない場合は、以下の処理は実行しない
        If gudt項目Data(C_部門).mintToTxtFlag = 1 Then Exit Sub
        subタグ処理()
    End Sub
#End Region

#End Region

#Region "コンボボックス処理"

#Region "コンボBOXセットFrom"
    ''' <summary>
    ''' While the list is open, the combo is widened to C_ComboBoxWidth at the department row's
    ''' mintPosY plus 6, with up to 10 visible items. DropDownClosed shrinks it back to 20 x 20.
    ''' </summary>
    Private Sub cbo部門From_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo部門From.DropDown
        cbo部門From.SetBounds(C_ComboBoxX_From, gudt項目Data(C_部門).mintPosY + 6, C_ComboBoxWidth, 20)
        cbo部門From.MaxDropDownItems = 10
    End Sub
#End Region

#Region "コンボBOXセットTo"
    Private Sub cbo部門To_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo部門To.DropDown
        cbo部門To.SetBounds(C_ComboBoxX_To, gudt項目Data(C_部門).mintPosY + 6, C_ComboBoxWidth, 20)
        cbo部門To.MaxDropDownItems = 10
    End Sub
#End Region

#Region "コンボクローズ時From"
    ''' <summary>
    ''' Restores the small 20 x 20 size at C_ComboBoxX_From_Min and refreshes. Focus then goes to
    ''' txt部門To, the same target the To combo uses.
    ''' </summary>
    Private Sub cbo部門From_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo部門From.DropDownClosed
        cbo部門From.SetBounds(C_ComboBoxX_From_Min, gudt項目Data(C_部門).mintPosY + 6, 20, 20)
        cbo部門From.Refresh()
        txt部門To.Focus()
    End Sub
#End Region

#Region "コンボクローズ時To"
    ''' <summary>
    ''' Restores the To combo to its small size at C_ComboBoxX_To_Min and returns focus to txt部門To.
    ''' </summary>
    Private Sub cbo部門To_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo部門To.DropDownClosed
        cbo部門To.SetBounds(C_ComboBoxX_To_Min, gudt項目Data(C_部門).mintPosY + 6, 20, 20)
        cbo部門To.Refresh()
        txt部門To.Focus()
    End Sub
#End Region

#Region "コンボ選択処理From"
    ''' <summary>
    ''' SelectedIndex is used directly as a row index into gdtbBumon, so the combo items must be in
    ''' the same order as the table rows. Format "###0" drops leading zeros from CD: "0012" becomes
    ''' "12".
    ''' </summary>
    Private Sub cbo部門From_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo部門From.SelectionChangeCommitted
        Dim drCurrent As DataRow

        drCurrent = gdtbBumon.Rows(cbo部門From.SelectedIndex)
        txt部門From.Text = Format(CInt(drCurrent.Item("CD")), "###0")
        lbl部門NmFrom.Text = drCurrent.Item("NM")
        txt部門From.Focus()
    End Sub
#End Region

#Region "コンボ選択処理To"
    ''' <summary>
    ''' Works like the From selection handler but fills txt部門To and lbl部門NmTo.
    ''' </summary>
    Private Sub cbo部門To_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo部門To.SelectionChangeCommitted
        Dim drCurrent As DataRow

        drCurrent = gdtbBumon.Rows(cbo部門To.SelectedIndex)
        txt部門To.Text = Format(CInt(drCurrent.Item("CD")), "###0")
        lbl部門NmTo.Text = drCurrent.Item("NM")
        txt部門To.Focus()
    End Sub
#End Region
#End Region

#Region "酒級移動"
    '参考 FMOD0300382 販売集計表
#Region "酒級From"
    ''' <summary>
    ''' Same empty-value pattern as the terminal From box, using the sake-grade row's mlngInitFrom
    ''' and no name lookup.
    ''' </summary>
    Private Sub txt酒級From_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt酒級From.LostFocus

        mblnERR_On = False
        mconCONTROL = Me.ActiveControl

        With txt酒級From

            '前項目にカーソルが移った場合で前項目でｴﾗｰの場合は何もしない
            If mblnChk_Cancel = True Or .NnsErrValue = True Then
                'ERROR発生時と前項目からｶｰｿﾙが移った場合で前項目ERROR無しの場合
            ElseIf .Text = Nothing Then
                .Text = gudt項目Data(C_酒級).mlngInitFrom

                .Focus()
                mblnERR_On = True
            End If

        End With

        'ERROR判定
        mblnChk_Cancel = False
        If mblnERR_On = True Then
            mblnChk_Cancel = True
        End If
        If txt酒級From.NnsErrValue = True Then
            mblnChk_Cancel = True
        End If


    End Sub

#End Region

#Region "酒級To"
    ''' <summary>
    ''' The sake-grade To box gets the mlngInitTo default when empty and then a numeric range check
    ''' against From, both skipped while mblnChk_Cancel or NnsErrValue is set.
    ''' </summary>
    Private Sub txt酒級To_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt酒級To.LostFocus
        mblnERR_On = False
        mconCONTROL = Me.ActiveControl
        With txt酒級To
            '前項目にカーソルが移った場合で前項目でｴﾗｰの場合は何もしない
            If mblnChk_Cancel = True Or .NnsErrValue = True Then
                'ERROR発生時と前項目からｶｰｿﾙが移った場合で前項目ERROR無しの場合
            Else
                If .Text = Nothing Then
                    .Text = gudt項目Data(C_酒級).mlngInitTo

                    .Focus()
                    mblnERR_On = True
                End If
                ' From 3 with To 1 gives the message and refocuses To; non-numeric text on either
                ' side skips the comparison.
                If Not IsNumeric(txt酒級From.Text) Or Not IsNumeric(txt酒級To.Text) Then
                    ' Text that is not a number is not compared.
                ElseIf CLng(txt酒級From.Text) > CLng(txt酒級To.Text) Then
                    '開始＞終了でｴﾗｰ
                    With gobjCommDB
                        If .FncGET_MSG(16, 16) Then CntFP.mcntFPstrMsg = .mstrMsg_1
                        CntFP.cntsubFP_Disp(5)
                        txt酒級To.Focus()
                        mblnERR_On = True
                    End With
                Else
                    CntFP.mcntFPstrMsg = ""
                    CntFP.cntsubFP_Disp(5)
                End If
            End If
        End With

        'ERROR判定
        mblnChk_Cancel = False
        If mblnERR_On = True Then
            mblnChk_Cancel = True
        End If
        If txt酒級To.NnsErrValue = True Then
            mblnChk_Cancel = True
        End If

    End Sub

#End Region

#Region "酒級"

    ''' <summary>
    ''' Only Enter triggers the copy here. An empty From or "0" is never copied into To.
    ''' </summary>
    Private Sub txt酒級From_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt酒級From.KeyDown
        If gudt項目Data(C_酒級).mintCopyFlag = 1 Then
            If e.KeyCode = Keys.Enter Then
                If txt酒級From.Text = Nothing Then Exit Sub
                If txt酒級From.Text = "0" Then Exit Sub '####### 2016/01/06追加
                txt酒級To.Text = txt酒級From.Text
            End If
        End If
    End Sub

#End Region
#End Region

#Region "顧客移動"
    '参考 FMOD0300503 顧客売上ランキング
#Region "顧客名称取得"

    ''' <summary>
    ''' Uses the shared gobjKmf buffer. ReDim without Preserve replaces mudtKMF with one fresh
    ''' element, which is filled with gintIni会社 and the code before fnc顧客_get runs. On success the
    ''' name is read back from element 0; otherwise an empty string is returned.
    ''' </summary>
    Private Function fncKmf_Nm_Get(ByVal lngCd As Long) As String
        With gobjKmf
            ReDim .mudtKMF(0)
            .mudtKMF(0).mintKAISYA = gintIni会社
            .mudtKMF(0).mlngCD = lngCd
            If .fnc顧客_get() = True Then
                fncKmf_Nm_Get = .mudtKMF(0).mstrNM
            Else
                fncKmf_Nm_Get = ""
            End If

        End With

    End Function

#End Region

#Region "顧客ナンバーFrom"
    ''' <summary>
    ''' Mirrors the department From handler, but each normal focus loss makes one fnc顧客_get call
    ''' through fncKmf_Nm_Get.
    ''' </summary>
    Private Sub txt顧客From_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt顧客From.LostFocus
        mblnERR_On = False
        mconCONTROL = Me.ActiveControl
        Dim lngKmf As Long

        'ホーム画面から呼ばれるか
        If mintHomeFlag = 1 Then
            txt顧客From.Text = mstrCd                               'コードセット
            lbl顧客NmFrom.Text = mstrNm                             '名称セット
            mintHomeFlag = 0
        Else

            With txt顧客From

                '前項目にカーソルが移った場合で前項目でｴﾗｰの場合は何もしない
                If mblnChk_Cancel = True Or .NnsErrValue = True Then
                    'ERROR発生時と前項目からｶｰｿﾙが移った場合で前項目ERROR無しの場合
                ElseIf .Text = Nothing Then
                    .Text = gudt項目Data(C_顧客).mlngInitFrom
                    .Focus()
                    mblnERR_On = True
                Else
                    ' Up to the first 13 characters are converted to Long, so "0000000000123"
                    ' looks up 123. Text of exactly "0" still goes through the lookup before its
                    ' name is blanked.
                    lngKmf = CLng(Mid(.Text, 1, 13))
                    lbl顧客NmFrom.Text = fncKmf_Nm_Get(lngKmf)

                    'ゼロの場合は顧客名称セットしない
                    If .Text = "0" Then lbl顧客NmFrom.Text = ""

                End If

            End With
        End If

        'ERROR判定
        mblnChk_Cancel = False
        If mblnERR_On = True Then
            mblnChk_Cancel = True
        End If
        If txt顧客From.NnsErrValue = True Then
            mblnChk_Cancel = True
        End If
    End Sub

#End Region

#Region "顧客ナンバーTo"
    ''' <summary>
    ''' The customer To box uses mlngInitTo as its empty default. The range check below runs after
    ''' both branches.
    ''' </summary>
    Private Sub txt顧客To_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt顧客To.LostFocus
        mblnERR_On = False
        mconCONTROL = Me.ActiveControl

        Dim lngKmf As Long
        'ホーム画面から呼ばれるか
        If mintHomeFlag = 1 Then
            txt顧客To.Text = mstrCd                                 'コードセット
            lbl顧客NmTo.Text = mstrNm                               '名称セット
            mintHomeFlag = 0

        Else

            With txt顧客To

                '前項目にカーソルが移った場合で前項目でｴﾗｰの場合は何もしない
                If mblnChk_Cancel = True Or .NnsErrValue = True Then
                    'ERROR発生時と前項目からｶｰｿﾙが移った場合で前項目ERROR無しの場合
                ElseIf .Text = Nothing Then
                    .Text = gudt項目Data(C_顧客).mlngInitTo
                    .Focus()
                    mblnERR_On = True
                Else
                    lngKmf = CLng(Mid(.Text, 1, 13))

                    lbl顧客NmTo.Text = fncKmf_Nm_Get(lngKmf)
                    ' "9999999999999" (thirteen nines) shows no name, just as "0" does for From.
                    If .Text = "9999999999999" Then
                        lbl顧客NmTo.Text = ""
                    End If
                End If
            End With
        End If
        ' This check is outside the branches, so a home-screen code set on To is also
        ' range-checked against From.
        If Not IsNumeric(txt顧客From.Text) Or Not IsNumeric(txt顧客To.Text) Then
            ' Text that is not a number is not compared.
        ElseIf CLng(txt顧客From.Text) > CLng(txt顧客To.Text) Then
            '開始＞終了でｴﾗｰ
            With gobjCommDB
                If .FncGET_MSG(16, 16) Then CntFP.mcntFPstrMsg = .mstrMsg_1
                CntFP.cntsubFP_Disp(5)
                txt顧客To.Focus()
                mblnERR_On = True
            End With
        Else
            CntFP.mcntFPstrMsg = ""
            CntFP.cntsubFP_Disp(5)
        End If

        'ERROR判定
        mblnChk_Cancel = False
        If mblnERR_On = True Then
            mblnChk_Cancel = True
        End If
        If txt顧客To.NnsErrValue = True Then
            mblnChk_Cancel = True
        End If

    End Sub
#End Region

#Region "顧客"

    ''' <summary>
    ''' Enter or Home copies From into To when the copy flag is set; an empty From or "0" leaves To
    ''' alone.
    ''' </summary>
    Private Sub txt顧客From_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt顧客From.KeyDown
        If gudt項目Data(C_顧客).mintCopyFlag = 1 Then
            If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Home Then
                If txt顧客From.Text = Nothing Then Exit Sub
                If txt顧客From.Text = "0" Then Exit Sub
                txt顧客To.Text = txt顧客From.Text
            End If
        End If

    End Sub

#End Region
#End Region

#Region "大分類移動"
    '参考 FMOD0380081 倉庫入荷原票帳票
#Region "大分類名称取得"

    ''' <summary>
    ''' Does the same primary-key lookup as the department helper, but on gdtbDbnri, and returns an
    ''' empty string for an unknown code.
    ''' </summary>
    Private Function fncDbnri_Nm_Get(ByVal intCd As Integer) As String

        Dim drwDbnri As DataRow                                  '該当大分類呼び出しデータ

        drwDbnri = gdtbDbnri.Rows.Find(New Object() {intCd})
        If drwDbnri Is Nothing Then
            fncDbnri_Nm_Get = ""
        Else
            fncDbnri_Nm_Get = drwDbnri.Item("NM").ToString
        End If

    End Function

#End Region

#Region "大分類コード"
    ''' <summary>
    ''' Mirrors the department From handler for major categories. Home-screen values are taken once,
    ''' an empty box gets mlngInitFrom, and otherwise the first four characters are looked up, with
    ''' "0" showing no name. No range check runs in this handler.
    ''' </summary>
    Private Sub txt大分類From_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt大分類From.LostFocus

        mblnERR_On = False
        mconCONTROL = Me.ActiveControl
        Dim intDbn As Integer

        'ホーム画面から呼ばれるか
        If mintHomeFlag = 1 Then
            txt大分類From.Text = mstrCd                               'コードセット
            lbl大分類NmFrom.Text = mstrNm                             '名称セット
            mintHomeFlag = 0
        Else

            With txt大分類From

                '前項目にカーソルが移った場合で前項目でｴﾗｰの場合は何もしない
                If mblnChk_Cancel = True Or .NnsErrValue = True Then
                    'ERROR発生時と前項目からｶｰｿﾙが移った場合で前項目ERROR無しの場合
                ElseIf .Text = Nothing Then
                    .Text = gudt項目Data(C_大分).mlngInitFrom
                    .Focus()
                    mblnERR_On = True
                Else
                    ' "0012" gives 12 as the lookup key; text longer than four characters is cut
                    ' before CInt.
                    intDbn = CInt(Mid(.Text, 1, 4))
                    lbl大分類NmFrom.Text = fncDbnri_Nm_Get(intDbn)

                    'ゼロの場合は大分類名称セットしない
                    If .Text = "0" Then lbl大分類NmFrom.Text = ""

                End If

            End With
        End If

        'ERROR判定
        mblnChk_Cancel = False
        If mblnERR_On = True Then
            mblnChk_Cancel = True
        End If
        If txt大分類From.NnsErrValue = True Then
            mblnChk_Cancel = True
        End If
    End Sub

#End Region

#End Region

End Class
