' Prepares the transfer and department-switch detail lines for printing, PDF and CSV output, and
' handles the staff code check on this form. fncGet_Exec fills the shared detail table gDBTableM
' through the modal gFrmモニター明細 search, and sub印刷ﾃﾞｰﾀ編集処理 then narrows it to KUBN 2 and 4 rows. The
' CSV export asks gobjCommDB.pfcCSV_Write_Main for a target and a status. Only on status 0 does it
' write a heading line, a column-title line and one line per row of gDBTableM, so the detail table
' must be filled before exporting. The staff check reads the code from CntHP and keeps mblnERR_On
' True until the code passes.
Partial Public Class mFrmSK0421
    Inherits System.Windows.Forms.Form

    '----- ADD 2018/02/07 -----------------------------↓
    '----- ADD 2018/02/07 -----------------------------↑

#Region "明細グリッド定数"
    '----- ADD 2019/02/25 -----------------------↓
    '----- ADD 2019/02/25 -----------------------↑
    '----- ADD 2018/11/27 -----------------------↓
    '----- ADD 2018/11/27 -----------------------↑
    '----- ADD 2018/02/07 -----------------------↓
    '----- ADD 2018/02/07 -----------------------↑
    '----- ADD 2018/02/07 -----------------------↓
    '----- ADD 2018/02/07 -----------------------↑
