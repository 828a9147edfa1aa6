' Handles the function-key bar and code lookups for a report condition screen whose From/To text
' boxes hold range conditions. Mouse events from CntFP turn exit checking on these boxes on and
' off. Key-down events dispatch to closing, resetting, report output, staff lookup or settings.
' Each output key first checks the shared mblnERR_On flag, then records the checked radio group in
' gintRbnFlag, runs subSearch_Syori and continues only when mdecRec_Cnt is above zero.
' subHome_Key_Down opens a calendar or the shared gFrmMs_Get dialog and returns the choice through
' mstrCd, mstrNm and mintHomeFlag, while the subGet…NM routines build keyed code/name DataTables
' and have a per-master object fill them for gintIni会社.
Imports System.Data.OracleClient
Imports clsCommDB

Partial Public Class mFrmSK0421
    Inherits System.Windows.Forms.Form

#Region "  カーソル制御(マウスイベント)<CntFP_cntFkey_Mouse>"
    ''-----------------------------------------------------------------------------
    '   機能      :   Ｆキーボタン上にマウスが来た時の処理
    '
    '   返り値    :   なし
    '   機能説明  :   マウスカーソルがＦキーボタン上に来た時の処理を行う
    '
    '   備考      :
    '-----------------------------------------------------------------------------
    '
    Private Sub CntFP_cntFkey_Mouse(ByVal e As Boolean, ByVal intI As Integer) _
          Handles CntFP.cntFkey_Mouse

        ' When e is False the cursor has left the key bar, so exit checking is switched back on
        ' for all 60 From/To boxes and both flags are cleared, and normal validation on leaving a
        ' box resumes.
        If Not (e) Then
            mblnChk_Cancel = False
            mblnFButton_On = False
            txt日付From.NnsExitCheck = True
            txt時間From.NnsExitCheck = True
            txt店舗From.NnsExitCheck = True
            txt大分類From.NnsExitCheck = True
            txt分類From.NnsExitCheck = True
            txt部門From.NnsExitCheck = True
            txt仕入From.NnsExitCheck = True
            txtメーカーFrom.NnsExitCheck = True
            txtクラスFrom.NnsExitCheck = True
            txt商品From.NnsExitCheck = True
            txt担当From.NnsExitCheck = True
            txt顧客From.NnsExitCheck = True
            txt客層From.NnsExitCheck = True
            txt酒級From.NnsExitCheck = True
            txtレジ番号From.NnsExitCheck = True
            txt棚番号From.NnsExitCheck = True
            txt端末番号From.NnsExitCheck = True
            txt区分From.NnsExitCheck = True
            txt振替区分From.NnsExitCheck = True
            txt伝票番号From.NnsExitCheck = True
            txt特売From.NnsExitCheck = True
            txt委託From.NnsExitCheck = True
            txt移動先店舗From.NnsExitCheck = True
            txt年月From.NnsExitCheck = True
            txt伝票日付From.NnsExitCheck = True
            txt入荷日付From.NnsExitCheck = True
            txt発注日付From.NnsExitCheck = True
            txtダミー1From.NnsExitCheck = True
            txtダミー2From.NnsExitCheck = True
            txtダミー3From.NnsExitCheck = True

            ' The To boxes follow the same order as the From list above, so a box added to the
            ' form needs an entry in both lists and in the Tag switch below.
            txt日付To.NnsExitCheck = True
            txt時間To.NnsExitCheck = True
            txt店舗To.NnsExitCheck = True
            txt大分類To.NnsExitCheck = True
            txt分類To.NnsExitCheck = True
            txt部門To.NnsExitCheck = True
            txt仕入To.NnsExitCheck = True
            txtメーカーTo.NnsExitCheck = True
            txtクラスTo.NnsExitCheck = True
            txt商品To.NnsExitCheck = True
            txt担当To.NnsExitCheck = True
            txt顧客To.NnsExitCheck = True
            txt客層To.NnsExitCheck = True
            txt酒級To.NnsExitCheck = True
            txtレジ番号To.NnsExitCheck = True
            txt棚番号To.NnsExitCheck = True
            txt端末番号To.NnsExitCheck = True
            txt区分To.NnsExitCheck = True
            txt振替区分To.NnsExitCheck = True
            txt伝票番号To.NnsExitCheck = True
            txt特売To.NnsExitCheck = True
            txt委託To.NnsExitCheck = True
            txt移動先店舗To.NnsExitCheck = True
            txt年月To.NnsExitCheck = True
            txt伝票日付To.NnsExitCheck = True
            txt入荷日付To.NnsExitCheck = True
            txt発注日付To.NnsExitCheck = True
            txtダミー1To.NnsExitCheck = True
            txtダミー2To.NnsExitCheck = True
            txtダミー3To.NnsExitCheck = True

        ElseIf (intI = 1) Or (intI = 3) Or (intI = 13) Then
            ' Over keys 1, 3 or 13, only the focused box loses its exit check, so that moving to
            ' the button does not validate it. The box is found by its Tag: odd Tags 1 to 59 are
            ' From boxes and the next even Tag is the matching To box, e.g. Tag 6 turns off
            ' txt店舗To. A Tag outside 1 to 60 matches no case and changes nothing.
            Select Case CType(ActiveControl.Tag, Integer)
                Case 1                           '日付From
                    txt日付From.NnsExitCheck = False
                Case 2                           '日付To
                    txt日付To.NnsExitCheck = False
                Case 3                           '時間From
                    txt時間From.NnsExitCheck = False
                Case 4                           '時間To
                    txt時間To.NnsExitCheck = False
                Case 5                           '店舗From
                    txt店舗From.NnsExitCheck = False
                Case 6                           '店舗To
                    txt店舗To.NnsExitCheck = False
                Case 7                           '大分類From
                    txt大分類From.NnsExitCheck = False
                Case 8                           '大分類To
                    txt大分類To.NnsExitCheck = False
                Case 9                           '分類From
                    txt分類From.NnsExitCheck = False
                Case 10                          '分類To
                    txt分類To.NnsExitCheck = False
                Case 11                          '部門From
                    txt部門From.NnsExitCheck = False
                Case 12                          '部門To
                    txt部門To.NnsExitCheck = False
                Case 13                          '仕入From
                    txt仕入From.NnsExitCheck = False
                Case 14                          '仕入To
                    txt仕入To.NnsExitCheck = False
                Case 15                          'メーカーFrom
                    txtメーカーFrom.NnsExitCheck = False
                Case 16                          'メーカーTo
                    txtメーカーTo.NnsExitCheck = False
                Case 17                          'クラスFrom
                    txtクラスFrom.NnsExitCheck = False
                Case 18                          'クラスTo
                    txtクラスTo.NnsExitCheck = False
                Case 19                          '商品From
                    txt商品From.NnsExitCheck = False
                Case 20                          '商品To
                    txt商品To.NnsExitCheck = False
                Case 21                          '担当From
                    txt担当From.NnsExitCheck = False
                Case 22                          '担当To
                    txt担当To.NnsExitCheck = False
                Case 23                          '顧客From
                    txt顧客From.NnsExitCheck = False
                Case 24                          '顧客To
                    txt顧客To.NnsExitCheck = False
                Case 25                          '客層From
                    txt客層From.NnsExitCheck = False
                Case 26                          '客層To
                    txt客層To.NnsExitCheck = False
                Case 27                          '酒級From
                    txt酒級From.NnsExitCheck = False
                Case 28                          '酒級To
                    txt酒級To.NnsExitCheck = False
                Case 29                          'レジ番号From
                    txtレジ番号From.NnsExitCheck = False
                Case 30                          'レジ番号To
                    txtレジ番号To.NnsExitCheck = False
                Case 31                          '棚番号From
                    txt棚番号From.NnsExitCheck = False
                Case 32                          '棚番号To
                    txt棚番号To.NnsExitCheck = False
                Case 33                          '端末番号From
                    txt端末番号From.NnsExitCheck = False
                Case 34                          '端末番号To
                    txt端末番号To.NnsExitCheck = False
                Case 35                          '区分From
                    txt区分From.NnsExitCheck = False
                Case 36                          '区分To
                    txt区分To.NnsExitCheck = False
                Case 37                          '振替区分From
                    txt振替区分From.NnsExitCheck = False
                Case 38                          '振替区分To
                    txt振替区分To.NnsExitCheck = False
                Case 39                          '伝票番号From
                    txt伝票番号From.NnsExitCheck = False
                Case 40                          '伝票番号To
                    txt伝票番号To.NnsExitCheck = False
                Case 41                          '特売From
                    txt特売From.NnsExitCheck = False
                Case 42                          '特売To
                    txt特売To.NnsExitCheck = False
                Case 43                          '委託From
                    txt委託From.NnsExitCheck = False
                Case 44                          '委託To
                    txt委託To.NnsExitCheck = False
                Case 45                          '移動先店舗From
                    txt移動先店舗From.NnsExitCheck = False
                Case 46                          '移動先店舗To
                    txt移動先店舗To.NnsExitCheck = False
                Case 47                          '年月From
                    txt年月From.NnsExitCheck = False
                Case 48                          '年月To
                    txt年月To.NnsExitCheck = False
                Case 49                          '伝票日付From
                    txt伝票日付From.NnsExitCheck = False
                Case 50                          '伝票日付To
                    txt伝票日付To.NnsExitCheck = False
                Case 51                          '入荷日付From
                    txt入荷日付From.NnsExitCheck = False
                Case 52                          '入荷日付To
                    txt入荷日付To.NnsExitCheck = False
                Case 53                          '発注日付From
                    txt発注日付From.NnsExitCheck = False
                Case 54                          '発注日付To
                    txt発注日付To.NnsExitCheck = False
                Case 55                          'ダミー1From
                    txtダミー1From.NnsExitCheck = False
                Case 56                          'ダミー1To
                    txtダミー1To.NnsExitCheck = False
                Case 57                          'ダミー2From
                    txtダミー2From.NnsExitCheck = False
                Case 58                          'ダミー2To
                    txtダミー2To.NnsExitCheck = False
                Case 59                          'ダミー3From
                    txtダミー3From.NnsExitCheck = False
                Case 60                          'ダミー3To
                    txtダミー3To.NnsExitCheck = False
            End Select

            ' mblnChk_Cancel becomes True only when an error is already pending and no F-button
            ' action is flagged; in every other case it keeps the value it had.
            If mblnERR_On = True And mblnFButton_On = False Then
                mblnChk_Cancel = True
            End If
        End If
    End Sub