#End Region

    ''' <summary>
    ''' 印刷処理
    ''' </summary>
    Private Function fncPDFFile_Out() As Integer

        '***** Initialize *****
        gobjCommDB.mstrCSV_Write_Title = Replace(Replace(gHeaderTitle, "　", ""), " ", "") + "ＰＤＦ書出し"
        gobjCommDB.mstrCSV_Write_Path = gstrIniPDF_PATH
        ' Both full-width and ASCII spaces are removed from the header title before the program ID
        ' is appended. For example, a title "移動 一覧" and ID "P01" give the default name
        ' "移動一覧_P01.PDF".
        gobjCommDB.mstrCSV_Write_Name = Replace(Replace(gHeaderTitle, "　", ""), " ", "") + "_" + gstrPGMID + ".PDF"
        gobjCommDB.mstrCSV_Write_Filter = "PDFファイル(*.pdf)|*.PDF"
        gobjCommDB.mstrCSV_Write_Filter_Chk = ".PDF"

        '***** ＣＳＶ書込み用変数初期化 *****
        gobjCommDB.pfcCSV_Write_Main()

        '----- ADD 2014/03/19 ここから -----------------------------------
        Dim strFileNAME_PDF As String
        strFileNAME_PDF = gobjCommDB.mstrCSV_Write_File_Name
        '----- ADD 2014/03/19 ここまで -----------------------------------

        Dim intStatus As Integer
        ' The status comes from pfcCSV_Write_Main. Only 0, 1 and 2 get their own message, and
        ' every other value falls to the last branch.
        intStatus = gobjCommDB.mintCSV_Write_Status

        ' No PDF is written here. Each branch only picks a message number for CntFP, and the
        ' status is then passed back to the caller.
        If intStatus = 0 Then
            If gobjCommDB.FncGET_MSG(29, 29) Then
                CntFP.mcntFPstrMsg = gobjCommDB.mstrMsg_1
            End If

            CntFP.cntsubFP_Disp(5)
        ElseIf intStatus = 1 Then
            If gobjCommDB.FncGET_MSG(21, 21) Then
                CntFP.mcntFPstrMsg = gobjCommDB.mstrMsg_1
            End If

            CntFP.cntsubFP_Disp(5)

        ElseIf intStatus = 2 Then
            If gobjCommDB.FncGET_MSG(23, 23) Then
                CntFP.mcntFPstrMsg = gobjCommDB.mstrMsg_1
            End If

            CntFP.cntsubFP_Disp(5)
        Else
            If gobjCommDB.FncGET_MSG(20, 20) Then
                CntFP.mcntFPstrMsg = gobjCommDB.mstrMsg_1
            End If

            CntFP.cntsubFP_Disp(5)
        End If

        ' The raw status is returned unchanged, so the caller must treat 0 differently from the
        ' other values itself.
        fncPDFFile_Out = intStatus

    End Function

    ''' <summary>
    ''' モニター明細処理
    ''' </summary>
    Private Function fncGet_Exec() As Boolean
        '##############################################################################
        '#                                                                            #
        '# 機能　　：明細及び合計ﾃﾞｰﾀ抽出・表示処理                                       　                          #
        '# 引数　　：なし                                                              #
        '# 戻り値　：明細又は合計ﾃﾞｰﾀが抽出されたか否か                               　　　        #
        '#           True  :   抽出された   False :   抽出されていない                   #
        '#                                                                            #
        '##############################################################################
        Dim ii As Integer
        Dim intPARA_CNT As Integer

        '***** Initialize *****
        mdecRec_Cnt = 0                                                     '### 処理件数ｸﾘｱ ###
        ' The counters are reset before the dialog runs. An early exit below then never reports
        ' counts left over from an earlier search.
        mdecRec_Cnt_M = 0                                                     '### 処理件数 主ｸﾘｱ ###
        mdecRec_Cnt_T = 0                                                     '### 処理件数 従ｸﾘｱ ###

        'モニター明細検索画面での前処理
        With gFrmモニター明細
            ' subPara_new runs before the condition arrays are copied out, so the copies start
            ' from the dialog's fresh settings.
            .subPara_new()
            gPara基本 = .gPara基本                '### 基本条件設定 ###	
            gpara取得M = .gPara取得M              '### 項目名称設定 ###
            .gintBaraType = 0                                               '### ﾊﾞﾗ取得限定：0=ﾊﾞﾗと商品のみ,1=ﾊﾞﾗのみ, 2=対象外 ###
            .gintTABLE = C_移動_T                                           '### 処理対象ﾃｰﾌﾞﾙNO ###
            .gblnGeT明細 = True
            .gblnGet合計 = False
            .gblnFrmDisp = True
            .gblnSort = False                                               '### ソート済の有無 : TRUE=ｿｰﾄ済, False=ｿｰﾄ未 ###

            '----- ADD 2018/02/07 -----------------------↓
            intPARA_CNT = (mintMax_項目 / 2)
            '----- ADD 2018/02/07 -----------------------↑

            For ii = 1 To intPARA_CNT
                ' intPARA_CNT is mintMax_項目 / 2. This is a Double rounded to Integer with banker's
                ' rounding, so 7 gives 3.5, which becomes 4, and 9 gives 4.5, which becomes 4.
                ' Only that many leading entries of gPara基本 take their sort order from gudt項目Data.
                gPara基本(ii).intOrderBy = gudt項目Data(ii).mintOrder
            Next

            .gblnIDO_ERR = True
            ' gblnIDO_ERR is set before sub検索条件設定 runs, so the condition set-up sees the flag
            ' already on.
            Call sub検索条件設定()

            ' Each flag set here asks the dialog to return that item. Items left unset are not
            ' requested, and the CSV rows later read only the fixed columns named in
            ' fncCSV_Write_Item.
            gpara取得M(2).blnGetFlag = True '担当者
            gpara取得M(3).blnGetFlag = True '移動日付
            gpara取得M(4).blnGetFlag = True '店舗
            gpara取得M(5).blnGetFlag = True '部門
            gpara取得M(8).blnGetFlag = True '場所
            gpara取得M(9).blnGetFlag = True
            gpara取得M(10).blnGetFlag = True '商品
            gpara取得M(15).blnGetFlag = True 'ﾚｼﾞ番号
            gpara取得M(16).blnGetFlag = True '伝票番号
            gpara取得M(17).blnGetFlag = True '行
            gpara取得M(20).blnGetFlag = True '数量
            gpara取得M(21).blnGetFlag = True '特売
            gpara取得M(23).blnGetFlag = True '移動先店舗
            gpara取得M(42).blnGetFlag = True '原単価
            gpara取得M(43).blnGetFlag = True '原価金額
            gpara取得M(44).blnGetFlag = True '売単価
            gpara取得M(45).blnGetFlag = True '売価金額            
            '----- ADD 2019/02/25 -----------------------↓
            gpara取得M(25).blnGetFlag = True '伝票日付
            '----- ADD 2019/02/25 -----------------------↑
            gpara取得M(27).blnGetFlag = True '発注日付
            gpara取得M(36).blnGetFlag = True '仕入_T
            gpara取得M(46).blnGetFlag = True 'セット数
            gpara取得M(47).blnGetFlag = True '数量合計

            ' The edited arrays are written back to the dialog before ShowDialog, so the search
            ' uses the sort orders and item flags set above.
            .gPara基本 = gPara基本
            .gPara取得M = gpara取得M
            'INSERT EXEC_LOG start  20120316 Start
            .gobjCommDB.mbln起動終了No_Log = True
            ' ShowDialog is modal. The result table and row counts are read only after the dialog
            ' closes.
            .ShowDialog()

            'INSERT EXEC_LOG start  20120316 End

            '取得ﾃﾞｰﾀを格納
            gDBTableM = .gdtbOutTableM
            '取込み件数
            mdecRec_Cnt_M = .gintRowCoM
            ' mdecRec_Cnt adds the main and secondary row counts, but only the main count
            ' mdecRec_Cnt_M decides the result below.
            mdecRec_Cnt = .gintRowCoM + .gintRowCoT
        End With

        '----- ADD 2018/02/08 -----------------------↓
        '明細データの編集処理
        Call sub印刷ﾃﾞｰﾀ編集処理()
        '----- ADD 2018/02/08 -----------------------↑

        '----- ADD 2013/02/16 As-Is:16711 START ---------------------------------->>>>>
        Call Me.Refresh()
        '----- ADD 2013/02/16 As-Is:16711 E N D ----------------------------------<<<<<
        '対象件数の確認
        If mdecRec_Cnt_M < 0 Then
            ' A negative main count returns False at once, with no message and no change of focus.
            Exit Function
        ElseIf mdecRec_Cnt_M = 0 Then
            ' With zero rows, message 15 is shown and focus goes back to mTxtBox, and the function
            ' still returns False. True is returned only when the main count is above zero.
            If gobjCommDB.FncGET_MSG(15, 15) Then
                MsgBox(gobjCommDB.mstrMsg_1)
            End If
            mTxtBox.Focus()
            Exit Function
        End If

        fncGet_Exec = True
    End Function

    '----- ADD 2018/02/08 -----------------------↓
    Private Sub sub印刷ﾃﾞｰﾀ編集処理()
        Dim ii As Integer
        Dim drwROW_M As DataRow
        Dim dtbOutTableM As DataTable
        Dim dtbOutRowM As DataRow

        ' Clone copies only the columns and constraints, with no rows. ImportRow then copies each
        ' kept row with its values into the new table.
        dtbOutTableM = gDBTableM.Clone()

        For ii = 0 To gDBTableM.Rows.Count - 1
            drwROW_M = gDBTableM.Rows(ii)
            With drwROW_M
                ' Only KUBN 2 and 4 rows survive. fncCSV_Write_Item depends on this, because it
                ' writes the 区分 column only for those two values.
                If CInt(.Item("KUBN")) = 2 Or
                   CInt(.Item("KUBN")) = 4 Then
                    dtbOutTableM.ImportRow(drwROW_M)
                End If
            End With
        Next ii

        ' The old table is emptied before the reference is replaced, so gDBTableM afterwards holds
        ' only the filtered rows.
        gDBTableM.Clear()
        gDBTableM = dtbOutTableM
    End Sub
    '----- ADD 2018/02/08 -----------------------↑

    Private Sub subChangeState(ByVal mode As Integer)
        ' Mode 0 sets the F中止 flag False, and any other mode sets it True.
        If mode = 0 Then
            Fkey(F中止) = False
        Else
            Fkey(F中止) = True
        End If
        ' The print, immediate-print, PDF and CSV flags all follow mbln有効(0) together: they are
        ' True when it is False and False when it is True.
        If mbln有効(0) = False Then
            Fkey(F印刷) = True
            Fkey(F即印刷) = True
            Fkey(FＰＤＦ) = True
            Fkey(FＣＳＶ) = True
            '----- ADD 2020/01/16 -----------------------↓
        Else
            Fkey(F印刷) = False
            Fkey(F即印刷) = False
            Fkey(FＰＤＦ) = False
            Fkey(FＣＳＶ) = False
            '----- ADD 2020/01/16 -----------------------↑
        End If
        ' The flags take effect only when subFkey_Function runs, so it must come after every Fkey
        ' assignment.
        Call subFkey_Function()
    End Sub

    ''' <summary>
    ''' mblnERR_On is raised first and is cleared only through subTANTO_OK. Every failing path
    ''' therefore leaves the error state on. blnCheck False skips the password step entirely.
    ''' </summary>
    Private Sub subTANTO_Get(ByVal blnCheck As Boolean)

        Dim lngTANTO As Long = 0
        Dim blnRet As Boolean
        '----- ADD 2013/01/21 As-Is:19534 ↓↓↓ -----
        mblnERR_On = True
        '----- ADD 2013/01/21 As-Is:19534 ↑↑↑ -----

        If mblnChk_Cancel = False Then

            ' The staff code is read from the header entry CntHP.mcntHP_NAME(8) and converted with
            ' CLng.
            lngTANTO = CLng(CntHP.mcntHP_NAME(8))

            gobjTanto.mintKAISYA = gintIni会社
            gobjTanto.mlngCD = lngTANTO

            blnRet = gobjTanto.fncTANTO_Check()

            ' A code missing from the master writes message 87 into the name field instead of a
            ' dialog, then calls subHome_Key_Down(0).
            If blnRet = True Then
                If blnCheck = False Then
                    Call subTANTO_OK(lngTANTO)
                Else
                    ' A stored password of 0 accepts the staff member without showing
                    ' gobjPassWord.
                    If gobjTanto.mintPassWord = 0 Then
                        Call subTANTO_OK(lngTANTO)
                    Else
                        'PASSWOORD CHECK
                        gobjPassWord.ShowDialog()
                        ' The number entered in the modal password dialog must equal the stored
                        ' one. On a mismatch, message 31 is shown and the same reset path as an
                        ' unknown code is taken.
                        If gobjTanto.mintPassWord = gobjPassWord.mintPassWord Then
                            Call subTANTO_OK(lngTANTO)
                        Else
                            If gobjCommDB.FncGET_MSG(31, 31) Then
                                MsgBox(gobjCommDB.mstrMsg_1)
                            End If
                            mblnERR_On = True
                            Call subHome_Key_Down(0)
                        End If
                    End If
                End If
            Else
                If gobjCommDB.FncGET_MSG(87, 87) Then
                    '担当者ﾏｽﾀｰ未登録
                    CntHP.mcntHP_NAME(9) = gobjCommDB.mstrMsg_1
                End If
                mblnERR_On = True
                Call subHome_Key_Down(0)
            End If         'MASTER LOAD

        End If
        ' The header is redrawn and mblnChk_Cancel is reset on every path, including when the
        ' check was skipped because the flag was set.
        CntHP.mcntHP_Disp()
        mblnChk_Cancel = False
    End Sub

    Private Sub subTANTO_OK(ByVal lngTANTO As Long)
        ' The code is shown zero-padded to five digits. For example, 42 becomes "00042".
        CntHP.mcntHP_NAME(8) = Format(lngTANTO, "00000")
        CntHP.mcntHP_NAME(9) = gobjTanto.mstrTANTO_Name
        ' The accepted code and its level are kept in globals, which the log output reads later.
        glngIni担当者 = lngTANTO    'CSV LOG
        gintIni担当Level = gobjTanto.mintLevel  'CSV LOG
        mblnERR_On = False

        ' The screen items are set only after the staff code has been accepted.
        sub画面項目セット処理()
    End Sub

#Region "EXCELデータ"

    ''' <summary>
    ''' ＣＳＶ書出処理
    ''' </summary>
    Private Sub subＣＳＶ書出処理()

        Dim strFileNAME As String
        Dim intStatus As Integer

        ' The message for number 26 is shown before the target is chosen, so it stays visible
        ' while pfcCSV_Write_Main runs.
        If gobjCommDB.FncGET_MSG(26, 26) Then
            CntFP.mcntFPstrMsg = gobjCommDB.mstrMsg_1
        End If

        CntFP.cntsubFP_Disp(5)

        '***** Initialize *****
        gobjCommDB.mstrCSV_Write_Title = Replace(Replace(gHeaderTitle, "　", ""), " ", "") + "ＣＳＶ書出し"
        ' When gintIniCSV_WRITE_Last is 1, the path saved by an earlier successful export is
        ' offered instead of the configured one.
        If gintIniCSV_WRITE_Last = 1 Then
            gobjCommDB.mstrCSV_Write_Path = gstrIniCSV_WRITE_PATHLast
        Else
            gobjCommDB.mstrCSV_Write_Path = gstrIniCSV_WRITE_PATH
        End If
        gobjCommDB.mstrCSV_Write_Name = Replace(Replace(gHeaderTitle, "　", ""), " ", "") + "_" + gstrPGMID + ".csv"
        gobjCommDB.mstrCSV_Write_Filter = "CSVファイル(*.csv)|*.CSV"
        gobjCommDB.mstrCSV_Write_Filter_Chk = ".CSV"

        '***** ＣＳＶ書込み用変数初期化 *****
        gobjCommDB.pfcCSV_Write_Main()

        strFileNAME = gobjCommDB.mstrCSV_Write_File_Name
        ' The status decides the outcome. Only 0 leads to writing, and 1, 2 and every other value
        ' just show their message.
        intStatus = gobjCommDB.mintCSV_Write_Status

        If intStatus = 0 Then

            ' A failed header or row write leaves the sub without the done message and without
            ' saving the path.
            If fncCSV_Write_Head() = False Then Exit Sub

            If fncCSV_Write_Item() = False Then Exit Sub

            If gobjCommDB.FncGET_MSG(27, 27) Then
                CntFP.mcntFPstrMsg = gobjCommDB.mstrMsg_1
            End If

            CntFP.cntsubFP_Disp(5)

            ' The path is remembered only after a complete write, so a failed or cancelled export
            ' leaves the previous last path in place.
            gstrIniCSV_WRITE_PATHLast = gobjCommDB.mstrCSV_Write_Path

        ElseIf intStatus = 1 Then
            ' This branch matches the PDF one, but status 2 uses message 22 here where the PDF
            ' path uses 23.
            If gobjCommDB.FncGET_MSG(21, 21) Then
                CntFP.mcntFPstrMsg = gobjCommDB.mstrMsg_1
            End If

            CntFP.cntsubFP_Disp(5)

        ElseIf intStatus = 2 Then
            If gobjCommDB.FncGET_MSG(22, 22) Then
                CntFP.mcntFPstrMsg = gobjCommDB.mstrMsg_1
            End If

            CntFP.cntsubFP_Disp(5)
        Else
            If gobjCommDB.FncGET_MSG(20, 20) Then
                CntFP.mcntFPstrMsg = gobjCommDB.mstrMsg_1
            End If

            CntFP.cntsubFP_Disp(5)

        End If

    End Sub

    ''' <summary>
    ''' ＣＳＶ出力HEAD行書き込み
    ''' </summary>
    ''' <returns>TRUE:書き込み終了   FALSE:書き込み未確定</returns>
    Private Function fncCSV_Write_Head() As Boolean

        Dim strWork As String
        With gobjCommDB
            ' The first line is the space-stripped title followed by the program ID in
            ' parentheses, ending in vbCrLf. For example, "移動一覧(P01)".
            strWork = Replace(Replace(gHeaderTitle, "　", ""), " ", "") + "(" + gstrPGMID + ")" + vbCrLf
            ' This first write passes False as the second argument, while the title and detail
            ' lines pass True.
            If .pfcCSV_Write_Item(gstrPGMID, False, strWork) Then
                ' The column-title line is written only after the heading succeeds. Its own
                ' failure message comes from fncCSV_Write_Title, so no second message is shown
                ' here.
                If fncCSV_Write_Title = True Then
                    fncCSV_Write_Head = True
                Else
                    fncCSV_Write_Head = False
                End If
            Else
                If .FncGET_MSG(20, 20) Then
                    MsgBox(.mstrMsg_1)
                End If
                fncCSV_Write_Head = False
            End If
        End With
    End Function

    ''' <summary>
    ''' CSV出力TITLE行書き込み
    ''' </summary>
    ''' <returns>TRUE:書き込み終了   FALSE:書き込み未確定</returns>
    Private Function fncCSV_Write_Title() As Boolean

        Dim strWork As String

        ' The empty column after 移動日付 receives the error mark written by fncCSV_Write_Item.
        strWork = "店舗コード,店舗名称,区分,移動日付,,伝票番号,行,元店舗,元部門,先店舗,先部門,"
        ' The columns must stay in the same order as the fields that fncCSV_Write_Item appends for
        ' each row.
        strWork = strWork & "商品コード,商品名称／ｱｲﾃﾑ名称,品番,ｶﾗｰ,ｻｲｽﾞ,季節,数量,"

        ' When gintIni下代表示 is 0, the cost columns are left out. fncCSV_Write_Item applies the same
        ' test so the rows stay aligned with this line.
        If gintIni下代表示 = 0 Then
        Else
            strWork = strWork & "原単価,原価合計,"
        End If

        strWork = strWork & "売単価,売価合計,"

        ' Failure shows message 20 and returns False, which also makes fncCSV_Write_Head return
        ' False.
        If gobjCommDB.pfcCSV_Write_Item(gstrPGMID, True, strWork) Then
            fncCSV_Write_Title = True
        Else
            If gobjCommDB.FncGET_MSG(20, 20) Then
                MsgBox(gobjCommDB.mstrMsg_1)
            End If
            fncCSV_Write_Title = False
        End If
    End Function

    ''' <summary>
    ''' ＣＳＶ出力ITEM行書き込み
    ''' </summary>
    ''' <returns>TRUE:書き込み終了   FALSE:書き込み未確定</returns>
    Private Function fncCSV_Write_Item() As Boolean

        Dim drwROW_M As DataRow

        '----- Upp 20111107 Start ----
        Dim i As Integer
        i = gDBTableM.Columns.Count
        '----- Upp 20111107 End ----

        Dim intWrit_cnt As Integer

        ' Single-element key arrays are reused for each Rows.Find call. Find needs gdtbTenpo and
        ' gdtbBumon to have a one-column primary key.
        Dim objTENPO_KEY() As Object
        Dim objBUMON_KEY() As Object
        ReDim objTENPO_KEY(0)
        ReDim objBUMON_KEY(0)

        Dim drwROW_TENPO As DataRow
        Dim drwROW_BUMON As DataRow

        Dim strWork As String

        Dim rtn As Boolean


        '***** プログレスバーデータセット&表示 *****
        CntFP.mcntFPintPbar(0) = gDBTableM.Rows.Count
        ' The progress bar's maximum is the row count and its position starts at 0, because
        ' intWrit_cnt starts at its default.
        CntFP.mcntFPintPbar(1) = intWrit_cnt
        ' The result is True before the loop, so an empty table returns True after writing only
        ' the heading and title lines.
        fncCSV_Write_Item = True


        For Each drwROW_M In gDBTableM.Rows
            intWrit_cnt = intWrit_cnt + 1                                   '###++
            '***** プログレスバーデータセット&表示 *****
            CntFP.mcntFPintPbar(1) = intWrit_cnt
            CntFP.cntsubFP_Disp(6)

            strWork = ""
            strWork = strWork & drwROW_M("TENPO").ToString & ","

            ' TENPO is converted with CInt for the lookup. A store missing from gdtbTenpo gets
            ' message 87 in its name column instead of a name.
            objTENPO_KEY(0) = CInt(drwROW_M("TENPO"))
            drwROW_TENPO = gdtbTenpo.Rows.Find(objTENPO_KEY)
            If drwROW_TENPO Is Nothing Then
                If gobjCommDB.FncGET_MSG(87, 87) Then
                    strWork = strWork & gobjCommDB.mstrMsg_1 & ","
                End If
            Else
                strWork = strWork & drwROW_TENPO("NM").ToString & ","
            End If

            ' Only the labels for KUBN 2 and 4 are written. Other values cannot reach this point
            ' because sub印刷ﾃﾞｰﾀ編集処理 has removed them.
            If CInt(drwROW_M("KUBN")) = 2 Then
                strWork = strWork & "店間移動,"
            ElseIf CInt(drwROW_M("KUBN")) = 4 Then
                strWork = strWork & "部門振替,"
            End If

            strWork = strWork & drwROW_M("S_DATE").ToString & ","

            ' A DELDATE of 99999999 fills the otherwise blank column after the date with "エラー".
            ' Any other value leaves that column empty.
            If CInt(drwROW_M("DELDATE")) = 99999999 Then
                strWork = strWork & "エラー,"
            Else
                strWork = strWork & ","
            End If

            strWork = strWork & drwROW_M("DENP").ToString & ","
            strWork = strWork & drwROW_M("GYO").ToString & ","

            ' A JAN of 0 marks a line with no product. The product-code column is left empty, and
            ' the name column gets the department name from gdtbBumon instead of a product name.
            If CLng(drwROW_M("JAN")) = 0 Then

                strWork = strWork + drwROW_M("TENPO").ToString + ","
                strWork = strWork + drwROW_M("BUMON").ToString + ","
                strWork = strWork + drwROW_M("ATEN").ToString + ","
                strWork = strWork + drwROW_M("ABUMON").ToString + ","
                strWork = strWork & ","

                objBUMON_KEY(0) = CInt(drwROW_M("BUMON"))
                drwROW_BUMON = gdtbBumon.Rows.Find(objBUMON_KEY)
                If drwROW_BUMON Is Nothing Then
                    If gobjCommDB.FncGET_MSG(87, 87) Then
                        strWork = strWork & gobjCommDB.mstrMsg_1 & ","
                    End If
                Else
                    strWork = strWork & drwROW_BUMON("NM").ToString & ","
                End If

                strWork = strWork & drwROW_M("HINBAN").ToString & ","
                ' With gintColor_Select 0, the colour name is looked up from COLONO through
                ' gfncその他名取得. Otherwise the COLOR column text is used as it is, and size follows
                ' the same rule with gintSize_Select.
                If gintColor_Select = 0 Then
                    '----- Upp 20111107 ----
                    strWork = strWork & gfncその他名取得(8, CLng(drwROW_M("COLONO"))) & ","
                Else
                    strWork = strWork & CStr(drwROW_M("COLOR")) & ","
                End If
                If gintSize_Select = 0 Then
                    strWork = strWork & gfncその他名取得(6, CLng(drwROW_M("SIZENO"))) & ","

                Else
                    strWork = strWork & CStr(drwROW_M("SSIZE")) & ","

                End If
                strWork = strWork & gfncその他名取得(3, CLng(drwROW_M("KISETU"))).ToString & ","

            Else
                strWork = strWork & drwROW_M("TENPO").ToString & ","
                strWork = strWork & drwROW_M("BUMON").ToString & ","
                strWork = strWork & drwROW_M("ATEN").ToString & ","
                strWork = strWork & drwROW_M("ABUMON").ToString & ","
                strWork = strWork & drwROW_M("JAN").ToString & ","
                With gobjSyohn
                    ' The lookup array is redimensioned to one entry for each row, so the key
                    ' fields are set fresh before fnc商品_get runs.
                    ReDim .mudtSYOHN(0)
                    With .mudtSYOHN(0)
                        .mintKAISYA = gintIni会社
                        .mintTENPO = CInt(drwROW_M("TENPO"))
                        .mlngCD = CLng(drwROW_M("JAN"))
                    End With
                    ' A failed product lookup puts message 87 in the name column instead of a
                    ' name.
                    rtn = .fnc商品_get()
                    If rtn = True Then
                        strWork = strWork + .mudtSYOHN(0).mstrNM + ","    '商品名称

                    Else
                        If gobjCommDB.FncGET_MSG(87, 87) Then
                            strWork = strWork & gobjCommDB.mstrMsg_1 & ","
                        End If
                    End If
                End With
                strWork = strWork & drwROW_M("HINBAN").ToString & ","
                If gintColor_Select = 0 Then
                    '----- Upp 20111107 ----
                    strWork = strWork & gfncその他名取得(8, CLng(drwROW_M("COLONO"))) & ","
                Else
                    strWork = strWork & CStr(drwROW_M("COLOR")) & ","
                End If
                If gintSize_Select = 0 Then
                    strWork = strWork & gfncその他名取得(6, CLng(drwROW_M("SIZENO"))) & ","

                Else
                    strWork = strWork & CStr(drwROW_M("SSIZE")) & ","

                End If
                strWork = strWork & gfncその他名取得(3, CLng(drwROW_M("KISETU"))).ToString & ","

            End If

            strWork = strWork & drwROW_M("KOSU").ToString & ","

            ' This is the same test as in the title line, so the two cost fields appear exactly
            ' when their headers do.
            If gintIni下代表示 = 0 Then
            Else
                strWork = strWork & drwROW_M("DKIN").ToString & ","
                strWork = strWork & drwROW_M("DKEI").ToString & ","
            End If

            strWork = strWork & drwROW_M("UKIN").ToString & ","
            strWork = strWork & drwROW_M("UKEI").ToString & ","


            ' Each row, like the title line, ends with a trailing comma.
            If gobjCommDB.pfcCSV_Write_Item(gstrPGMID, True, strWork) Then
            Else
                If gobjCommDB.FncGET_MSG(20, 20) Then
                    MsgBox(gobjCommDB.mstrMsg_1)
                End If
                ' The first failed write shows message 20 and stops the loop with False. Rows
                ' written before the failure stay in the output.
                fncCSV_Write_Item = False
                Exit For
            End If
        Next


    End Function

#End Region

End Class