#End Region

#Region "　 カーソル制御(キーダウンイベント)<CntFP_cntFkey_Down>"
    ''-----------------------------------------------------------------------------
    '   機能      :   Ｆキーボタンを押された時の処理
    '
    '   返り値    :   Ｆキーの調整（Integer)（0 to 11）
    '   機能説明  :   Ｆキーボタンが押された時の処理を行う
    '
    '   備考      :
    '-----------------------------------------------------------------------------
    '
    Private Sub CntFP_cntFkey_Down(ByVal e As Integer) _
          Handles CntFP.cntFkey_Down

    '------------------ローカル変数定義エリア---------------------------------
        Dim objReport As New mFrmRptPrint
        ' Holds the return of fncPDFFile_Out; the PDF preview opens only when it is 0.
        Dim intRtn As Integer

        ' The global gcntFP is pointed at this form's key bar before any branch runs, so code that
        ' reads gcntFP during this key's handling sees this bar.
        gcntFP = CntFP

        '個別情報の初期値をセット
        CntFP.mcntFPintPbar(1) = 0              'プログレスバー（全体）リセット
        ' Each value is written first and its display refreshed after: 6 follows the progress bar
        ' reset and 5 follows the message reset, the same pairing the branches below use after
        ' setting a message.
        CntFP.cntsubFP_Disp(6)
        CntFP.mcntFPstrMsg = ""
        CntFP.cntsubFP_Disp(5)

        ' e is the key constant from the bar; a value matching no case does nothing beyond the
        ' resets above.
        Select Case e

            Case F終了                                  ' 終了キーが押された時の処理
                Me.Close()

            Case F中止                                  ' 中止キーが押された時の処理
                ' Stop returns the screen to its initial state through sub画面初期化; no search or
                ' output takes place.
                sub画面初期化()

            Case F印刷                                  ' 表示キーが押された時の処理
                ' While an error is pending, message 17 from gobjCommDB is shown on the key bar
                ' and no search or output runs. The same guard opens every output key.
                If mblnERR_On = True Then
                    With gobjCommDB
                        If .FncGET_MSG(17, 17) = True Then
                            CntFP.mcntFPstrMsg = .mstrMsg_1
                        End If
                    End With
                    CntFP.cntsubFP_Disp(5)
                Else
                    ' The four radio groups are tested in order and the first checked one sets the
                    ' value, e.g. rbn3_1 checked gives 3. If none is checked, gintRbnFlag keeps
                    ' its previous value.
                    If rbn1_1.Checked Then
                        gintRbnFlag = 1
                    ElseIf rbn2_1.Checked Then
                        gintRbnFlag = 2
                    ElseIf rbn3_1.Checked Then
                        gintRbnFlag = 3
                    ElseIf rbn4_1.Checked Then
                        gintRbnFlag = 4
                    End If

                    ' The search must run before the count test below, because mdecRec_Cnt is read
                    ' straight after it returns.
                    subSearch_Syori()

                    '確認対象件数が０件の場合、メッセージ出力（データがありません・・）
                    If mdecRec_Cnt > 0 Then
                        ' The print type is set before ShowDialog so that it is in place when the
                        ' report form opens. objReport is created once per key event and is
                        ' disposed after the modal dialog closes.
                        gintPrintType = emRptPrtType.即印刷
                        objReport.ShowDialog()
                        objReport.Dispose()
                        objReport = Nothing
                    End If
                End If
            Case F即印刷                                ' 即印字キーが押された時の処理
                If mblnERR_On = True Then
                    With gobjCommDB         '2006/03/03
                        If .FncGET_MSG(17, 17) = True Then
                            CntFP.mcntFPstrMsg = .mstrMsg_1
                        End If
                    End With
                    CntFP.cntsubFP_Disp(5)
                Else
                    If rbn1_1.Checked Then
                        gintRbnFlag = 1
                    ElseIf rbn2_1.Checked Then
                        gintRbnFlag = 2
                    ElseIf rbn3_1.Checked Then
                        gintRbnFlag = 3
                    ElseIf rbn4_1.Checked Then
                        gintRbnFlag = 4
                    End If

                    subSearch_Syori()
                    '確認対象件数が０件の場合、メッセージ出力（データがありません・・）
                    If mdecRec_Cnt > 0 Then
                        ' Same flow as the print key but with the immediate-print type.
                        gintPrintType = emRptPrtType.即印字
                        objReport.ShowDialog()
                        objReport.Dispose()
                        objReport = Nothing
                    End If

                    With gobjCommDB
                        ' Message 25 follows the count test rather than sitting inside it, so it
                        ' is shown whether or not any records were found.
                        If .FncGET_MSG(25, 25) = True Then
                            CntFP.mcntFPstrMsg = .mstrMsg_1
                        End If
                    End With
                    CntFP.cntsubFP_Disp(5)
                End If

            Case FＰＤＦ                                ' ＰＤＦキーが押された時の処理
                If mblnERR_On = True Then
                    With gobjCommDB
                        If .FncGET_MSG(17, 17) = True Then
                            CntFP.mcntFPstrMsg = .mstrMsg_1
                        End If
                    End With
                    CntFP.cntsubFP_Disp(5)
                Else
                    If rbn1_1.Checked Then
                        gintRbnFlag = 1
                    ElseIf rbn2_1.Checked Then
                        gintRbnFlag = 2
                    ElseIf rbn3_1.Checked Then
                        gintRbnFlag = 3
                    ElseIf rbn4_1.Checked Then
                        gintRbnFlag = 4
                    End If

                    subSearch_Syori()
                    '確認対象件数が０件の場合、メッセージ出力（データがありません・・）
                    If mdecRec_Cnt > 0 Then
                        With gobjCommDB         '2006/03/02
                            ' Message 28 is fetched and displayed before fncPDFFile_Out is called.
                            If .FncGET_MSG(28, 28) = True Then
                                CntFP.mcntFPstrMsg = .mstrMsg_1
                            End If
                        End With
                        CntFP.cntsubFP_Disp(5)
                        intRtn = fncPDFFile_Out()
                        ' Only a return of 0 opens the preview with the PDF type; any other value
                        ' leaves objReport unshown.
                        If intRtn = 0 Then
                            gintPrintType = emRptPrtType.PDF
                            objReport.ShowDialog()
                            objReport.Dispose()
                            objReport = Nothing
                        End If
                    Else                                '2003/04/03
                        ' With no records, this block only clears the message; nothing is fetched
                        ' from gobjCommDB.
                        With gobjCommDB
                            CntFP.mcntFPstrMsg = ""
                        End With
                        CntFP.cntsubFP_Disp(5)
                    End If
                End If

            Case FＣＳＶ                                ' ＣＳＶキーが押された時の処理
                'システムエラーを検知
                If mblnERR_On = True Then
                    With gobjCommDB
                        If .FncGET_MSG(17, 17) = True Then
                            CntFP.mcntFPstrMsg = .mstrMsg_1
                        End If
                    End With
                    CntFP.cntsubFP_Disp(5)
                Else
                    If rbn1_1.Checked Then
                        gintRbnFlag = 1
                    ElseIf rbn2_1.Checked Then
                        gintRbnFlag = 2
                    ElseIf rbn3_1.Checked Then
                        gintRbnFlag = 3
                    ElseIf rbn4_1.Checked Then
                        gintRbnFlag = 4
                    End If

                    subSearch_Syori()
                    '確認対象件数が０件の場合、メッセージ出力（データがありません・・）
                    If mdecRec_Cnt > 0 Then
                        ' CSV output has no preview step: subＣＳＶ書出処理 is called directly and
                        ' objReport is not shown in this branch.
                        subＣＳＶ書出処理()
                    Else
                        CntFP.mcntFPstrMsg = ""
                        CntFP.cntsubFP_Disp(5)
                    End If
                End If

            Case F担当                                  ' 担当者キーが押された時の処理
                ' The lookup starts from 日付From, where the staff path ends, also after a click on the key
                txt日付From.Focus()
                ' Tag 0 selects gudt項目Data(0), whose mintHome gives the master kind. Tag 0 also
                ' sends the chosen code to the staff slot of CntHP instead of to an input box.
                subHome_Key_Down(0)

            Case F設定                                  ' 設定キーが押された時の処理
                ' The settings form is shown modally; control returns here only after it closes.
                Dim frm設定 As New FrmSK0421_設定
                frm設定.ShowDialog()

        End Select

        e = 0
        Return
    End Sub
#End Region

#Region "   個別情報操作 <subHome_Key_Down>"
    ''' <summary>
    ''' intTag indexes gudt項目Data, and its mintHome chooses the lookup: 99 opens a calendar and any
    ''' other value opens gFrmMs_Get for that master kind. On success mintHomeFlag is 1 and
    ''' mstrCd/mstrNm hold the choice.
    ''' </summary>
    Private Sub subHome_Key_Down(ByVal intTag As Integer)

        Dim intResult As Integer
        Dim intFromCd As Integer

        intFromCd = gudt項目Data(intTag).mintHome

        ' The outputs are cleared first, so a cancelled or refused lookup leaves an empty code, an
        ' empty name and a flag of 0.
        mstrCd = ""
        mstrNm = ""
        mintHomeFlag = 0

        intResult = 0
        Select Case intFromCd
            Case 99
                ' The calendar is chosen by the field-level mintTag, not by intTag: Tags 1, 47,
                ' 49, 51 and 53 are From date boxes and get the From calendar. Any other Tag with
                ' home code 99 shows nothing. The chosen date is written back by the DateSelected
                ' handlers below.
                If (mintTag = 1) Or (mintTag = 47) _
                           Or (mintTag = 49) Or (mintTag = 51) Or (mintTag = 53) Then
                    mclMCalenderFrom.Visible = True
                    mclMCalenderFrom.Enabled = True
                ElseIf (mintTag = 2) Or (mintTag = 48) _
                           Or (mintTag = 50) Or (mintTag = 52) Or (mintTag = 54) Then
                    ' Tags 2, 48, 50, 52 and 54 are the matching To boxes and get the To calendar.
                    mclMCalenderTo.Visible = True
                    mclMCalenderTo.Enabled = True
                End If
            Case Else
                With gFrmMs_Get
                    ' These master kinds are looked up within one store. The dialog opens only
                    ' when store input is enabled and the store range is a single numeric store;
                    ' otherwise intResult stays 0 and nothing is shown. The store text is converted
                    ' to Long here.
                    If (intFromCd = 4) Or (intFromCd = 10) Or _
                       (intFromCd = 18) Or (intFromCd = 20) Or (intFromCd = 28) Then
                        ' IsNumeric is checked on the From text only, and From and To are compared
                        ' as text. For example, From "12" and To "12" set both conditions to 12
                        ' and open the dialog, while From "12" and To "15" leave intResult at 0.
                        If gudt項目Data(C_店舗).mintFlag = 1 And IsNumeric(txt店舗From.Text) Then	    '店舗から入力可能
                            If gudt項目Data(C_店舗).mintToTxtFlag = 1 Then  'To入力フラグがON
                                If txt店舗From.Text = txt店舗To.Text Then   '店舗From/Toが１店舗の場合
                                    .mlngInCond1_From = txt店舗From.Text
                                    .mlngInCond1_To = txt店舗To.Text
                                    intResult = 1
                                End If
                            Else       'To入力フラグがOFF
                                ' With To input off, the From store fills both ends of the
                                ' condition, e.g. "12" gives 12 to 12.
                                .mlngInCond1_From = txt店舗From.Text
                                .mlngInCond1_To = txt店舗From.Text
                                intResult = 1
                            End If
                        End If

                    Else
                        ' For every other master kind the first condition is cleared and the
                        ' dialog always opens, with no store scope.
                        .mblnInCond1_Flag = False
                        .mstrInCond1_Name = ""                         'Ｆ４条件名称初期化
                        .mlngInCond1_From = 0                       'Ｆ４条件コード初期化
                        .mlngInCond1_To = 0
                        intResult = 1

                    End If

                    ' The second condition is always cleared and the master kind and company
                    ' always set before the dialog opens. mblnChk_Cancel is raised before
                    ' ShowDialog, while the dialog holds focus.
                    If intResult = 1 Then

                        .mblnInCond2_Flag = False                       'Ｆ４条件コードセット
                        .mstrInCond2_Name = ""                         'Ｆ４条件名称初期化
                        .mlngInCond2_From = 0                       'Ｆ４条件コード初期化
                        .mlngInCond2_To = 0
                        .mintInMaster = intFromCd                      'マスター区分
                        .mintInKaisya = gintIni会社
                        mblnChk_Cancel = True
                        ' The dialog is made 500 high when mblnInCond1_Flag is True. The
                        ' store-scoped branch does not assign that flag, so there it keeps
                        ' whatever value the dialog already holds.
                        If .mblnInCond1_Flag = True Then
                            .Height = 500   'コード・名称取得画面の縦サイズ変更
                            If .mblnInCond2_Flag = True Then .Height = 525
                        End If
                        .ShowDialog()                              ' コード・名称取得画面へ
                        ' mblnOutFlag True means a code was picked; the branch then formats the
                        ' code by the master kind that was passed in.
                        If .mblnOutFlag = True Then
                            mintHomeFlag = 1
                            ' Each pattern is '#' placeholders ending in '0', which prints the
                            ' code with no leading zeros and no digit limit, e.g. 42 gives "42"
                            ' and 0 gives "0". A master kind missing from this list leaves mstrCd
                            ' and mstrNm empty even though mintHomeFlag is already 1, and focus
                            ' stays where it is.
                            Select Case .mintInMaster
                                Case 3
                                    mstrCd = Format(.mlngOutCD, "####0")          '取得コードをセット
                                    mstrNm = gFrmMs_Get.mstrOutNM                       '取得名称をセット
                                    ' Focus moves forward to the next tab-stop control, including
                                    ' nested ones, wrapping past the last control.
                                    Me.SelectNextControl(ActiveControl, True, True, True, True)
                                Case 4
                                    mstrCd = Format(.mlngOutCD, "###0")           '取得コードをセット
                                    mstrNm = gFrmMs_Get.mstrOutNM                       '取得名称をセット
                                    Me.SelectNextControl(ActiveControl, True, True, True, True)
                                Case 5
                                    mstrCd = Format(.mlngOutCD, "###0")           '取得コードをセット
                                    mstrNm = gFrmMs_Get.mstrOutNM                       '取得名称をセット
                                    Me.SelectNextControl(ActiveControl, True, True, True, True)
                                Case 6
                                    mstrCd = Format(.mlngOutCD, "###0")           '取得コードをセット
                                    mstrNm = gFrmMs_Get.mstrOutNM                       '取得名称をセット
                                    Me.SelectNextControl(ActiveControl, True, True, True, True)
                                Case 7
                                    mstrCd = Format(.mlngOutCD, "###0")           '取得コードをセット
                                    mstrNm = gFrmMs_Get.mstrOutNM                       '取得名称をセット
                                    Me.SelectNextControl(ActiveControl, True, True, True, True)
                                Case 8
                                    mstrCd = Format(.mlngOutCD, "#####0")          '取得コードをセット
                                    mstrNm = gFrmMs_Get.mstrOutNM                       '取得名称をセット
                                    Me.SelectNextControl(ActiveControl, True, True, True, True)
                                Case 9
                                    mstrCd = Format(.mlngOutCD, "########0")          '取得コードをセット
                                    mstrNm = gFrmMs_Get.mstrOutNM                           '取得名称をセット
                                    Me.SelectNextControl(ActiveControl, True, True, True, True)
                                Case 10
                                    mstrCd = Format(.mlngOutCD, "############0")          '取得コードをセット
                                    mstrNm = gFrmMs_Get.mstrOutNM                           '取得名称をセット
                                    Me.SelectNextControl(ActiveControl, True, True, True, True)
                                Case 14
                                    mstrCd = Format(.mlngOutCD, "####0")          '取得コードをセット
                                    mstrNm = gFrmMs_Get.mstrOutNM                             '取得名称をセット
                                    Me.SelectNextControl(ActiveControl, True, True, True, True)
                                Case 22
                                    mstrCd = Format(.mlngOutCD, "############0")       '取得コードをセット
                                    mstrNm = gFrmMs_Get.mstrOutNM                              '取得名称をセット
                                    Me.SelectNextControl(ActiveControl, True, True, True, True)
                                Case 23
                                    mstrCd = Format(.mlngOutCD, "###0")          '取得コードをセット
                                    mstrNm = gFrmMs_Get.mstrOutNM                               '取得名称をセット
                                    Me.SelectNextControl(ActiveControl, True, True, True, True)
                                Case 18
                                    mstrCd = Format(.mlngOutCD, "##0")          '取得コードをセット
                                    mstrNm = gFrmMs_Get.mstrOutNM                               '取得名称をセット
                                    Me.SelectNextControl(ActiveControl, True, True, True, True)
                                Case 20
                                    mstrCd = Format(.mlngOutCD, "##0")          '取得コードをセット
                                    mstrNm = gFrmMs_Get.mstrOutNM                               '取得名称をセット
                                    Me.SelectNextControl(ActiveControl, True, True, True, True)
                                Case 28
                                    mstrCd = Format(.mlngOutCD, "##0")          '取得コードをセット
                                    mstrNm = gFrmMs_Get.mstrOutNM                               '取得名称をセット
                                    Me.SelectNextControl(ActiveControl, True, True, True, True)
                            End Select

                            ' The staff path resets mintHomeFlag to 0, so the success flag reads 0
                            ' even though mstrCd and mstrNm hold the chosen values. The code goes
                            ' to slot 8 of CntHP before subTANTO_Get runs.
                            If intTag = 0 Then
                                '担当者コードは入力項目に渡さない
                                mintHomeFlag = 0
                                '担当者のみF6の担当者欄に設定
                                CntHP.mcntHP_NAME(8) = Format(.mlngOutCD, "####0")
                                Call subTANTO_Get(True)
                                Me.SelectNextControl(ActiveControl, True, True, True, True)

                                '画面下段を切り替え
                                Call subFkey_Function()

                                '次の項目へカーソルセット
                                txt日付From.Focus()
                            End If
                        Else
                            ' A cancelled staff lookup still switches the lower key display, so
                            ' the bar changes whether or not a code was picked.
                            If intTag = 0 Then
                                '画面下段を切り替え
                                Call subFkey_Function()

                            End If
                        End If
                    End If

                End With
        End Select

    End Sub
#End Region

#Region "   個別情報操作（日付選択) <mclMCalenderFrom_DateSelected> "
    ''' <summary>
    ''' Writes the calendar's SelectionEnd into the box picked by mintTag. The date is turned into
    ''' text with the current culture's short date format.
    ''' </summary>
    Private Sub mclMCalenderFrom_DateSelected(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) _
                Handles mclMCalenderFrom.DateSelected

        Select Case mintTag
            Case 1
                txt日付From.Text = CType(mclMCalenderFrom.SelectionEnd, String)
            Case 47
                ' The year-month box keeps only the first 7 characters of the date text, which is
                ' the year and month part for a culture whose short date is yyyy/MM/dd.
                txt年月From.Text = Mid(CType(mclMCalenderFrom.SelectionEnd, String), 1, 7)
            Case 49
                txt伝票日付From.Text = CType(mclMCalenderFrom.SelectionEnd, String)
            Case 51
                txt入荷日付From.Text = CType(mclMCalenderFrom.SelectionEnd, String)
            Case 53
                txt発注日付From.Text = CType(mclMCalenderFrom.SelectionEnd, String)
        End Select

        ' The calendar is hidden and disabled for any Tag, including one that matches no case and
        ' writes nothing; subHome_Key_Down shows it again on the next lookup.
        mclMCalenderFrom.Visible = False
        mclMCalenderFrom.Enabled = False
    End Sub

    Private Sub mclMCalenderTo_DateSelected(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) _
                Handles mclMCalenderTo.DateSelected

        ' Mirrors the From handler for the To boxes with Tags 2, 48, 50, 52 and 54.
        Select Case mintTag
            Case 2
                txt日付To.Text = CType(mclMCalenderTo.SelectionEnd, String)
            Case 48
                ' As for the From box, only the first 7 characters of the culture-formatted date
                ' are kept.
                txt年月To.Text = Mid(CType(mclMCalenderTo.SelectionEnd, String), 1, 7)
            Case 50
                txt伝票日付To.Text = CType(mclMCalenderTo.SelectionEnd, String)
            Case 52
                txt入荷日付To.Text = CType(mclMCalenderTo.SelectionEnd, String)
            Case 54
                txt発注日付To.Text = CType(mclMCalenderTo.SelectionEnd, String)
        End Select

        mclMCalenderTo.Visible = False
        mclMCalenderTo.Enabled = False
    End Sub
#End Region

#Region "   マスタ名称取得 "


#Region "店舗マスタコード->名称取得 <subGetTenpoNM>"
    ''-----------------------------------------------------------------------------
    '   機能      :   店舗マスタの名称をコードより取得する
    '
    '   返り値    :
    '   機能説明  :
    '
    '   備考      :
    '-----------------------------------------------------------------------------
    Private Sub subGetTenpoNM()
        '------------------ローカル変数定義エリア---------------------------------

        Dim strCommand As String = ""
        ' Builds the store table: an Int32 CD column as the only primary key, plus NM, then
        ' gobjTenpo fills it. Columns.Add raises DuplicateNameException for a name already
        ' present, so this runs once per gdtbTenpo instance.
        Dim PrimaryKey(0) As DataColumn
        '------------------ローカル変数定義エリア---------------------------------


        'データテーブルのスキーマを定義
        PrimaryKey(0) = gdtbTenpo.Columns.Add("CD", Type.GetType("System.Int32"))
        ' The key is set before the fill, so rows can be found by code with Rows.Find, and a row
        ' repeating a CD is rejected by the key constraint.
        gdtbTenpo.PrimaryKey() = PrimaryKey

        gdtbTenpo.Columns.Add("NM", Type.GetType("System.String"))

        With gobjTenpo
            ' The company is set on gobjTenpo before the fill, because the fill call receives only
            ' the table.
            .mintKAISYA = gintIni会社
            .fncSQL_DataTable_Index_Get(gdtbTenpo)
        End With
    End Sub
#End Region

#Region "DB分類マスタコード->名称取得 <subGetDbnriNM>"
    ''-----------------------------------------------------------------------------
    '   機能      :   DB分類マスタの名称をコードより取得する
    '
    '   返り値    :
    '   機能説明  :
    '
    '   備考      :
    '-----------------------------------------------------------------------------
    '
    Private Sub subGetDbnriNM()
        '------------------ローカル変数定義エリア---------------------------------

        Dim strCommand As String = ""
        ' Same schema and fill order as the store table: CD (Int32) as the key, then NM, then the
        ' company, then the fill, with the same once-per-table limit.
        Dim PrimaryKey(0) As DataColumn
        '------------------ローカル変数定義エリア---------------------------------


        'データテーブルのスキーマを定義
        PrimaryKey(0) = gdtbDbnri.Columns.Add("CD", Type.GetType("System.Int32"))
        gdtbDbnri.PrimaryKey() = PrimaryKey

        gdtbDbnri.Columns.Add("NM", Type.GetType("System.String"))

        With gobjDbnri
            .mintKAISYA = gintIni会社
            .fncSQL_DataTable_Index_Get(gdtbDbnri)
        End With
    End Sub
#End Region

#Region "分類マスタコード->名称取得 <subGetBunriNM>"
    ''-----------------------------------------------------------------------------
    '   機能      :   分類マスタの名称をコードより取得する
    '
    '   返り値    :
    '   機能説明  :
    '
    '   備考      :
    '-----------------------------------------------------------------------------
    '
    Private Sub subGetBunriNM()
        '------------------ローカル変数定義エリア---------------------------------

        Dim strCommand As String = ""
        ' Same keyed CD/NM schema, company-then-fill order and once-per-table limit as the store
        ' table.
        Dim PrimaryKey(0) As DataColumn
        '------------------ローカル変数定義エリア---------------------------------


        'データテーブルのスキーマを定義
        PrimaryKey(0) = gdtbBunri.Columns.Add("CD", Type.GetType("System.Int32"))
        gdtbBunri.PrimaryKey() = PrimaryKey

        gdtbBunri.Columns.Add("NM", Type.GetType("System.String"))

        With gobjBunri
            .mintKAISYA = gintIni会社
            .fncSQL_DataTable_Index_Get(gdtbBunri)
        End With
    End Sub
#End Region

#Region "部門マスタコード->名称取得 <subGetBumonNM>"
    ''-----------------------------------------------------------------------------
    '   機能      :   部門マスタの名称をコードより取得する
    '
    '   返り値    :
    '   機能説明  :
    '
    '   備考      :
    '-----------------------------------------------------------------------------
    '
    Private Sub subGetBumonNM()
        '------------------ローカル変数定義エリア---------------------------------

        Dim strCommand As String = ""
        ' Same keyed CD/NM schema and order as the store table; gobjBumon takes the company
        ' through mintKaisya.
        Dim PrimaryKey(0) As DataColumn
        '------------------ローカル変数定義エリア---------------------------------


        'データテーブルのスキーマを定義
        PrimaryKey(0) = gdtbBumon.Columns.Add("CD", Type.GetType("System.Int32"))
        gdtbBumon.PrimaryKey() = PrimaryKey

        gdtbBumon.Columns.Add("NM", Type.GetType("System.String"))

        With gobjBumon
            .mintKaisya = gintIni会社
            .fncSQL_DataTable_Index_Get(gdtbBumon)
        End With
    End Sub
#End Region

#Region "仕入先マスタコード->名称取得 <subGetSiireNM>"
    ''-----------------------------------------------------------------------------
    '   機能      :   仕入先マスタの名称をコードより取得する
    '
    '   返り値    :
    '   機能説明  :
    '
    '   備考      :
    '-----------------------------------------------------------------------------
    '
    Private Sub subGetSiireNM()
        '------------------ローカル変数定義エリア---------------------------------

        Dim strCommand As String = ""
        ' Same keyed CD/NM schema, company-then-fill order and once-per-table limit as the store
        ' table.
        Dim PrimaryKey(0) As DataColumn
        '------------------ローカル変数定義エリア---------------------------------


        'データテーブルのスキーマを定義
        PrimaryKey(0) = gdtbSiire.Columns.Add("CD", Type.GetType("System.Int32"))
        gdtbSiire.PrimaryKey() = PrimaryKey

        gdtbSiire.Columns.Add("NM", Type.GetType("System.String"))

        With gobjSiire
            .mintKAISYA = gintIni会社
            .fncSQL_DataTable_Index_Get(gdtbSiire)
        End With
    End Sub
#End Region

#Region "メーカーマスタコード->名称取得 <subGetMakerNM>"
    ''-----------------------------------------------------------------------------
    '   機能      :   メーカーマスタの名称をコードより取得する
    '
    '   返り値    :
    '   機能説明  :
    '
    '   備考      :
    '-----------------------------------------------------------------------------
    '
    Private Sub subGetMakerNM()
        '------------------ローカル変数定義エリア---------------------------------

        Dim strCommand As String = ""
        ' Same keyed CD/NM schema and order as the store table; gobjMaker takes the company
        ' through mintKaisya.
        Dim PrimaryKey(0) As DataColumn
        '------------------ローカル変数定義エリア---------------------------------


        'データテーブルのスキーマを定義
        PrimaryKey(0) = gdtbMaker.Columns.Add("CD", Type.GetType("System.Int32"))
        gdtbMaker.PrimaryKey() = PrimaryKey

        gdtbMaker.Columns.Add("NM", Type.GetType("System.String"))

        With gobjMaker
            .mintKaisya = gintIni会社
            .fncSQL_DataTable_Index_Get(gdtbMaker)
        End With
    End Sub
#End Region

#Region "クラスマスタコード->名称取得 <subGetClassNM>"
    ''-----------------------------------------------------------------------------
    '   機能      :   クラスマスタの名称をコードより取得する
    '
    '   返り値    :
    '   機能説明  :
    '
    '   備考      :
    '-----------------------------------------------------------------------------
    '
    Private Sub subGetClassNM()
        '------------------ローカル変数定義エリア---------------------------------

        Dim strCommand As String = ""
        ' Same keyed CD/NM schema and order as the store table; gobjClass takes the company
        ' through mintKaisya.
        Dim PrimaryKey(0) As DataColumn
        '------------------ローカル変数定義エリア---------------------------------


        'データテーブルのスキーマを定義
        PrimaryKey(0) = gdtbClass.Columns.Add("CD", Type.GetType("System.Int32"))
        gdtbClass.PrimaryKey() = PrimaryKey

        gdtbClass.Columns.Add("NM", Type.GetType("System.String"))

        With gobjClass
            .mintKaisya = gintIni会社
            .fncSQL_DataTable_Index_Get(gdtbClass)
        End With
    End Sub
#End Region

#Region "担当者マスタコード->名称取得 <subGetTantoNM>"
    ''-----------------------------------------------------------------------------
    '   機能      :   担当者マスタの名称をコードより取得する
    '
    '   返り値    :
    '   機能説明  :
    '
    '   備考      :
    '-----------------------------------------------------------------------------
    '
    Private Sub subGetTantoNM()
        '------------------ローカル変数定義エリア---------------------------------

        Dim strCommand As String = ""
        ' Same layout as the other masters, except that CD is typed Int64 here.
        Dim PrimaryKey(0) As DataColumn
        '------------------ローカル変数定義エリア---------------------------------


        'データテーブルのスキーマを定義
        PrimaryKey(0) = gdtbTanto.Columns.Add("CD", Type.GetType("System.Int64"))
        ' With the Int64 key, staff codes are looked up with Rows.Find, and a repeated code is
        ' rejected just as in the Int32 tables.
        gdtbTanto.PrimaryKey() = PrimaryKey

        gdtbTanto.Columns.Add("NM", Type.GetType("System.String"))

        With gobjTanto
            .mintKAISYA = gintIni会社
            .fncSQL_DataTable_Index_Get(gdtbTanto)
        End With
    End Sub
#End Region

#Region "レジ番号マスタコード->名称取得 <subGetRegmfNM>"
    ''-----------------------------------------------------------------------------
    '   機能      :   レジ番号マスタの名称をコードより取得する
    '
    '   返り値    :   なし
    '   機能説明  :   レジ番号名称をレジ番号マスタより取得する。
    '
    '   備考      :
    '-----------------------------------------------------------------------------
    '
    Private Sub subGetRegmfNM()

        '------------------ローカル変数定義エリア---------------------------------
        Dim strCommand As String = ""
        ' Two key columns: register numbers are keyed per store, so the same register number in
        ' two stores gives two rows. Rows.Find therefore needs both values, store first, in the
        ' order the key is defined.
        Dim PrimaryKey(1) As DataColumn

        '------------------ローカル変数定義エリア---------------------------------


        'データテーブルのスキーマを定義
        PrimaryKey(0) = gdtbRegmf.Columns.Add("TENPO", Type.GetType("System.Int32"))
        PrimaryKey(1) = gdtbRegmf.Columns.Add("CD", Type.GetType("System.Int32"))
        ' Both key columns are added before NM, and the key array is set before the fill so that a
        ' repeated store-and-register pair is rejected.
        gdtbRegmf.PrimaryKey() = PrimaryKey

        gdtbRegmf.Columns.Add("NM", Type.GetType("System.String"))


        With gobjRegmf
            ' Same company-then-fill order as the other masters; gobjRegmf takes the company
            ' through mintKaisya.
            .mintKaisya = gintIni会社
            .fncSQL_DataTable_Index_Get(gdtbRegmf)
        End With
    End Sub
#End Region


#End Region

End Class
