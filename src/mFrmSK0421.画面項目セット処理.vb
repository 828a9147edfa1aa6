Partial Public Class mFrmSK0421
    Inherits System.Windows.Forms.Form

    '.........1.........2.........3.........4.........5.........6.........7.........8.........9.........0.........1.........2.........3.........4.........5.........6.........7.........8.........9.........0
    'イベント    : 
    '  
    '機能        : 画面項目のセット処理
    '.........1.........2.........3.........4.........5.........6.........7.........8.........9.........0.........1.........2.........3.........4.........5.........6.........7.........8.........9.........0
    Private Sub sub画面項目セット処理()

        ' Lays out every search-condition row from gudt項目Data, then the two option groups from
        ' gudtラジオボタン項目Data. This routine only switches controls on, with three exceptions: name
        ' labels replaced by a note, the 移動先店舗 controls pinned to one store, and nothing else. A
        ' row whose mintFlag is not 1 is left in its designer state.
        Dim i As Integer
        Dim j As Integer
        ' mintIdx is the row number in both loops: rows 1 to mintMaxIdx of the field table, then 1
        ' to 2 for the option groups. When mintMax_項目 is 1 or less, mintMaxIdx comes out as 0 or
        ' below, because 1 / 2 = 0.5 rounds to the even 0. The field loop then runs zero times,
        ' and only the title and the option groups are set. gudt項目Data needs at least mintMaxIdx +
        ' 1 entries, or reading the last row throws IndexOutOfRangeException. Entry 0 is read even
        ' when the loop is skipped.
        Dim mintIdx As Integer              'ループカウント用インデックス
        ' This holds the upper bound of the field loop, not an index. It is computed from
        ' mintMax_項目 below.
        Dim mintMaxIdx As Integer           'ループカウント用インデックス

        ' Entry 0 of the layout table is the title row, which is why the field loop starts at 1.
        ' RTrim keeps trailing spaces of the stored value out of gHeaderTitle.
        gHeaderTitle = RTrim(gudt項目Data(0).mstrMemo1)

        ' The "/" operator divides in floating point, and the Double result is rounded to the
        ' nearest even integer when it is stored in an Integer. So 60 gives 30, 59 gives 30 (29.5
        ' rounds up to even), 61 also gives 30 (30.5 rounds down to even), and 63 gives 32. Only
        ' table rows 1 through this bound are laid out.
        mintMaxIdx = mintMax_項目 / 2

        ' Table row mintIdx drives Case mintIdx - 1, so row 1 is the date field and row 30 the
        ' last dummy field. Row 0 is never a field. Rows above 30 match no Case and are skipped. A
        ' bound below 30 leaves the later fields exactly as the designer built them.
        For mintIdx = 1 To mintMaxIdx

            'アルゴ_共通モジュール.doc 2.4.2項目データの取得 参照
            Select Case mintIdx - 1

                '日付
                Case 0

                    ' Every field block is gated on mintFlag = 1. Any other value, including 0,
                    ' leaves all of the field's controls untouched. All geometry below is relative
                    ' to this row's mintPosX and mintPosY.
                    If gudt項目Data(mintIdx).mintFlag = 1 Then

                        ' These are column offsets shared by every field: the caption at PosX, the
                        ' From box at + C_Left_A, "から" at + C_Left_B, the To box at + C_Left_C,
                        ' and the combos at + C_Left_E and + C_Left_F. Changing one constant moves
                        ' that column in all thirty rows at once.
                        lbl日付.Left = gudt項目Data(mintIdx).mintPosX

                        txt日付From.Left = gudt項目Data(mintIdx).mintPosX + C_Left_A
                        lbl日付から.Left = gudt項目Data(mintIdx).mintPosX + C_Left_B
                        ' txt日付To is moved to + C_Left_C even when the To flag stays off below. A
                        ' hidden To box therefore always follows its row and sits in the right
                        ' place if anything shows it later.
                        txt日付To.Left = gudt項目Data(mintIdx).mintPosX + C_Left_C

                        ' The input row sits 6 below mintPosY and the name row 34 below it,
                        ' leaving a 28 gap. With mintPosY = 100, the boxes land at Top 106 and the
                        ' name labels at 134.
                        lbl日付.Top = gudt項目Data(mintIdx).mintPosY + 6
                        txt日付From.Top = gudt項目Data(mintIdx).mintPosY + 6
                        lbl日付から.Top = gudt項目Data(mintIdx).mintPosY + 6
                        txt日付To.Top = gudt項目Data(mintIdx).mintPosY + 6

                        ' The note label takes the same Left and Top as lbl日付NmFrom. That is why
                        ' the note block hides the name labels rather than showing both.
                        lbl日付NmFrom.Left = gudt項目Data(mintIdx).mintPosX + C_Left_A
                        ' The To name label uses + C_Left_C, the same offset as txt日付To, so each
                        ' name label sits under the box it belongs to. With mintPosX 24,
                        ' lbl日付NmFrom is at 24 + C_Left_A and lbl日付NmTo at 24 + C_Left_C.
                        lbl日付NmTo.Left = gudt項目Data(mintIdx).mintPosX + C_Left_C
                        lbl日付Note.Left = gudt項目Data(mintIdx).mintPosX + C_Left_A
                        lbl日付NmFrom.Top = gudt項目Data(mintIdx).mintPosY + 34
                        lbl日付NmTo.Top = gudt項目Data(mintIdx).mintPosY + 34
                        lbl日付Note.Top = gudt項目Data(mintIdx).mintPosY + 34

                        ' The combos take the same + 6 as the boxes, so with mintPosY 100 both
                        ' combos and both boxes share Top 106 and line up on one input line.
                        cbo日付From.Top = gudt項目Data(mintIdx).mintPosY + 6
                        cbo日付To.Top = gudt項目Data(mintIdx).mintPosY + 6
                        ' The combos line up with the boxes vertically but use their own columns,
                        ' so C_Left_E and C_Left_F must not collide with C_Left_A to C_Left_C.
                        cbo日付From.Left = gudt項目Data(mintIdx).mintPosX + C_Left_E
                        cbo日付To.Left = gudt項目Data(mintIdx).mintPosX + C_Left_F


                        ' mTxtBox is set to the From box of the row whose mintIndex is 1 when
                        ' gintIni処理店舗 equals CONCH_CD_99999, and to the row whose mintIndex is 3
                        ' otherwise. If several rows carry that index, the last one processed
                        ' wins. If none does, mTxtBox keeps whatever it held before this routine
                        ' ran.
                        If gintIni処理店舗 = CONCH_CD_99999 Then
                            ' Inside the CONCH_CD_99999 branch only mintIndex 1 selects this box.
                            ' A date row carrying mintIndex 3 is then ignored for mTxtBox, and in
                            ' the Else branch a row carrying 1 is ignored in the same way.
                            If gudt項目Data(mintIdx).mintIndex = 1 Then
                                mTxtBox = txt日付From
                            End If
                        Else
                            If gudt項目Data(mintIdx).mintIndex = 3 Then
                                mTxtBox = txt日付From
                            End If
                        End If

                        ' To takes mintIndex + 1, so each row's mintIndex must be at least 2 above
                        ' the previous row's. Values of 3 and 4 on two rows would give two boxes
                        ' TabIndex 4. TabStop converts the integer: 0 becomes False and any other
                        ' value True. The To box receives its tab order even while the To side
                        ' stays hidden, and Windows Forms skips invisible controls when tabbing.
                        txt日付From.TabIndex = gudt項目Data(mintIdx).mintIndex
                        ' Both ends read the same mintTabStop from the table row, so the From and
                        ' To boxes are either both tab stops or both skipped. With mintTabStop 0,
                        ' Tab passes over both boxes, but an enabled box can still take focus when
                        ' clicked.
                        txt日付From.TabStop = gudt項目Data(mintIdx).mintTabStop
                        txt日付To.TabIndex = gudt項目Data(mintIdx).mintIndex + 1
                        txt日付To.TabStop = gudt項目Data(mintIdx).mintTabStop

                        ' The caption comes from mstrName with no trimming. This differs from the
                        ' title, which goes through RTrim, so trailing spaces in a name stay in
                        ' lbl日付.Text. The designer caption is replaced only on rows whose mintFlag
                        ' is 1.
                        lbl日付.Text = gudt項目Data(mintIdx).mstrName

                        ' On the date row, cbo日付From and cbo日付To are enabled but their Visible
                        ' value is left as the designer set it. The time row and later rows do set
                        ' combo visibility.
                        lbl日付.Visible = True
                        lbl日付NmFrom.Visible = True
                        txt日付From.Visible = True

                        lbl日付.Enabled = True
                        lbl日付NmFrom.Enabled = True
                        txt日付From.Enabled = True
                        cbo日付From.Enabled = True

                        ' The To side, including "から", is shown only when mintToTxtFlag is 1.
                        ' Otherwise it keeps its designer state, while its position, tab order and
                        ' length are still set.
                        If gudt項目Data(mintIdx).mintToTxtFlag = 1 Then
                            ' Example: with mintToTxtFlag 1 and mintNoteFlag 0, the row shows the
                            ' caption, the From box, "から", the To box and both name labels. With
                            ' mintToTxtFlag 0, only the caption, the From box and lbl日付NmFrom are
                            ' switched on by this routine.
                            lbl日付NmTo.Visible = True
                            lbl日付から.Visible = True
                            txt日付To.Visible = True

                            lbl日付NmTo.Enabled = True
                            lbl日付から.Enabled = True
                            txt日付To.Enabled = True
                            cbo日付To.Enabled = True
                        End If

                        ' This block must run after the visibility blocks above. The note label
                        ' occupies the same Left and Top as the name labels, so both name labels
                        ' are switched off here, even the lbl日付NmTo that the To flag has just
                        ' turned on.
                        If gudt項目Data(mintIdx).mintNoteFlag = 1 Then

                            ' lbl日付Note gets its text only inside this block. When the note flag
                            ' is off, the label keeps its designer text, visibility and enabled
                            ' state, even though it was moved above.
                            lbl日付Note.Visible = True
                            lbl日付Note.Enabled = True
                            lbl日付Note.Text = gudt項目Data(mintIdx).mstrNoteContents

                            ' The name labels are turned off in both Visible and Enabled.
                            ' lbl日付NmFrom has exactly the note's Left and Top, so any later code
                            ' that shows it again would draw it over the note.
                            lbl日付NmFrom.Visible = False
                            lbl日付NmFrom.Enabled = False
                            lbl日付NmTo.Visible = False
                            lbl日付NmTo.Enabled = False

                        End If

                        ' No default Text is set for the date row, so both boxes keep whatever
                        ' they already hold. Both ends share one length from the table.
                        txt日付From.NnsMaxByte = gudt項目Data(mintIdx).mintNnsMaxByte
                        ' Example: mintNnsMaxByte 8 gives each box NnsMaxByte 8 and MaxLength 8,
                        ' so the user can type at most 8 characters into either end.
                        txt日付To.NnsMaxByte = gudt項目Data(mintIdx).mintNnsMaxByte

                        '2004.12.15
                        txt日付From.MaxLength = gudt項目Data(mintIdx).mintNnsMaxByte
                        ' MaxLength limits only what the user types. Text assigned in code is not
                        ' cut to this length.
                        txt日付To.MaxLength = gudt項目Data(mintIdx).mintNnsMaxByte

                    End If

                    '時間
                Case 1

                    ' This is row 2 of the table. It uses the same layout as the date row, except
                    ' that the From and To combos are also made visible. No default Text is set.
                    If gudt項目Data(mintIdx).mintFlag = 1 Then

                        ' Row 2 supplies the time field's geometry. With mintPosX 20 and mintPosY
                        ' 60, lbl時間 lands at Left 20, Top 66, txt時間From at 20 + C_Left_A, and the
                        ' name and note labels at Top 94.
                        lbl時間.Left = gudt項目Data(mintIdx).mintPosX

                        txt時間From.Left = gudt項目Data(mintIdx).mintPosX + C_Left_A
                        lbl時間から.Left = gudt項目Data(mintIdx).mintPosX + C_Left_B
                        txt時間To.Left = gudt項目Data(mintIdx).mintPosX + C_Left_C

                        lbl時間.Top = gudt項目Data(mintIdx).mintPosY + 6
                        txt時間From.Top = gudt項目Data(mintIdx).mintPosY + 6
                        lbl時間から.Top = gudt項目Data(mintIdx).mintPosY + 6
                        txt時間To.Top = gudt項目Data(mintIdx).mintPosY + 6

                        lbl時間NmFrom.Left = gudt項目Data(mintIdx).mintPosX + C_Left_A
                        lbl時間NmTo.Left = gudt項目Data(mintIdx).mintPosX + C_Left_C
                        lbl時間Note.Left = gudt項目Data(mintIdx).mintPosX + C_Left_A
                        lbl時間NmFrom.Top = gudt項目Data(mintIdx).mintPosY + 34
                        lbl時間NmTo.Top = gudt項目Data(mintIdx).mintPosY + 34
                        lbl時間Note.Top = gudt項目Data(mintIdx).mintPosY + 34

                        cbo時間From.Top = gudt項目Data(mintIdx).mintPosY + 6
                        cbo時間To.Top = gudt項目Data(mintIdx).mintPosY + 6
                        cbo時間From.Left = gudt項目Data(mintIdx).mintPosX + C_Left_E
                        cbo時間To.Left = gudt項目Data(mintIdx).mintPosX + C_Left_F


                        ' This applies the same mTxtBox rule as every row: mintIndex 1 for
                        ' CONCH_CD_99999, and 3 for any other processing store.
                        If gintIni処理店舗 = CONCH_CD_99999 Then
                            ' Rows are handled in table order 1, 2, 3 and so on. If the date row
                            ' already set mTxtBox and this row also carries the selecting
                            ' mintIndex, this assignment replaces the date box.
                            If gudt項目Data(mintIdx).mintIndex = 1 Then
                                mTxtBox = txt時間From
                            End If
                        Else
                            If gudt項目Data(mintIdx).mintIndex = 3 Then
                                mTxtBox = txt時間From
                            End If
                        End If

                        ' The next row's mintIndex must leave room for the + 1 used here.
                        txt時間From.TabIndex = gudt項目Data(mintIdx).mintIndex
                        txt時間From.TabStop = gudt項目Data(mintIdx).mintTabStop
                        ' Example: mintIndex 5 gives txt時間From TabIndex 5 and txt時間To TabIndex 6,
                        ' so the next row's mintIndex should be 7 or higher.
                        txt時間To.TabIndex = gudt項目Data(mintIdx).mintIndex + 1
                        txt時間To.TabStop = gudt項目Data(mintIdx).mintTabStop

                        lbl時間.Text = gudt項目Data(mintIdx).mstrName

                        lbl時間.Visible = True
                        lbl時間NmFrom.Visible = True
                        txt時間From.Visible = True
                        ' cbo時間From is shown and enabled whenever the row's flag is 1. cbo時間To
                        ' depends on mintToTxtFlag in the block below, so a visible To combo
                        ' always comes with a visible From combo from this routine.
                        cbo時間From.Visible = True

                        lbl時間.Enabled = True
                        lbl時間NmFrom.Enabled = True
                        txt時間From.Enabled = True
                        cbo時間From.Enabled = True

                        If gudt項目Data(mintIdx).mintToTxtFlag = 1 Then
                            lbl時間NmTo.Visible = True
                            txt時間To.Visible = True
                            ' With mintToTxtFlag 0, cbo時間To, txt時間To, lbl時間NmTo and lbl時間から keep
                            ' their designer Visible and Enabled values, although they were
                            ' already moved to this row's columns.
                            cbo時間To.Visible = True
                            lbl時間から.Visible = True

                            lbl時間NmTo.Enabled = True
                            lbl時間から.Enabled = True
                            txt時間To.Enabled = True
                            cbo時間To.Enabled = True
                        End If

                        ' This runs after the To block so that the note can hide lbl時間NmTo even
                        ' when the To flag has shown it.
                        If gudt項目Data(mintIdx).mintNoteFlag = 1 Then

                            lbl時間Note.Visible = True
                            lbl時間Note.Enabled = True
                            lbl時間Note.Text = gudt項目Data(mintIdx).mstrNoteContents

                            ' The note hides only the two name labels. The boxes and combos sit at
                            ' mintPosY + 6, not on the note's line at + 34, so they are
                            ' unaffected.
                            lbl時間NmFrom.Visible = False
                            lbl時間NmFrom.Enabled = False
                            lbl時間NmTo.Visible = False
                            lbl時間NmTo.Enabled = False

                        End If

                        ' The time row loads no default Text, so any text already in the boxes
                        ' stays, even when it is longer than the MaxLength set just below.
                        txt時間From.NnsMaxByte = gudt項目Data(mintIdx).mintNnsMaxByte
                        txt時間To.NnsMaxByte = gudt項目Data(mintIdx).mintNnsMaxByte
                        txt時間From.MaxLength = gudt項目Data(mintIdx).mintNnsMaxByte
                        txt時間To.MaxLength = gudt項目Data(mintIdx).mintNnsMaxByte


                    End If

                    '店舗
                Case 2

                    ' This is row 3. Unlike the date and time rows, it loads default From and To
                    ' values from the table, whatever the processing store is.
                    If gudt項目Data(mintIdx).mintFlag = 1 Then

                        ' With mintPosX 300 and mintPosY 10, lbl店舗 sits at 300, 16, the boxes and
                        ' combos at Top 16, and lbl店舗NmFrom, lbl店舗NmTo and lbl店舗Note at Top 44.
                        lbl店舗.Left = gudt項目Data(mintIdx).mintPosX

                        txt店舗From.Left = gudt項目Data(mintIdx).mintPosX + C_Left_A
                        lbl店舗から.Left = gudt項目Data(mintIdx).mintPosX + C_Left_B
                        txt店舗To.Left = gudt項目Data(mintIdx).mintPosX + C_Left_C

                        lbl店舗.Top = gudt項目Data(mintIdx).mintPosY + 6
                        txt店舗From.Top = gudt項目Data(mintIdx).mintPosY + 6
                        lbl店舗から.Top = gudt項目Data(mintIdx).mintPosY + 6
                        txt店舗To.Top = gudt項目Data(mintIdx).mintPosY + 6

                        lbl店舗NmFrom.Left = gudt項目Data(mintIdx).mintPosX + C_Left_A
                        lbl店舗NmTo.Left = gudt項目Data(mintIdx).mintPosX + C_Left_C
                        lbl店舗Note.Left = gudt項目Data(mintIdx).mintPosX + C_Left_A
                        lbl店舗NmFrom.Top = gudt項目Data(mintIdx).mintPosY + 34
                        lbl店舗NmTo.Top = gudt項目Data(mintIdx).mintPosY + 34
                        lbl店舗Note.Top = gudt項目Data(mintIdx).mintPosY + 34

                        cbo店舗From.Top = gudt項目Data(mintIdx).mintPosY + 6
                        cbo店舗To.Top = gudt項目Data(mintIdx).mintPosY + 6
                        cbo店舗From.Left = gudt項目Data(mintIdx).mintPosX + C_Left_E
                        cbo店舗To.Left = gudt項目Data(mintIdx).mintPosX + C_Left_F

                        ' The mTxtBox choice depends only on gintIni処理店舗 and this row's mintIndex.
                        ' The default values written further down play no part in it.
                        If gintIni処理店舗 = CONCH_CD_99999 Then
                            If gudt項目Data(mintIdx).mintIndex = 1 Then
                                mTxtBox = txt店舗From
                            End If
                        Else
                            If gudt項目Data(mintIdx).mintIndex = 3 Then
                                mTxtBox = txt店舗From
                            End If
                        End If

                        txt店舗From.TabIndex = gudt項目Data(mintIdx).mintIndex
                        txt店舗From.TabStop = gudt項目Data(mintIdx).mintTabStop
                        txt店舗To.TabIndex = gudt項目Data(mintIdx).mintIndex + 1
                        txt店舗To.TabStop = gudt項目Data(mintIdx).mintTabStop

                        ' lbl店舗.Text takes mstrName exactly as stored. Unlike the title row, no
                        ' RTrim is applied, so trailing spaces in the table stay in the caption.
                        lbl店舗.Text = gudt項目Data(mintIdx).mstrName

                        lbl店舗.Visible = True
                        lbl店舗NmFrom.Visible = True
                        txt店舗From.Visible = True
                        cbo店舗From.Visible = True

                        lbl店舗.Enabled = True
                        lbl店舗NmFrom.Enabled = True
                        txt店舗From.Enabled = True
                        cbo店舗From.Enabled = True

                        If gudt項目Data(mintIdx).mintToTxtFlag = 1 Then
                            lbl店舗NmTo.Visible = True
                            lbl店舗から.Visible = True
                            txt店舗To.Visible = True
                            cbo店舗To.Visible = True

                            lbl店舗NmTo.Enabled = True
                            lbl店舗から.Enabled = True
                            txt店舗To.Enabled = True
                            cbo店舗To.Enabled = True
                        End If

                        ' The note block runs before the defaults. A note hides the name labels,
                        ' but the From and To boxes still receive mlngInitFrom and mlngInitTo
                        ' below.
                        If gudt項目Data(mintIdx).mintNoteFlag = 1 Then

                            lbl店舗Note.Visible = True
                            lbl店舗Note.Enabled = True
                            lbl店舗Note.Text = gudt項目Data(mintIdx).mstrNoteContents

                            lbl店舗NmFrom.Visible = False
                            lbl店舗NmFrom.Enabled = False
                            lbl店舗NmTo.Visible = False
                            lbl店舗NmTo.Enabled = False

                        End If

                        '店舗は初期表示値の設定が必要
                        txt店舗From.Text = gudt項目Data(mintIdx).mlngInitFrom
                        ' mlngInitTo is shown as its digits, so 0 appears as "0" rather than an
                        ' empty box. The value is written even when the To side stays hidden.
                        txt店舗To.Text = gudt項目Data(mintIdx).mlngInitTo

                        txt店舗From.NnsMaxByte = gudt項目Data(mintIdx).mintNnsMaxByte
                        txt店舗To.NnsMaxByte = gudt項目Data(mintIdx).mintNnsMaxByte
                        ' The defaults above are assigned before the length, and MaxLength does
                        ' not trim them, so a default longer than mintNnsMaxByte stays whole.
                        txt店舗From.MaxLength = gudt項目Data(mintIdx).mintNnsMaxByte
                        txt店舗To.MaxLength = gudt項目Data(mintIdx).mintNnsMaxByte

                    End If

                    '大分類
                Case 3

                    ' This is row 4. It has the same layout and defaults handling as the store
                    ' row.
                    If gudt項目Data(mintIdx).mintFlag = 1 Then

                        ' Positions are taken from the table with no overlap check. If two enabled
                        ' rows had the same mintPosX and mintPosY, their captions, boxes and
                        ' labels would be placed on top of each other.
                        lbl大分類.Left = gudt項目Data(mintIdx).mintPosX

                        txt大分類From.Left = gudt項目Data(mintIdx).mintPosX + C_Left_A
                        lbl大分類から.Left = gudt項目Data(mintIdx).mintPosX + C_Left_B
                        txt大分類To.Left = gudt項目Data(mintIdx).mintPosX + C_Left_C

                        lbl大分類.Top = gudt項目Data(mintIdx).mintPosY + 6
                        txt大分類From.Top = gudt項目Data(mintIdx).mintPosY + 6
                        lbl大分類から.Top = gudt項目Data(mintIdx).mintPosY + 6
                        txt大分類To.Top = gudt項目Data(mintIdx).mintPosY + 6

                        lbl大分類NmFrom.Left = gudt項目Data(mintIdx).mintPosX + C_Left_A
                        lbl大分類NmTo.Left = gudt項目Data(mintIdx).mintPosX + C_Left_C
                        lbl大分類Note.Left = gudt項目Data(mintIdx).mintPosX + C_Left_A
                        lbl大分類NmFrom.Top = gudt項目Data(mintIdx).mintPosY + 34
                        lbl大分類NmTo.Top = gudt項目Data(mintIdx).mintPosY + 34
                        lbl大分類Note.Top = gudt項目Data(mintIdx).mintPosY + 34

                        cbo大分類From.Top = gudt項目Data(mintIdx).mintPosY + 6
                        cbo大分類To.Top = gudt項目Data(mintIdx).mintPosY + 6
                        cbo大分類From.Left = gudt項目Data(mintIdx).mintPosX + C_Left_E
                        cbo大分類To.Left = gudt項目Data(mintIdx).mintPosX + C_Left_F


                        ' Rows are processed in order, so a later row wins. Example: on a run that
                        ' is not CONCH_CD_99999, with the store row and this row both carrying
                        ' mintIndex 3, mTxtBox ends as txt大分類From, because row 4 comes after row
                        ' 3.
                        If gintIni処理店舗 = CONCH_CD_99999 Then
                            If gudt項目Data(mintIdx).mintIndex = 1 Then
                                mTxtBox = txt大分類From
                            End If
                        Else
                            If gudt項目Data(mintIdx).mintIndex = 3 Then
                                mTxtBox = txt大分類From
                            End If
                        End If


                        txt大分類From.TabIndex = gudt項目Data(mintIdx).mintIndex
                        txt大分類From.TabStop = gudt項目Data(mintIdx).mintTabStop
                        txt大分類To.TabIndex = gudt項目Data(mintIdx).mintIndex + 1
                        txt大分類To.TabStop = gudt項目Data(mintIdx).mintTabStop

                        lbl大分類.Text = gudt項目Data(mintIdx).mstrName

                        lbl大分類.Visible = True
                        lbl大分類NmFrom.Visible = True
                        txt大分類From.Visible = True
                        cbo大分類From.Visible = True

                        lbl大分類.Enabled = True
                        lbl大分類NmFrom.Enabled = True
                        txt大分類From.Enabled = True
                        cbo大分類From.Enabled = True

                        If gudt項目Data(mintIdx).mintToTxtFlag = 1 Then
                            lbl大分類NmTo.Visible = True
                            lbl大分類から.Visible = True
                            txt大分類To.Visible = True
                            cbo大分類To.Visible = True

                            lbl大分類NmTo.Enabled = True
                            lbl大分類から.Enabled = True
                            txt大分類To.Enabled = True
                            cbo大分類To.Enabled = True
                        End If

                        If gudt項目Data(mintIdx).mintNoteFlag = 1 Then

                            lbl大分類Note.Visible = True
                            lbl大分類Note.Enabled = True
                            lbl大分類Note.Text = gudt項目Data(mintIdx).mstrNoteContents

                            lbl大分類NmFrom.Visible = False
                            lbl大分類NmFrom.Enabled = False
                            lbl大分類NmTo.Visible = False
                            lbl大分類NmTo.Enabled = False

                        End If

                        ' The defaults come straight from the table with no check that From does
                        ' not exceed To.
                        txt大分類From.Text = gudt項目Data(mintIdx).mlngInitFrom
                        ' Example: mlngInitFrom 1 and mlngInitTo 99 leave "1" in txt大分類From and
                        ' "99" in txt大分類To, each converted to its decimal digits.
                        txt大分類To.Text = gudt項目Data(mintIdx).mlngInitTo

                        txt大分類From.NnsMaxByte = gudt項目Data(mintIdx).mintNnsMaxByte
                        txt大分類To.NnsMaxByte = gudt項目Data(mintIdx).mintNnsMaxByte
                        txt大分類From.MaxLength = gudt項目Data(mintIdx).mintNnsMaxByte
                        txt大分類To.MaxLength = gudt項目Data(mintIdx).mintNnsMaxByte

                    End If

                    '分類
                Case 4

                    ' This is row 5. It follows the same pattern, with table defaults loaded after
                    ' the note block.
                    If gudt項目Data(mintIdx).mintFlag = 1 Then

                        ' Example: mintPosY 140 puts the 分類 input line at Top 146 and its name and
                        ' note labels at 174. A next row with mintPosY 180 would have its input
                        ' line at 186.
                        lbl分類.Left = gudt項目Data(mintIdx).mintPosX

                        txt分類From.Left = gudt項目Data(mintIdx).mintPosX + C_Left_A
                        lbl分類から.Left = gudt項目Data(mintIdx).mintPosX + C_Left_B
                        txt分類To.Left = gudt項目Data(mintIdx).mintPosX + C_Left_C

                        lbl分類.Top = gudt項目Data(mintIdx).mintPosY + 6
                        txt分類From.Top = gudt項目Data(mintIdx).mintPosY + 6
                        lbl分類から.Top = gudt項目Data(mintIdx).mintPosY + 6
                        txt分類To.Top = gudt項目Data(mintIdx).mintPosY + 6

                        lbl分類NmFrom.Left = gudt項目Data(mintIdx).mintPosX + C_Left_A
                        lbl分類NmTo.Left = gudt項目Data(mintIdx).mintPosX + C_Left_C
                        lbl分類Note.Left = gudt項目Data(mintIdx).mintPosX + C_Left_A
                        lbl分類NmFrom.Top = gudt項目Data(mintIdx).mintPosY + 34
                        lbl分類NmTo.Top = gudt項目Data(mintIdx).mintPosY + 34
                        lbl分類Note.Top = gudt項目Data(mintIdx).mintPosY + 34

                        cbo分類From.Top = gudt項目Data(mintIdx).mintPosY + 6
                        cbo分類To.Top = gudt項目Data(mintIdx).mintPosY + 6
                        cbo分類From.Left = gudt項目Data(mintIdx).mintPosX + C_Left_E
                        cbo分類To.Left = gudt項目Data(mintIdx).mintPosX + C_Left_F

                        If gintIni処理店舗 = CONCH_CD_99999 Then
                            If gudt項目Data(mintIdx).mintIndex = 1 Then
                                mTxtBox = txt分類From
                            End If
                        Else
                            If gudt項目Data(mintIdx).mintIndex = 3 Then
                                mTxtBox = txt分類From
                            End If
                        End If

                        txt分類From.TabIndex = gudt項目Data(mintIdx).mintIndex
                        txt分類From.TabStop = gudt項目Data(mintIdx).mintTabStop
                        txt分類To.TabIndex = gudt項目Data(mintIdx).mintIndex + 1
                        txt分類To.TabStop = gudt項目Data(mintIdx).mintTabStop

                        lbl分類.Text = gudt項目Data(mintIdx).mstrName

                        lbl分類.Visible = True
                        lbl分類NmFrom.Visible = True
                        txt分類From.Visible = True
                        cbo分類From.Visible = True

                        lbl分類.Enabled = True
                        lbl分類NmFrom.Enabled = True
                        txt分類From.Enabled = True
                        cbo分類From.Enabled = True

                        If gudt項目Data(mintIdx).mintToTxtFlag = 1 Then
                            lbl分類NmTo.Visible = True
                            lbl分類から.Visible = True
                            txt分類To.Visible = True
                            cbo分類To.Visible = True

                            lbl分類NmTo.Enabled = True
                            lbl分類から.Enabled = True
                            txt分類To.Enabled = True
                            cbo分類To.Enabled = True
                        End If

                        ' lbl分類NmFrom is switched on above and off again here when the note flag
                        ' is 1. Its final state is visible and enabled only when mintNoteFlag is
                        ' not 1.
                        If gudt項目Data(mintIdx).mintNoteFlag = 1 Then

                            lbl分類Note.Visible = True
                            lbl分類Note.Enabled = True
                            lbl分類Note.Text = gudt項目Data(mintIdx).mstrNoteContents

                            lbl分類NmFrom.Visible = False
                            lbl分類NmFrom.Enabled = False
                            lbl分類NmTo.Visible = False
                            lbl分類NmTo.Enabled = False

                        End If

                        ' Both defaults are written whether or not the To side is shown.
                        txt分類From.Text = gudt項目Data(mintIdx).mlngInitFrom
                        txt分類To.Text = gudt項目Data(mintIdx).mlngInitTo

                        '2004.12.15
                        txt分類From.NnsMaxByte = gudt項目Data(mintIdx).mintNnsMaxByte
                        txt分類To.NnsMaxByte = gudt項目Data(mintIdx).mintNnsMaxByte
                        txt分類From.MaxLength = gudt項目Data(mintIdx).mintNnsMaxByte
                        txt分類To.MaxLength = gudt項目Data(mintIdx).mintNnsMaxByte

                    End If

                    '部門
                Case 5

                    ' This is row 6.
                    If gudt項目Data(mintIdx).mintFlag = 1 Then

                        ' Left and Top values are absolute within each control's container. They
                        ' come from row 6's mintPosX and mintPosY and are not offsets from the
                        ' previous row.
                        lbl部門.Left = gudt項目Data(mintIdx).mintPosX

                        txt部門From.Left = gudt項目Data(mintIdx).mintPosX + C_Left_A
                        lbl部門から.Left = gudt項目Data(mintIdx).mintPosX + C_Left_B
                        txt部門To.Left = gudt項目Data(mintIdx).mintPosX + C_Left_C

                        lbl部門.Top = gudt項目Data(mintIdx).mintPosY + 6
                        txt部門From.Top = gudt項目Data(mintIdx).mintPosY + 6
                        lbl部門から.Top = gudt項目Data(mintIdx).mintPosY + 6
                        txt部門To.Top = gudt項目Data(mintIdx).mintPosY + 6

                        lbl部門NmFrom.Left = gudt項目Data(mintIdx).mintPosX + C_Left_A
                        lbl部門NmTo.Left = gudt項目Data(mintIdx).mintPosX + C_Left_C
                        lbl部門Note.Left = gudt項目Data(mintIdx).mintPosX + C_Left_A
                        lbl部門NmFrom.Top = gudt項目Data(mintIdx).mintPosY + 34
                        lbl部門NmTo.Top = gudt項目Data(mintIdx).mintPosY + 34
                        lbl部門Note.Top = gudt項目Data(mintIdx).mintPosY + 34

                        cbo部門From.Top = gudt項目Data(mintIdx).mintPosY + 6
                        cbo部門To.Top = gudt項目Data(mintIdx).mintPosY + 6
                        cbo部門From.Left = gudt項目Data(mintIdx).mintPosX + C_Left_E
                        cbo部門To.Left = gudt項目Data(mintIdx).mintPosX + C_Left_F


                        If gintIni処理店舗 = CONCH_CD_99999 Then
                            If gudt項目Data(mintIdx).mintIndex = 1 Then
                                mTxtBox = txt部門From
                            End If
                        Else
                            If gudt項目Data(mintIdx).mintIndex = 3 Then
                                mTxtBox = txt部門From
                            End If
                        End If


                        ' Example: with mintTabStop 1 and mintIndex 11, Tab reaches txt部門From at
                        ' 11 and then txt部門To at 12, provided the To box is visible and enabled.
                        txt部門From.TabIndex = gudt項目Data(mintIdx).mintIndex
                        txt部門From.TabStop = gudt項目Data(mintIdx).mintTabStop
                        txt部門To.TabIndex = gudt項目Data(mintIdx).mintIndex + 1
                        txt部門To.TabStop = gudt項目Data(mintIdx).mintTabStop

                        lbl部門.Text = gudt項目Data(mintIdx).mstrName

                        lbl部門.Visible = True
                        lbl部門NmFrom.Visible = True
                        txt部門From.Visible = True
                        cbo部門From.Visible = True

                        lbl部門.Enabled = True
                        lbl部門NmFrom.Enabled = True
                        txt部門From.Enabled = True
                        cbo部門From.Enabled = True

                        If gudt項目Data(mintIdx).mintToTxtFlag = 1 Then
                            lbl部門NmTo.Visible = True
                            lbl部門から.Visible = True
                            txt部門To.Visible = True
                            cbo部門To.Visible = True

                            lbl部門NmTo.Enabled = True
                            lbl部門から.Enabled = True
                            txt部門To.Enabled = True
                            cbo部門To.Enabled = True
                        End If

                        If gudt項目Data(mintIdx).mintNoteFlag = 1 Then

                            lbl部門Note.Visible = True
                            lbl部門Note.Enabled = True
                            lbl部門Note.Text = gudt項目Data(mintIdx).mstrNoteContents

                            lbl部門NmFrom.Visible = False
                            lbl部門NmFrom.Enabled = False
                            lbl部門NmTo.Visible = False
                            lbl部門NmTo.Enabled = False

                        End If

                        ' A default of 0 is displayed as "0", so an empty box cannot be configured
                        ' through this table.
                        txt部門From.Text = gudt項目Data(mintIdx).mlngInitFrom
                        txt部門To.Text = gudt項目Data(mintIdx).mlngInitTo

                        txt部門From.NnsMaxByte = gudt項目Data(mintIdx).mintNnsMaxByte
                        txt部門To.NnsMaxByte = gudt項目Data(mintIdx).mintNnsMaxByte
                        txt部門From.MaxLength = gudt項目Data(mintIdx).mintNnsMaxByte
                        txt部門To.MaxLength = gudt項目Data(mintIdx).mintNnsMaxByte


                    End If

                    '仕入
                Case 6


                    ' This is row 7.
                    If gudt項目Data(mintIdx).mintFlag = 1 Then

                        ' With mintPosX 0 and mintPosY 0, lbl仕入 is at 0, 6, txt仕入From at C_Left_A,
                        ' 6, and the name and note labels at Top 34. The offsets alone then give
                        ' the layout.
                        lbl仕入.Left = gudt項目Data(mintIdx).mintPosX

                        txt仕入From.Left = gudt項目Data(mintIdx).mintPosX + C_Left_A
                        lbl仕入から.Left = gudt項目Data(mintIdx).mintPosX + C_Left_B
                        txt仕入To.Left = gudt項目Data(mintIdx).mintPosX + C_Left_C

                        lbl仕入.Top = gudt項目Data(mintIdx).mintPosY + 6
                        txt仕入From.Top = gudt項目Data(mintIdx).mintPosY + 6
                        lbl仕入から.Top = gudt項目Data(mintIdx).mintPosY + 6
                        txt仕入To.Top = gudt項目Data(mintIdx).mintPosY + 6

                        lbl仕入NmFrom.Left = gudt項目Data(mintIdx).mintPosX + C_Left_A
                        lbl仕入NmTo.Left = gudt項目Data(mintIdx).mintPosX + C_Left_C
                        lbl仕入Note.Left = gudt項目Data(mintIdx).mintPosX + C_Left_A
                        lbl仕入NmFrom.Top = gudt項目Data(mintIdx).mintPosY + 34
                        lbl仕入NmTo.Top = gudt項目Data(mintIdx).mintPosY + 34
                        lbl仕入Note.Top = gudt項目Data(mintIdx).mintPosY + 34

                        cbo仕入From.Top = gudt項目Data(mintIdx).mintPosY + 6
                        cbo仕入To.Top = gudt項目Data(mintIdx).mintPosY + 6
                        cbo仕入From.Left = gudt項目Data(mintIdx).mintPosX + C_Left_E
                        cbo仕入To.Left = gudt項目Data(mintIdx).mintPosX + C_Left_F

                        If gintIni処理店舗 = CONCH_CD_99999 Then
                            If gudt項目Data(mintIdx).mintIndex = 1 Then
                                mTxtBox = txt仕入From
                            End If
                        Else
                            If gudt項目Data(mintIdx).mintIndex = 3 Then
                                mTxtBox = txt仕入From
                            End If
                        End If

                        txt仕入From.TabIndex = gudt項目Data(mintIdx).mintIndex
                        txt仕入From.TabStop = gudt項目Data(mintIdx).mintTabStop
                        txt仕入To.TabIndex = gudt項目Data(mintIdx).mintIndex + 1
                        txt仕入To.TabStop = gudt項目Data(mintIdx).mintTabStop

                        lbl仕入.Text = gudt項目Data(mintIdx).mstrName

                        lbl仕入.Visible = True
                        lbl仕入NmFrom.Visible = True
                        txt仕入From.Visible = True
                        cbo仕入From.Visible = True

                        lbl仕入.Enabled = True
                        lbl仕入NmFrom.Enabled = True
                        txt仕入From.Enabled = True
                        cbo仕入From.Enabled = True

                        ' This To block sits inside the row's mintFlag block. A row with
                        ' mintToTxtFlag 1 but mintFlag 0 therefore shows nothing, so the To and
                        ' note flags only matter on enabled rows.
                        If gudt項目Data(mintIdx).mintToTxtFlag = 1 Then
                            lbl仕入NmTo.Visible = True
                            lbl仕入から.Visible = True
                            txt仕入To.Visible = True
                            cbo仕入To.Visible = True

                            lbl仕入NmTo.Enabled = True
                            lbl仕入から.Enabled = True
                            txt仕入To.Enabled = True
                            cbo仕入To.Enabled = True
                        End If

                        If gudt項目Data(mintIdx).mintNoteFlag = 1 Then

                            lbl仕入Note.Visible = True
                            lbl仕入Note.Enabled = True
                            lbl仕入Note.Text = gudt項目Data(mintIdx).mstrNoteContents

                            lbl仕入NmFrom.Visible = False
                            lbl仕入NmFrom.Enabled = False
                            lbl仕入NmTo.Visible = False
                            lbl仕入NmTo.Enabled = False

                        End If

                        ' The defaults are assigned before the lengths, so they are never cut by
                        ' MaxLength.
                        txt仕入From.Text = gudt項目Data(mintIdx).mlngInitFrom
                        txt仕入To.Text = gudt項目Data(mintIdx).mlngInitTo

                        txt仕入From.NnsMaxByte = gudt項目Data(mintIdx).mintNnsMaxByte
                        txt仕入To.NnsMaxByte = gudt項目Data(mintIdx).mintNnsMaxByte
                        txt仕入From.MaxLength = gudt項目Data(mintIdx).mintNnsMaxByte
                        txt仕入To.MaxLength = gudt項目Data(mintIdx).mintNnsMaxByte

                    End If

                    'メーカー
                Case 7


                    ' This is row 8.
                    If gudt項目Data(mintIdx).mintFlag = 1 Then

                        ' Example: mintPosY 200 puts the メーカー boxes, combos, caption and "から" at
                        ' Top 206, and the three labels under them at 234.
                        lblメーカー.Left = gudt項目Data(mintIdx).mintPosX

                        txtメーカーFrom.Left = gudt項目Data(mintIdx).mintPosX + C_Left_A
                        lblメーカーから.Left = gudt項目Data(mintIdx).mintPosX + C_Left_B
                        txtメーカーTo.Left = gudt項目Data(mintIdx).mintPosX + C_Left_C

                        lblメーカー.Top = gudt項目Data(mintIdx).mintPosY + 6
                        txtメーカーFrom.Top = gudt項目Data(mintIdx).mintPosY + 6
                        lblメーカーから.Top = gudt項目Data(mintIdx).mintPosY + 6
                        txtメーカーTo.Top = gudt項目Data(mintIdx).mintPosY + 6

                        lblメーカーNmFrom.Left = gudt項目Data(mintIdx).mintPosX + C_Left_A
                        lblメーカーNmTo.Left = gudt項目Data(mintIdx).mintPosX + C_Left_C
                        lblメーカーNote.Left = gudt項目Data(mintIdx).mintPosX + C_Left_A
                        lblメーカーNmFrom.Top = gudt項目Data(mintIdx).mintPosY + 34
                        lblメーカーNmTo.Top = gudt項目Data(mintIdx).mintPosY + 34
                        lblメーカーNote.Top = gudt項目Data(mintIdx).mintPosY + 34

                        cboメーカーFrom.Top = gudt項目Data(mintIdx).mintPosY + 6
                        cboメーカーTo.Top = gudt項目Data(mintIdx).mintPosY + 6
                        cboメーカーFrom.Left = gudt項目Data(mintIdx).mintPosX + C_Left_E
                        cboメーカーTo.Left = gudt項目Data(mintIdx).mintPosX + C_Left_F


                        ' Across every row, mTxtBox only ever receives a From box. No To box is
                        ' assigned to it, whatever the mintIndex values are.
                        If gintIni処理店舗 = CONCH_CD_99999 Then
                            If gudt項目Data(mintIdx).mintIndex = 1 Then
                                mTxtBox = txtメーカーFrom
                            End If
                        Else
                            If gudt項目Data(mintIdx).mintIndex = 3 Then
                                mTxtBox = txtメーカーFrom
                            End If
                        End If


                        txtメーカーFrom.TabIndex = gudt項目Data(mintIdx).mintIndex
                        txtメーカーFrom.TabStop = gudt項目Data(mintIdx).mintTabStop
                        txtメーカーTo.TabIndex = gudt項目Data(mintIdx).mintIndex + 1
                        txtメーカーTo.TabStop = gudt項目Data(mintIdx).mintTabStop

                        lblメーカー.Text = gudt項目Data(mintIdx).mstrName

                        lblメーカー.Visible = True
                        lblメーカーNmFrom.Visible = True
                        txtメーカーFrom.Visible = True
                        cboメーカーFrom.Visible = True

                        lblメーカー.Enabled = True
                        lblメーカーNmFrom.Enabled = True
                        txtメーカーFrom.Enabled = True
                        cboメーカーFrom.Enabled = True

                        If gudt項目Data(mintIdx).mintToTxtFlag = 1 Then
                            lblメーカーNmTo.Visible = True
                            lblメーカーから.Visible = True
                            txtメーカーTo.Visible = True
                            cboメーカーTo.Visible = True

                            lblメーカーNmTo.Enabled = True
                            lblメーカーから.Enabled = True
                            txtメーカーTo.Enabled = True
                            cboメーカーTo.Enabled = True
                        End If

                        If gudt項目Data(mintIdx).mintNoteFlag = 1 Then

                            lblメーカーNote.Visible = True
                            lblメーカーNote.Enabled = True
                            lblメーカーNote.Text = gudt項目Data(mintIdx).mstrNoteContents

                            lblメーカーNmFrom.Visible = False
                            lblメーカーNmFrom.Enabled = False
                            lblメーカーNmTo.Visible = False
                            lblメーカーNmTo.Enabled = False

                        End If

                        ' Assigning Text raises the TextBox's TextChanged event when the new value
                        ' differs from the current one. Any handler attached to these boxes
                        ' therefore runs while this routine is still laying out the rows.
                        txtメーカーFrom.Text = gudt項目Data(mintIdx).mlngInitFrom
                        txtメーカーTo.Text = gudt項目Data(mintIdx).mlngInitTo

                        txtメーカーFrom.NnsMaxByte = gudt項目Data(mintIdx).mintNnsMaxByte
                        txtメーカーTo.NnsMaxByte = gudt項目Data(mintIdx).mintNnsMaxByte
                        txtメーカーFrom.MaxLength = gudt項目Data(mintIdx).mintNnsMaxByte
                        txtメーカーTo.MaxLength = gudt項目Data(mintIdx).mintNnsMaxByte


                    End If

                    'クラス
                Case 8

                    ' This is row 9.
                    If gudt項目Data(mintIdx).mintFlag = 1 Then

                        ' Neither mintPosX nor mintPosY is checked for range. For example,
                        ' mintPosY -6 would put the クラス input line at Top 0 and its labels at 28.
                        lblクラス.Left = gudt項目Data(mintIdx).mintPosX

                        txtクラスFrom.Left = gudt項目Data(mintIdx).mintPosX + C_Left_A
                        lblクラスから.Left = gudt項目Data(mintIdx).mintPosX + C_Left_B
                        txtクラスTo.Left = gudt項目Data(mintIdx).mintPosX + C_Left_C

                        lblクラス.Top = gudt項目Data(mintIdx).mintPosY + 6
                        txtクラスFrom.Top = gudt項目Data(mintIdx).mintPosY + 6
                        lblクラスから.Top = gudt項目Data(mintIdx).mintPosY + 6
                        txtクラスTo.Top = gudt項目Data(mintIdx).mintPosY + 6

                        lblクラスNmFrom.Left = gudt項目Data(mintIdx).mintPosX + C_Left_A
                        lblクラスNmTo.Left = gudt項目Data(mintIdx).mintPosX + C_Left_C
                        lblクラスNote.Left = gudt項目Data(mintIdx).mintPosX + C_Left_A
                        lblクラスNmFrom.Top = gudt項目Data(mintIdx).mintPosY + 34
                        lblクラスNmTo.Top = gudt項目Data(mintIdx).mintPosY + 34
                        lblクラスNote.Top = gudt項目Data(mintIdx).mintPosY + 34

                        cboクラスFrom.Top = gudt項目Data(mintIdx).mintPosY + 6
                        cboクラスTo.Top = gudt項目Data(mintIdx).mintPosY + 6
                        cboクラスFrom.Left = gudt項目Data(mintIdx).mintPosX + C_Left_E
                        cboクラスTo.Left = gudt項目Data(mintIdx).mintPosX + C_Left_F

                        If gintIni処理店舗 = CONCH_CD_99999 Then
                            If gudt項目Data(mintIdx).mintIndex = 1 Then
                                mTxtBox = txtクラスFrom
                            End If
                        Else
                            If gudt項目Data(mintIdx).mintIndex = 3 Then
                                mTxtBox = txtクラスFrom
                            End If
                        End If

                        txtクラスFrom.TabIndex = gudt項目Data(mintIdx).mintIndex
                        txtクラスFrom.TabStop = gudt項目Data(mintIdx).mintTabStop
                        txtクラスTo.TabIndex = gudt項目Data(mintIdx).mintIndex + 1
                        txtクラスTo.TabStop = gudt項目Data(mintIdx).mintTabStop

                        lblクラス.Text = gudt項目Data(mintIdx).mstrName

                        lblクラス.Visible = True
                        lblクラスNmFrom.Visible = True
                        txtクラスFrom.Visible = True
                        cboクラスFrom.Visible = True

                        lblクラス.Enabled = True
                        lblクラスNmFrom.Enabled = True
                        txtクラスFrom.Enabled = True
                        cboクラスFrom.Enabled = True

                        If gudt項目Data(mintIdx).mintToTxtFlag = 1 Then
                            lblクラスNmTo.Visible = True
                            lblクラスから.Visible = True
                            txtクラスTo.Visible = True
                            cboクラスTo.Visible = True

                            lblクラスNmTo.Enabled = True
                            lblクラスから.Enabled = True
                            txtクラスTo.Enabled = True
                            cboクラスTo.Enabled = True
                        End If

                        ' The To and note flags work independently. With both set to 1, "から" and
                        ' txtクラスTo appear on the input line, while the name line shows only the
                        ' note, because both name labels are switched off here.
                        If gudt項目Data(mintIdx).mintNoteFlag = 1 Then

                            lblクラスNote.Visible = True
                            lblクラスNote.Enabled = True
                            lblクラスNote.Text = gudt項目Data(mintIdx).mstrNoteContents

                            lblクラスNmFrom.Visible = False
                            lblクラスNmFrom.Enabled = False
                            lblクラスNmTo.Visible = False
                            lblクラスNmTo.Enabled = False

                        End If

                        txtクラスFrom.Text = gudt項目Data(mintIdx).mlngInitFrom
                        txtクラスTo.Text = gudt項目Data(mintIdx).mlngInitTo

                        txtクラスFrom.NnsMaxByte = gudt項目Data(mintIdx).mintNnsMaxByte
                        txtクラスTo.NnsMaxByte = gudt項目Data(mintIdx).mintNnsMaxByte
                        txtクラスFrom.MaxLength = gudt項目Data(mintIdx).mintNnsMaxByte
                        txtクラスTo.MaxLength = gudt項目Data(mintIdx).mintNnsMaxByte

                    End If

                    '商品
                Case 9

                    ' This is row 10.
                    If gudt項目Data(mintIdx).mintFlag = 1 Then

                        ' Example: with mintPosX 15, cbo商品From is at 15 + C_Left_E and cbo商品To at
                        ' 15 + C_Left_F, both at the same Top as the boxes.
                        lbl商品.Left = gudt項目Data(mintIdx).mintPosX

                        txt商品From.Left = gudt項目Data(mintIdx).mintPosX + C_Left_A
                        lbl商品から.Left = gudt項目Data(mintIdx).mintPosX + C_Left_B
                        txt商品To.Left = gudt項目Data(mintIdx).mintPosX + C_Left_C

                        lbl商品.Top = gudt項目Data(mintIdx).mintPosY + 6
                        txt商品From.Top = gudt項目Data(mintIdx).mintPosY + 6
                        lbl商品から.Top = gudt項目Data(mintIdx).mintPosY + 6
                        txt商品To.Top = gudt項目Data(mintIdx).mintPosY + 6

                        lbl商品NmFrom.Left = gudt項目Data(mintIdx).mintPosX + C_Left_A
                        lbl商品NmTo.Left = gudt項目Data(mintIdx).mintPosX + C_Left_C
                        lbl商品Note.Left = gudt項目Data(mintIdx).mintPosX + C_Left_A
                        lbl商品NmFrom.Top = gudt項目Data(mintIdx).mintPosY + 34
                        lbl商品NmTo.Top = gudt項目Data(mintIdx).mintPosY + 34
                        lbl商品Note.Top = gudt項目Data(mintIdx).mintPosY + 34

                        cbo商品From.Top = gudt項目Data(mintIdx).mintPosY + 6
                        cbo商品To.Top = gudt項目Data(mintIdx).mintPosY + 6
                        cbo商品From.Left = gudt項目Data(mintIdx).mintPosX + C_Left_E
                        cbo商品To.Left = gudt項目Data(mintIdx).mintPosX + C_Left_F


                        If gintIni処理店舗 = CONCH_CD_99999 Then
                            If gudt項目Data(mintIdx).mintIndex = 1 Then
                                mTxtBox = txt商品From
                            End If
                        Else
                            If gudt項目Data(mintIdx).mintIndex = 3 Then
                                mTxtBox = txt商品From
                            End If
                        End If

                        ' TabIndex rejects negative values with ArgumentOutOfRangeException, so
                        ' mintIndex must be 0 or more. With mintIndex 0, txt商品From gets 0 and
                        ' txt商品To gets 1.
                        txt商品From.TabIndex = gudt項目Data(mintIdx).mintIndex
                        txt商品From.TabStop = gudt項目Data(mintIdx).mintTabStop
                        txt商品To.TabIndex = gudt項目Data(mintIdx).mintIndex + 1
                        txt商品To.TabStop = gudt項目Data(mintIdx).mintTabStop

                        lbl商品.Text = gudt項目Data(mintIdx).mstrName

                        lbl商品.Visible = True
                        lbl商品NmFrom.Visible = True
                        txt商品From.Visible = True
                        cbo商品From.Visible = True

                        lbl商品.Enabled = True
                        lbl商品NmFrom.Enabled = True
                        txt商品From.Enabled = True
                        cbo商品From.Enabled = True

                        If gudt項目Data(mintIdx).mintToTxtFlag = 1 Then
                            lbl商品NmTo.Visible = True
                            lbl商品から.Visible = True
                            txt商品To.Visible = True
                            cbo商品To.Visible = True

                            lbl商品NmTo.Enabled = True
                            lbl商品から.Enabled = True
                            txt商品To.Enabled = True
                            cbo商品To.Enabled = True
                        End If

                        If gudt項目Data(mintIdx).mintNoteFlag = 1 Then

                            lbl商品Note.Visible = True
                            lbl商品Note.Enabled = True
                            lbl商品Note.Text = gudt項目Data(mintIdx).mstrNoteContents

                            lbl商品NmFrom.Visible = False
                            lbl商品NmFrom.Enabled = False
                            lbl商品NmTo.Visible = False
                            lbl商品NmTo.Enabled = False

                        End If

                        txt商品From.Text = gudt項目Data(mintIdx).mlngInitFrom
                        txt商品To.Text = gudt項目Data(mintIdx).mlngInitTo

                        txt商品From.NnsMaxByte = gudt項目Data(mintIdx).mintNnsMaxByte
                        txt商品To.NnsMaxByte = gudt項目Data(mintIdx).mintNnsMaxByte
                        txt商品From.MaxLength = gudt項目Data(mintIdx).mintNnsMaxByte
                        txt商品To.MaxLength = gudt項目Data(mintIdx).mintNnsMaxByte

                    End If

                    '担当
                Case 10

                    ' This is row 11. It is the only row that also sets NnsMaxValue, after the
                    ' lengths it is derived from.
                    If gudt項目Data(mintIdx).mintFlag = 1 Then

                        ' Example: mintPosY 240 gives the 担当 input line Top 246 and its labels Top
                        ' 274. mintPosX places the caption, and each column adds its C_Left
                        ' constant.
                        lbl担当.Left = gudt項目Data(mintIdx).mintPosX

                        txt担当From.Left = gudt項目Data(mintIdx).mintPosX + C_Left_A
                        lbl担当から.Left = gudt項目Data(mintIdx).mintPosX + C_Left_B
                        txt担当To.Left = gudt項目Data(mintIdx).mintPosX + C_Left_C

                        lbl担当.Top = gudt項目Data(mintIdx).mintPosY + 6
                        txt担当From.Top = gudt項目Data(mintIdx).mintPosY + 6
                        lbl担当から.Top = gudt項目Data(mintIdx).mintPosY + 6
                        txt担当To.Top = gudt項目Data(mintIdx).mintPosY + 6

                        lbl担当NmFrom.Left = gudt項目Data(mintIdx).mintPosX + C_Left_A
                        lbl担当NmTo.Left = gudt項目Data(mintIdx).mintPosX + C_Left_C
                        lbl担当Note.Left = gudt項目Data(mintIdx).mintPosX + C_Left_A
                        lbl担当NmFrom.Top = gudt項目Data(mintIdx).mintPosY + 34
                        lbl担当NmTo.Top = gudt項目Data(mintIdx).mintPosY + 34
                        lbl担当Note.Top = gudt項目Data(mintIdx).mintPosY + 34

                        cbo担当From.Top = gudt項目Data(mintIdx).mintPosY + 6
                        cbo担当To.Top = gudt項目Data(mintIdx).mintPosY + 6
                        cbo担当From.Left = gudt項目Data(mintIdx).mintPosX + C_Left_E
                        cbo担当To.Left = gudt項目Data(mintIdx).mintPosX + C_Left_F


                        If gintIni処理店舗 = CONCH_CD_99999 Then
                            If gudt項目Data(mintIdx).mintIndex = 1 Then
                                mTxtBox = txt担当From
                            End If
                        Else
                            If gudt項目Data(mintIdx).mintIndex = 3 Then
                                mTxtBox = txt担当From
                            End If
                        End If

                        txt担当From.TabIndex = gudt項目Data(mintIdx).mintIndex
                        txt担当From.TabStop = gudt項目Data(mintIdx).mintTabStop
                        txt担当To.TabIndex = gudt項目Data(mintIdx).mintIndex + 1
                        txt担当To.TabStop = gudt項目Data(mintIdx).mintTabStop

                        lbl担当.Text = gudt項目Data(mintIdx).mstrName

                        lbl担当.Visible = True
                        lbl担当NmFrom.Visible = True
                        txt担当From.Visible = True
                        cbo担当From.Visible = True

                        lbl担当.Enabled = True
                        lbl担当NmFrom.Enabled = True
                        txt担当From.Enabled = True
                        cbo担当From.Enabled = True

                        If gudt項目Data(mintIdx).mintToTxtFlag = 1 Then
                            lbl担当NmTo.Visible = True
                            lbl担当から.Visible = True
                            txt担当To.Visible = True
                            cbo担当To.Visible = True

                            lbl担当NmTo.Enabled = True
                            lbl担当から.Enabled = True
                            txt担当To.Enabled = True
                            cbo担当To.Enabled = True
                        End If

                        If gudt項目Data(mintIdx).mintNoteFlag = 1 Then

                            lbl担当Note.Visible = True
                            lbl担当Note.Enabled = True
                            lbl担当Note.Text = gudt項目Data(mintIdx).mstrNoteContents

                            lbl担当NmFrom.Visible = False
                            lbl担当NmFrom.Enabled = False
                            lbl担当NmTo.Visible = False
                            lbl担当NmTo.Enabled = False

                        End If

                        ' The defaults are written before NnsMaxValue is set, so they are not held
                        ' to that limit here.
                        txt担当From.Text = gudt項目Data(mintIdx).mlngInitFrom
                        txt担当To.Text = gudt項目Data(mintIdx).mlngInitTo
                        txt担当From.NnsMaxByte = gudt項目Data(mintIdx).mintNnsMaxByte
                        txt担当To.NnsMaxByte = gudt項目Data(mintIdx).mintNnsMaxByte
                        txt担当From.MaxLength = gudt項目Data(mintIdx).mintNnsMaxByte
                        txt担当To.MaxLength = gudt項目Data(mintIdx).mintNnsMaxByte

                        ' Only the 担当 row gets an upper value, and it is derived from the length
                        ' as 10 ^ n - 1. A length of 4 gives 9999, and 6 gives 999999. The ^
                        ' operator computes in Double, so the result is an exact whole number only
                        ' for lengths up to 15.
                        txt担当From.NnsMaxValue = (10 ^ CDec(gudt項目Data(mintIdx).mintNnsMaxByte)) - 1
                        ' Both ends share one limit. mintNnsMaxByte 3 gives 10 ^ 3 - 1 = 999 on
                        ' each box, and a length of 0 gives 10 ^ 0 - 1 = 0.
                        txt担当To.NnsMaxValue = (10 ^ CDec(gudt項目Data(mintIdx).mintNnsMaxByte)) - 1
                    End If

                    '顧客
                Case 11
                    ' This is row 12.
                    If gudt項目Data(mintIdx).mintFlag = 1 Then

                        ' Example: mintPosY 280 gives the 顧客 input line Top 286 and its labels Top
                        ' 314.
                        lbl顧客.Left = gudt項目Data(mintIdx).mintPosX

                        txt顧客From.Left = gudt項目Data(mintIdx).mintPosX + C_Left_A
                        lbl顧客から.Left = gudt項目Data(mintIdx).mintPosX + C_Left_B
                        txt顧客To.Left = gudt項目Data(mintIdx).mintPosX + C_Left_C

                        lbl顧客.Top = gudt項目Data(mintIdx).mintPosY + 6
                        txt顧客From.Top = gudt項目Data(mintIdx).mintPosY + 6
                        lbl顧客から.Top = gudt項目Data(mintIdx).mintPosY + 6
                        txt顧客To.Top = gudt項目Data(mintIdx).mintPosY + 6

                        lbl顧客NmFrom.Left = gudt項目Data(mintIdx).mintPosX + C_Left_A
                        lbl顧客NmTo.Left = gudt項目Data(mintIdx).mintPosX + C_Left_C
                        lbl顧客Note.Left = gudt項目Data(mintIdx).mintPosX + C_Left_A
                        lbl顧客NmFrom.Top = gudt項目Data(mintIdx).mintPosY + 34
                        lbl顧客NmTo.Top = gudt項目Data(mintIdx).mintPosY + 34
                        lbl顧客Note.Top = gudt項目Data(mintIdx).mintPosY + 34

                        cbo顧客From.Top = gudt項目Data(mintIdx).mintPosY + 6
                        cbo顧客To.Top = gudt項目Data(mintIdx).mintPosY + 6
                        cbo顧客From.Left = gudt項目Data(mintIdx).mintPosX + C_Left_E
                        cbo顧客To.Left = gudt項目Data(mintIdx).mintPosX + C_Left_F


                        If gintIni処理店舗 = CONCH_CD_99999 Then
                            If gudt項目Data(mintIdx).mintIndex = 1 Then
                                mTxtBox = txt顧客From
                            End If
                        Else
                            If gudt項目Data(mintIdx).mintIndex = 3 Then
                                mTxtBox = txt顧客From
                            End If
                        End If

                        txt顧客From.TabIndex = gudt項目Data(mintIdx).mintIndex
                        txt顧客From.TabStop = gudt項目Data(mintIdx).mintTabStop
                        txt顧客To.TabIndex = gudt項目Data(mintIdx).mintIndex + 1
                        txt顧客To.TabStop = gudt項目Data(mintIdx).mintTabStop

                        ' mstrName is written whatever the note flag says. The caption at mintPosX
                        ' stays in place, and the note only changes the name line under the boxes.
                        lbl顧客.Text = gudt項目Data(mintIdx).mstrName

                        lbl顧客.Visible = True
                        lbl顧客NmFrom.Visible = True
                        txt顧客From.Visible = True
                        cbo顧客From.Visible = True

                        lbl顧客.Enabled = True
                        lbl顧客NmFrom.Enabled = True
                        txt顧客From.Enabled = True
                        cbo顧客From.Enabled = True

                        If gudt項目Data(mintIdx).mintToTxtFlag = 1 Then
                            lbl顧客NmTo.Visible = True
                            lbl顧客から.Visible = True
                            txt顧客To.Visible = True
                            cbo顧客To.Visible = True

                            lbl顧客NmTo.Enabled = True
                            lbl顧客から.Enabled = True
                            txt顧客To.Enabled = True
                            cbo顧客To.Enabled = True
                        End If

                        If gudt項目Data(mintIdx).mintNoteFlag = 1 Then

                            lbl顧客Note.Visible = True
                            lbl顧客Note.Enabled = True
                            lbl顧客Note.Text = gudt項目Data(mintIdx).mstrNoteContents

                            lbl顧客NmFrom.Visible = False
                            lbl顧客NmFrom.Enabled = False
                            lbl顧客NmTo.Visible = False
                            lbl顧客NmTo.Enabled = False

                        End If

                        txt顧客From.Text = gudt項目Data(mintIdx).mlngInitFrom
                        txt顧客To.Text = gudt項目Data(mintIdx).mlngInitTo

                        txt顧客From.NnsMaxByte = gudt項目Data(mintIdx).mintNnsMaxByte
                        txt顧客To.NnsMaxByte = gudt項目Data(mintIdx).mintNnsMaxByte
                        txt顧客From.MaxLength = gudt項目Data(mintIdx).mintNnsMaxByte
                        txt顧客To.MaxLength = gudt項目Data(mintIdx).mintNnsMaxByte

                    End If
                    '客層
                Case 12
                    ' This is row 13.
                    If gudt項目Data(mintIdx).mintFlag = 1 Then

                        ' Example: mintPosY 320 gives the 客層 input line Top 326 and its labels Top
                        ' 354.
                        lbl客層.Left = gudt項目Data(mintIdx).mintPosX

                        txt客層From.Left = gudt項目Data(mintIdx).mintPosX + C_Left_A
                        lbl客層から.Left = gudt項目Data(mintIdx).mintPosX + C_Left_B
                        txt客層To.Left = gudt項目Data(mintIdx).mintPosX + C_Left_C

                        lbl客層.Top = gudt項目Data(mintIdx).mintPosY + 6
                        txt客層From.Top = gudt項目Data(mintIdx).mintPosY + 6
                        lbl客層から.Top = gudt項目Data(mintIdx).mintPosY + 6
                        txt客層To.Top = gudt項目Data(mintIdx).mintPosY + 6

                        lbl客層NmFrom.Left = gudt項目Data(mintIdx).mintPosX + C_Left_A
                        lbl客層NmTo.Left = gudt項目Data(mintIdx).mintPosX + C_Left_C
                        lbl客層Note.Left = gudt項目Data(mintIdx).mintPosX + C_Left_A
                        lbl客層NmFrom.Top = gudt項目Data(mintIdx).mintPosY + 34
                        lbl客層NmTo.Top = gudt項目Data(mintIdx).mintPosY + 34
                        lbl客層Note.Top = gudt項目Data(mintIdx).mintPosY + 34

                        cbo客層From.Top = gudt項目Data(mintIdx).mintPosY + 6
                        cbo客層To.Top = gudt項目Data(mintIdx).mintPosY + 6
                        cbo客層From.Left = gudt項目Data(mintIdx).mintPosX + C_Left_E
                        cbo客層To.Left = gudt項目Data(mintIdx).mintPosX + C_Left_F


                        If gintIni処理店舗 = CONCH_CD_99999 Then
                            If gudt項目Data(mintIdx).mintIndex = 1 Then
                                mTxtBox = txt客層From
                            End If
                        Else
                            If gudt項目Data(mintIdx).mintIndex = 3 Then
                                mTxtBox = txt客層From
                            End If
                        End If

                        txt客層From.TabIndex = gudt項目Data(mintIdx).mintIndex
                        txt客層From.TabStop = gudt項目Data(mintIdx).mintTabStop
                        txt客層To.TabIndex = gudt項目Data(mintIdx).mintIndex + 1
                        txt客層To.TabStop = gudt項目Data(mintIdx).mintTabStop

                        lbl客層.Text = gudt項目Data(mintIdx).mstrName

                        lbl客層.Visible = True
                        lbl客層NmFrom.Visible = True
                        txt客層From.Visible = True
                        cbo客層From.Visible = True

                        lbl客層.Enabled = True
                        lbl客層NmFrom.Enabled = True
                        txt客層From.Enabled = True
                        cbo客層From.Enabled = True

                        If gudt項目Data(mintIdx).mintToTxtFlag = 1 Then
                            lbl客層NmTo.Visible = True
                            lbl客層から.Visible = True
                            txt客層To.Visible = True
                            cbo客層To.Visible = True

                            lbl客層NmTo.Enabled = True
                            lbl客層から.Enabled = True
                            txt客層To.Enabled = True
                            cbo客層To.Enabled = True
                        End If

                        ' Example: with mintNoteFlag 1 and mintToTxtFlag 0, the name line shows
                        ' only the note. lbl客層NmTo was never switched on and is switched off here
                        ' as well.
                        If gudt項目Data(mintIdx).mintNoteFlag = 1 Then

                            lbl客層Note.Visible = True
                            lbl客層Note.Enabled = True
                            lbl客層Note.Text = gudt項目Data(mintIdx).mstrNoteContents

                            lbl客層NmFrom.Visible = False
                            lbl客層NmFrom.Enabled = False
                            lbl客層NmTo.Visible = False
                            lbl客層NmTo.Enabled = False

                        End If

                        txt客層From.Text = gudt項目Data(mintIdx).mlngInitFrom
                        txt客層To.Text = gudt項目Data(mintIdx).mlngInitTo

                        txt客層From.NnsMaxByte = gudt項目Data(mintIdx).mintNnsMaxByte
                        txt客層To.NnsMaxByte = gudt項目Data(mintIdx).mintNnsMaxByte
                        txt客層From.MaxLength = gudt項目Data(mintIdx).mintNnsMaxByte
                        txt客層To.MaxLength = gudt項目Data(mintIdx).mintNnsMaxByte

                    End If
                    '酒級
                Case 13
                    ' This is row 14.
                    If gudt項目Data(mintIdx).mintFlag = 1 Then

                        ' Example: mintPosY 360 gives the 酒級 input line Top 366 and its labels Top
                        ' 394.
                        lbl酒級.Left = gudt項目Data(mintIdx).mintPosX

                        txt酒級From.Left = gudt項目Data(mintIdx).mintPosX + C_Left_A
                        lbl酒級から.Left = gudt項目Data(mintIdx).mintPosX + C_Left_B
                        txt酒級To.Left = gudt項目Data(mintIdx).mintPosX + C_Left_C

                        lbl酒級.Top = gudt項目Data(mintIdx).mintPosY + 6
                        txt酒級From.Top = gudt項目Data(mintIdx).mintPosY + 6
                        lbl酒級から.Top = gudt項目Data(mintIdx).mintPosY + 6
                        txt酒級To.Top = gudt項目Data(mintIdx).mintPosY + 6

                        lbl酒級NmFrom.Left = gudt項目Data(mintIdx).mintPosX + C_Left_A
                        lbl酒級NmTo.Left = gudt項目Data(mintIdx).mintPosX + C_Left_C
                        lbl酒級Note.Left = gudt項目Data(mintIdx).mintPosX + C_Left_A
                        lbl酒級NmFrom.Top = gudt項目Data(mintIdx).mintPosY + 34
                        lbl酒級NmTo.Top = gudt項目Data(mintIdx).mintPosY + 34
                        lbl酒級Note.Top = gudt項目Data(mintIdx).mintPosY + 34

                        cbo酒級From.Top = gudt項目Data(mintIdx).mintPosY + 6
                        cbo酒級To.Top = gudt項目Data(mintIdx).mintPosY + 6
                        cbo酒級From.Left = gudt項目Data(mintIdx).mintPosX + C_Left_E
                        cbo酒級To.Left = gudt項目Data(mintIdx).mintPosX + C_Left_F


                        If gintIni処理店舗 = CONCH_CD_99999 Then
                            If gudt項目Data(mintIdx).mintIndex = 1 Then
                                mTxtBox = txt酒級From
                            End If
                        Else
                            If gudt項目Data(mintIdx).mintIndex = 3 Then
                                mTxtBox = txt酒級From
                            End If
                        End If


                        txt酒級From.TabIndex = gudt項目Data(mintIdx).mintIndex
                        txt酒級From.TabStop = gudt項目Data(mintIdx).mintTabStop
                        txt酒級To.TabIndex = gudt項目Data(mintIdx).mintIndex + 1
                        txt酒級To.TabStop = gudt項目Data(mintIdx).mintTabStop

                        lbl酒級.Text = gudt項目Data(mintIdx).mstrName

                        lbl酒級.Visible = True
                        lbl酒級NmFrom.Visible = True
                        txt酒級From.Visible = True
                        cbo酒級From.Visible = True

                        lbl酒級.Enabled = True
                        lbl酒級NmFrom.Enabled = True
                        txt酒級From.Enabled = True
                        cbo酒級From.Enabled = True

                        ' The From combo was already shown above, so this block only adds the To
                        ' side. From this routine alone, a To combo never appears without its From
                        ' combo.
                        If gudt項目Data(mintIdx).mintToTxtFlag = 1 Then
                            lbl酒級NmTo.Visible = True
                            lbl酒級から.Visible = True
                            txt酒級To.Visible = True
                            cbo酒級To.Visible = True

                            lbl酒級NmTo.Enabled = True
                            lbl酒級から.Enabled = True
                            txt酒級To.Enabled = True
                            cbo酒級To.Enabled = True
                        End If

                        If gudt項目Data(mintIdx).mintNoteFlag = 1 Then

                            lbl酒級Note.Visible = True
                            lbl酒級Note.Enabled = True
                            lbl酒級Note.Text = gudt項目Data(mintIdx).mstrNoteContents

                            lbl酒級NmFrom.Visible = False
                            lbl酒級NmFrom.Enabled = False
                            lbl酒級NmTo.Visible = False
                            lbl酒級NmTo.Enabled = False

                        End If

                        txt酒級From.Text = gudt項目Data(mintIdx).mlngInitFrom
                        txt酒級To.Text = gudt項目Data(mintIdx).mlngInitTo

                        txt酒級From.NnsMaxByte = gudt項目Data(mintIdx).mintNnsMaxByte
                        txt酒級To.NnsMaxByte = gudt項目Data(mintIdx).mintNnsMaxByte
                        txt酒級From.MaxLength = gudt項目Data(mintIdx).mintNnsMaxByte
                        txt酒級To.MaxLength = gudt項目Data(mintIdx).mintNnsMaxByte


                    End If
                    'レジ番号
                Case 14
                    ' This is row 15.
                    If gudt項目Data(mintIdx).mintFlag = 1 Then

                        ' Example: mintPosY 400 gives the レジ番号 input line Top 406 and its labels
                        ' Top 434.
                        lblレジ番号.Left = gudt項目Data(mintIdx).mintPosX

                        txtレジ番号From.Left = gudt項目Data(mintIdx).mintPosX + C_Left_A
                        lblレジ番号から.Left = gudt項目Data(mintIdx).mintPosX + C_Left_B
                        txtレジ番号To.Left = gudt項目Data(mintIdx).mintPosX + C_Left_C

                        lblレジ番号.Top = gudt項目Data(mintIdx).mintPosY + 6
                        txtレジ番号From.Top = gudt項目Data(mintIdx).mintPosY + 6
                        lblレジ番号から.Top = gudt項目Data(mintIdx).mintPosY + 6
                        txtレジ番号To.Top = gudt項目Data(mintIdx).mintPosY + 6

                        lblレジ番号NmFrom.Left = gudt項目Data(mintIdx).mintPosX + C_Left_A
                        lblレジ番号NmTo.Left = gudt項目Data(mintIdx).mintPosX + C_Left_C
                        lblレジ番号Note.Left = gudt項目Data(mintIdx).mintPosX + C_Left_A
                        lblレジ番号NmFrom.Top = gudt項目Data(mintIdx).mintPosY + 34
                        lblレジ番号NmTo.Top = gudt項目Data(mintIdx).mintPosY + 34
                        lblレジ番号Note.Top = gudt項目Data(mintIdx).mintPosY + 34

                        cboレジ番号From.Top = gudt項目Data(mintIdx).mintPosY + 6
                        cboレジ番号To.Top = gudt項目Data(mintIdx).mintPosY + 6
                        cboレジ番号From.Left = gudt項目Data(mintIdx).mintPosX + C_Left_E
                        cboレジ番号To.Left = gudt項目Data(mintIdx).mintPosX + C_Left_F


                        If gintIni処理店舗 = CONCH_CD_99999 Then
                            If gudt項目Data(mintIdx).mintIndex = 1 Then
                                mTxtBox = txtレジ番号From
                            End If
                        Else
                            If gudt項目Data(mintIdx).mintIndex = 3 Then
                                mTxtBox = txtレジ番号From
                            End If
                        End If


                        ' Example: mintIndex 29 gives txtレジ番号From TabIndex 29 and txtレジ番号To
                        ' TabIndex 30.
                        txtレジ番号From.TabIndex = gudt項目Data(mintIdx).mintIndex
                        txtレジ番号From.TabStop = gudt項目Data(mintIdx).mintTabStop
                        txtレジ番号To.TabIndex = gudt項目Data(mintIdx).mintIndex + 1
                        txtレジ番号To.TabStop = gudt項目Data(mintIdx).mintTabStop

                        lblレジ番号.Text = gudt項目Data(mintIdx).mstrName

                        lblレジ番号.Visible = True
                        lblレジ番号NmFrom.Visible = True
                        txtレジ番号From.Visible = True
                        cboレジ番号From.Visible = True

                        lblレジ番号.Enabled = True
                        lblレジ番号NmFrom.Enabled = True
                        txtレジ番号From.Enabled = True
                        cboレジ番号From.Enabled = True

                        If gudt項目Data(mintIdx).mintToTxtFlag = 1 Then
                            lblレジ番号NmTo.Visible = True
                            lblレジ番号から.Visible = True
                            txtレジ番号To.Visible = True
                            cboレジ番号To.Visible = True

                            lblレジ番号NmTo.Enabled = True
                            lblレジ番号から.Enabled = True
                            txtレジ番号To.Enabled = True
                            cboレジ番号To.Enabled = True
                        End If

                        If gudt項目Data(mintIdx).mintNoteFlag = 1 Then

                            lblレジ番号Note.Visible = True
                            lblレジ番号Note.Enabled = True
                            lblレジ番号Note.Text = gudt項目Data(mintIdx).mstrNoteContents

                            lblレジ番号NmFrom.Visible = False
                            lblレジ番号NmFrom.Enabled = False
                            lblレジ番号NmTo.Visible = False
                            lblレジ番号NmTo.Enabled = False

                        End If

                        txtレジ番号From.Text = gudt項目Data(mintIdx).mlngInitFrom
                        txtレジ番号To.Text = gudt項目Data(mintIdx).mlngInitTo

                        txtレジ番号From.NnsMaxByte = gudt項目Data(mintIdx).mintNnsMaxByte
                        txtレジ番号To.NnsMaxByte = gudt項目Data(mintIdx).mintNnsMaxByte
                        txtレジ番号From.MaxLength = gudt項目Data(mintIdx).mintNnsMaxByte
                        txtレジ番号To.MaxLength = gudt項目Data(mintIdx).mintNnsMaxByte


                    End If
                    '棚番号
                Case 15
                    ' This is row 16.
                    If gudt項目Data(mintIdx).mintFlag = 1 Then

                        ' Example: mintPosY 440 gives the 棚番号 input line Top 446 and its labels
                        ' Top 474.
                        lbl棚番号.Left = gudt項目Data(mintIdx).mintPosX

                        txt棚番号From.Left = gudt項目Data(mintIdx).mintPosX + C_Left_A
                        lbl棚番号から.Left = gudt項目Data(mintIdx).mintPosX + C_Left_B
                        txt棚番号To.Left = gudt項目Data(mintIdx).mintPosX + C_Left_C

                        lbl棚番号.Top = gudt項目Data(mintIdx).mintPosY + 6
                        txt棚番号From.Top = gudt項目Data(mintIdx).mintPosY + 6
                        lbl棚番号から.Top = gudt項目Data(mintIdx).mintPosY + 6
                        txt棚番号To.Top = gudt項目Data(mintIdx).mintPosY + 6

                        lbl棚番号NmFrom.Left = gudt項目Data(mintIdx).mintPosX + C_Left_A
                        lbl棚番号NmTo.Left = gudt項目Data(mintIdx).mintPosX + C_Left_C
                        lbl棚番号Note.Left = gudt項目Data(mintIdx).mintPosX + C_Left_A
                        lbl棚番号NmFrom.Top = gudt項目Data(mintIdx).mintPosY + 34
                        lbl棚番号NmTo.Top = gudt項目Data(mintIdx).mintPosY + 34
                        lbl棚番号Note.Top = gudt項目Data(mintIdx).mintPosY + 34

                        cbo棚番号From.Top = gudt項目Data(mintIdx).mintPosY + 6
                        cbo棚番号To.Top = gudt項目Data(mintIdx).mintPosY + 6
                        cbo棚番号From.Left = gudt項目Data(mintIdx).mintPosX + C_Left_E
                        cbo棚番号To.Left = gudt項目Data(mintIdx).mintPosX + C_Left_F

                        If gintIni処理店舗 = CONCH_CD_99999 Then
                            If gudt項目Data(mintIdx).mintIndex = 1 Then
                                mTxtBox = txt棚番号From
                            End If
                        Else
                            If gudt項目Data(mintIdx).mintIndex = 3 Then
                                mTxtBox = txt棚番号From
                            End If
                        End If

                        txt棚番号From.TabIndex = gudt項目Data(mintIdx).mintIndex
                        txt棚番号From.TabStop = gudt項目Data(mintIdx).mintTabStop
                        txt棚番号To.TabIndex = gudt項目Data(mintIdx).mintIndex + 1
                        txt棚番号To.TabStop = gudt項目Data(mintIdx).mintTabStop

                        lbl棚番号.Text = gudt項目Data(mintIdx).mstrName

                        lbl棚番号.Visible = True
                        lbl棚番号NmFrom.Visible = True
                        txt棚番号From.Visible = True
                        cbo棚番号From.Visible = True

                        lbl棚番号.Enabled = True
                        lbl棚番号NmFrom.Enabled = True
                        txt棚番号From.Enabled = True
                        cbo棚番号From.Enabled = True

                        If gudt項目Data(mintIdx).mintToTxtFlag = 1 Then
                            lbl棚番号NmTo.Visible = True
                            lbl棚番号から.Visible = True
                            txt棚番号To.Visible = True
                            cbo棚番号To.Visible = True

                            lbl棚番号NmTo.Enabled = True
                            lbl棚番号から.Enabled = True
                            txt棚番号To.Enabled = True
                            cbo棚番号To.Enabled = True
                        End If

                        If gudt項目Data(mintIdx).mintNoteFlag = 1 Then

                            lbl棚番号Note.Visible = True
                            lbl棚番号Note.Enabled = True
                            lbl棚番号Note.Text = gudt項目Data(mintIdx).mstrNoteContents

                            lbl棚番号NmFrom.Visible = False
                            lbl棚番号NmFrom.Enabled = False
                            lbl棚番号NmTo.Visible = False
                            lbl棚番号NmTo.Enabled = False

                        End If

                        ' Every row from 店舗 through 委託 loads table defaults at this point. The
                        ' date, time, 年月 and ダミー rows do not, and 移動先店舗 loads them only on a
                        ' CONCH_CD_99999 run.
                        txt棚番号From.Text = gudt項目Data(mintIdx).mlngInitFrom
                        txt棚番号To.Text = gudt項目Data(mintIdx).mlngInitTo


                        txt棚番号From.NnsMaxByte = gudt項目Data(mintIdx).mintNnsMaxByte
                        txt棚番号To.NnsMaxByte = gudt項目Data(mintIdx).mintNnsMaxByte
                        txt棚番号From.MaxLength = gudt項目Data(mintIdx).mintNnsMaxByte
                        txt棚番号To.MaxLength = gudt項目Data(mintIdx).mintNnsMaxByte


                    End If

                    '端末番号
                Case 16

                    ' This is row 17.
                    If gudt項目Data(mintIdx).mintFlag = 1 Then

                        ' Example: mintPosY 480 gives the 端末番号 input line Top 486 and its labels
                        ' Top 514.
                        lbl端末番号.Left = gudt項目Data(mintIdx).mintPosX

                        txt端末番号From.Left = gudt項目Data(mintIdx).mintPosX + C_Left_A
                        lbl端末番号から.Left = gudt項目Data(mintIdx).mintPosX + C_Left_B
                        txt端末番号To.Left = gudt項目Data(mintIdx).mintPosX + C_Left_C

                        lbl端末番号.Top = gudt項目Data(mintIdx).mintPosY + 6
                        txt端末番号From.Top = gudt項目Data(mintIdx).mintPosY + 6
                        lbl端末番号から.Top = gudt項目Data(mintIdx).mintPosY + 6
                        txt端末番号To.Top = gudt項目Data(mintIdx).mintPosY + 6

                        lbl端末番号NmFrom.Left = gudt項目Data(mintIdx).mintPosX + C_Left_A
                        lbl端末番号NmTo.Left = gudt項目Data(mintIdx).mintPosX + C_Left_C
                        lbl端末番号Note.Left = gudt項目Data(mintIdx).mintPosX + C_Left_A
                        lbl端末番号NmFrom.Top = gudt項目Data(mintIdx).mintPosY + 34
                        lbl端末番号NmTo.Top = gudt項目Data(mintIdx).mintPosY + 34
                        lbl端末番号Note.Top = gudt項目Data(mintIdx).mintPosY + 34

                        cbo端末番号From.Top = gudt項目Data(mintIdx).mintPosY + 6
                        cbo端末番号To.Top = gudt項目Data(mintIdx).mintPosY + 6
                        cbo端末番号From.Left = gudt項目Data(mintIdx).mintPosX + C_Left_E
                        cbo端末番号To.Left = gudt項目Data(mintIdx).mintPosX + C_Left_F


                        If gintIni処理店舗 = CONCH_CD_99999 Then
                            If gudt項目Data(mintIdx).mintIndex = 1 Then
                                mTxtBox = txt端末番号From
                            End If
                        Else
                            If gudt項目Data(mintIdx).mintIndex = 3 Then
                                mTxtBox = txt端末番号From
                            End If
                        End If


                        txt端末番号From.TabIndex = gudt項目Data(mintIdx).mintIndex
                        txt端末番号From.TabStop = gudt項目Data(mintIdx).mintTabStop
                        txt端末番号To.TabIndex = gudt項目Data(mintIdx).mintIndex + 1
                        txt端末番号To.TabStop = gudt項目Data(mintIdx).mintTabStop

                        lbl端末番号.Text = gudt項目Data(mintIdx).mstrName

                        lbl端末番号.Visible = True
                        lbl端末番号NmFrom.Visible = True
                        txt端末番号From.Visible = True
                        cbo端末番号From.Visible = True

                        lbl端末番号.Enabled = True
                        lbl端末番号NmFrom.Enabled = True
                        txt端末番号From.Enabled = True
                        cbo端末番号From.Enabled = True

                        If gudt項目Data(mintIdx).mintToTxtFlag = 1 Then
                            lbl端末番号NmTo.Visible = True
                            lbl端末番号から.Visible = True
                            txt端末番号To.Visible = True
                            cbo端末番号To.Visible = True

                            lbl端末番号NmTo.Enabled = True
                            lbl端末番号から.Enabled = True
                            txt端末番号To.Enabled = True
                            cbo端末番号To.Enabled = True
                        End If

                        ' Inside this block the note takes the name line's place. With
                        ' mstrNoteContents set, lbl端末番号Note shows that text at mintPosX +
                        ' C_Left_A, mintPosY + 34.
                        If gudt項目Data(mintIdx).mintNoteFlag = 1 Then

                            lbl端末番号Note.Visible = True
                            lbl端末番号Note.Enabled = True
                            lbl端末番号Note.Text = gudt項目Data(mintIdx).mstrNoteContents

                            lbl端末番号NmFrom.Visible = False
                            lbl端末番号NmFrom.Enabled = False
                            lbl端末番号NmTo.Visible = False
                            lbl端末番号NmTo.Enabled = False

                        End If

                        txt端末番号From.Text = gudt項目Data(mintIdx).mlngInitFrom
                        txt端末番号To.Text = gudt項目Data(mintIdx).mlngInitTo

                        txt端末番号From.NnsMaxByte = gudt項目Data(mintIdx).mintNnsMaxByte
                        txt端末番号To.NnsMaxByte = gudt項目Data(mintIdx).mintNnsMaxByte
                        txt端末番号From.MaxLength = gudt項目Data(mintIdx).mintNnsMaxByte
                        txt端末番号To.MaxLength = gudt項目Data(mintIdx).mintNnsMaxByte
                    End If


                    '区分

                Case 17
                    ' This is row 18. As on the date row, its combos are enabled but their
                    ' visibility is left to the designer.
                    If gudt項目Data(mintIdx).mintFlag = 1 Then

                        ' Example: mintPosY 520 gives the 区分 input line Top 526 and its labels Top
                        ' 554. The combos are moved to their columns even though this row never
                        ' makes them visible.
                        lbl区分.Left = gudt項目Data(mintIdx).mintPosX

                        txt区分From.Left = gudt項目Data(mintIdx).mintPosX + C_Left_A
                        lbl区分から.Left = gudt項目Data(mintIdx).mintPosX + C_Left_B
                        txt区分To.Left = gudt項目Data(mintIdx).mintPosX + C_Left_C

                        lbl区分.Top = gudt項目Data(mintIdx).mintPosY + 6
                        txt区分From.Top = gudt項目Data(mintIdx).mintPosY + 6
                        lbl区分から.Top = gudt項目Data(mintIdx).mintPosY + 6
                        txt区分To.Top = gudt項目Data(mintIdx).mintPosY + 6

                        lbl区分NmFrom.Left = gudt項目Data(mintIdx).mintPosX + C_Left_A
                        lbl区分NmTo.Left = gudt項目Data(mintIdx).mintPosX + C_Left_C
                        lbl区分Note.Left = gudt項目Data(mintIdx).mintPosX + C_Left_A
                        lbl区分NmFrom.Top = gudt項目Data(mintIdx).mintPosY + 34
                        lbl区分NmTo.Top = gudt項目Data(mintIdx).mintPosY + 34
                        lbl区分Note.Top = gudt項目Data(mintIdx).mintPosY + 34

                        cbo区分From.Top = gudt項目Data(mintIdx).mintPosY + 6
                        cbo区分To.Top = gudt項目Data(mintIdx).mintPosY + 6
                        cbo区分From.Left = gudt項目Data(mintIdx).mintPosX + C_Left_E
                        cbo区分To.Left = gudt項目Data(mintIdx).mintPosX + C_Left_F

                        If gintIni処理店舗 = CONCH_CD_99999 Then
                            If gudt項目Data(mintIdx).mintIndex = 1 Then
                                mTxtBox = txt区分From
                            End If
                        Else
                            If gudt項目Data(mintIdx).mintIndex = 3 Then
                                mTxtBox = txt区分From
                            End If
                        End If

                        txt区分From.TabIndex = gudt項目Data(mintIdx).mintIndex
                        txt区分From.TabStop = gudt項目Data(mintIdx).mintTabStop
                        txt区分To.TabIndex = gudt項目Data(mintIdx).mintIndex + 1
                        txt区分To.TabStop = gudt項目Data(mintIdx).mintTabStop

                        lbl区分.Text = gudt項目Data(mintIdx).mstrName

                        ' Only the caption, the name label and the From box are shown here. The To
                        ' flag shows "から", lbl区分NmTo and txt区分To.
                        lbl区分.Visible = True
                        lbl区分NmFrom.Visible = True
                        txt区分From.Visible = True

                        lbl区分.Enabled = True
                        lbl区分NmFrom.Enabled = True
                        txt区分From.Enabled = True
                        cbo区分From.Enabled = True

                        ' On this row the To flag enables cbo区分To without showing it. Its
                        ' visibility stays as the designer set it, as with cbo区分From above.
                        If gudt項目Data(mintIdx).mintToTxtFlag = 1 Then
                            lbl区分NmTo.Visible = True
                            lbl区分から.Visible = True
                            txt区分To.Visible = True

                            lbl区分NmTo.Enabled = True
                            lbl区分から.Enabled = True
                            txt区分To.Enabled = True
                            cbo区分To.Enabled = True
                        End If

                        If gudt項目Data(mintIdx).mintNoteFlag = 1 Then

                            lbl区分Note.Visible = True
                            lbl区分Note.Enabled = True
                            lbl区分Note.Text = gudt項目Data(mintIdx).mstrNoteContents

                            lbl区分NmFrom.Visible = False
                            lbl区分NmFrom.Enabled = False
                            lbl区分NmTo.Visible = False
                            lbl区分NmTo.Enabled = False

                        End If

                        ' The defaults here are written before NnsOnlyChar is assigned below, so
                        ' that setting is applied only after both boxes already hold their table
                        ' values.
                        txt区分From.Text = gudt項目Data(mintIdx).mlngInitFrom
                        txt区分To.Text = gudt項目Data(mintIdx).mlngInitTo

                        txt区分From.NnsMaxByte = gudt項目Data(mintIdx).mintNnsMaxByte
                        txt区分To.NnsMaxByte = gudt項目Data(mintIdx).mintNnsMaxByte
                        txt区分From.MaxLength = gudt項目Data(mintIdx).mintNnsMaxByte
                        txt区分To.MaxLength = gudt項目Data(mintIdx).mintNnsMaxByte

                        ' Only this row sets NnsOnlyChar, and both ends receive the same value, so
                        ' a change must be made on both lines.
                        txt区分From.NnsOnlyChar = "1 3"
                        txt区分To.NnsOnlyChar = "1 3"

                    End If

                Case 18
                    ' This is row 19. It has the full layout, including visible combos, and table
                    ' defaults.
                    If gudt項目Data(mintIdx).mintFlag = 1 Then

                        ' Example: mintPosY 560 gives the 振替区分 input line Top 566 and its labels
                        ' Top 594.
                        lbl振替区分.Left = gudt項目Data(mintIdx).mintPosX

                        txt振替区分From.Left = gudt項目Data(mintIdx).mintPosX + C_Left_A
                        lbl振替区分から.Left = gudt項目Data(mintIdx).mintPosX + C_Left_B
                        txt振替区分To.Left = gudt項目Data(mintIdx).mintPosX + C_Left_C

                        lbl振替区分.Top = gudt項目Data(mintIdx).mintPosY + 6
                        txt振替区分From.Top = gudt項目Data(mintIdx).mintPosY + 6
                        lbl振替区分から.Top = gudt項目Data(mintIdx).mintPosY + 6
                        txt振替区分To.Top = gudt項目Data(mintIdx).mintPosY + 6

                        lbl振替区分NmFrom.Left = gudt項目Data(mintIdx).mintPosX + C_Left_A
                        lbl振替区分NmTo.Left = gudt項目Data(mintIdx).mintPosX + C_Left_C
                        lbl振替区分Note.Left = gudt項目Data(mintIdx).mintPosX + C_Left_A
                        lbl振替区分NmFrom.Top = gudt項目Data(mintIdx).mintPosY + 34
                        lbl振替区分NmTo.Top = gudt項目Data(mintIdx).mintPosY + 34
                        lbl振替区分Note.Top = gudt項目Data(mintIdx).mintPosY + 34

                        cbo振替区分From.Top = gudt項目Data(mintIdx).mintPosY + 6
                        cbo振替区分To.Top = gudt項目Data(mintIdx).mintPosY + 6
                        cbo振替区分From.Left = gudt項目Data(mintIdx).mintPosX + C_Left_E
                        cbo振替区分To.Left = gudt項目Data(mintIdx).mintPosX + C_Left_F

                        If gintIni処理店舗 = CONCH_CD_99999 Then
                            If gudt項目Data(mintIdx).mintIndex = 1 Then
                                mTxtBox = txt振替区分From
                            End If
                        Else
                            If gudt項目Data(mintIdx).mintIndex = 3 Then
                                mTxtBox = txt振替区分From
                            End If
                        End If

                        txt振替区分From.TabIndex = gudt項目Data(mintIdx).mintIndex
                        txt振替区分From.TabStop = gudt項目Data(mintIdx).mintTabStop
                        txt振替区分To.TabIndex = gudt項目Data(mintIdx).mintIndex + 1
                        txt振替区分To.TabStop = gudt項目Data(mintIdx).mintTabStop

                        lbl振替区分.Text = gudt項目Data(mintIdx).mstrName

                        lbl振替区分.Visible = True
                        lbl振替区分NmFrom.Visible = True
                        txt振替区分From.Visible = True
                        cbo振替区分From.Visible = True

                        lbl振替区分.Enabled = True
                        lbl振替区分NmFrom.Enabled = True
                        txt振替区分From.Enabled = True
                        cbo振替区分From.Enabled = True

                        ' With mintToTxtFlag 1, this row shows both the To box and cbo振替区分To, and
                        ' enables all four To-side controls.
                        If gudt項目Data(mintIdx).mintToTxtFlag = 1 Then
                            lbl振替区分NmTo.Visible = True
                            lbl振替区分から.Visible = True
                            txt振替区分To.Visible = True
                            cbo振替区分To.Visible = True

                            lbl振替区分NmTo.Enabled = True
                            lbl振替区分から.Enabled = True
                            txt振替区分To.Enabled = True
                            cbo振替区分To.Enabled = True
                        End If

                        If gudt項目Data(mintIdx).mintNoteFlag = 1 Then

                            lbl振替区分Note.Visible = True
                            lbl振替区分Note.Enabled = True
                            lbl振替区分Note.Text = gudt項目Data(mintIdx).mstrNoteContents

                            lbl振替区分NmFrom.Visible = False
                            lbl振替区分NmFrom.Enabled = False
                            lbl振替区分NmTo.Visible = False
                            lbl振替区分NmTo.Enabled = False

                        End If

                        txt振替区分From.Text = gudt項目Data(mintIdx).mlngInitFrom
                        txt振替区分To.Text = gudt項目Data(mintIdx).mlngInitTo

                        txt振替区分From.NnsMaxByte = gudt項目Data(mintIdx).mintNnsMaxByte
                        txt振替区分To.NnsMaxByte = gudt項目Data(mintIdx).mintNnsMaxByte
                        txt振替区分From.MaxLength = gudt項目Data(mintIdx).mintNnsMaxByte
                        txt振替区分To.MaxLength = gudt項目Data(mintIdx).mintNnsMaxByte

                    End If

                Case 19
                    ' This is row 20.
                    If gudt項目Data(mintIdx).mintFlag = 1 Then

                        ' Example: mintPosY 600 gives the 伝票番号 input line Top 606 and its labels
                        ' Top 634.
                        lbl伝票番号.Left = gudt項目Data(mintIdx).mintPosX

                        txt伝票番号From.Left = gudt項目Data(mintIdx).mintPosX + C_Left_A
                        lbl伝票番号から.Left = gudt項目Data(mintIdx).mintPosX + C_Left_B
                        txt伝票番号To.Left = gudt項目Data(mintIdx).mintPosX + C_Left_C

                        lbl伝票番号.Top = gudt項目Data(mintIdx).mintPosY + 6
                        txt伝票番号From.Top = gudt項目Data(mintIdx).mintPosY + 6
                        lbl伝票番号から.Top = gudt項目Data(mintIdx).mintPosY + 6
                        txt伝票番号To.Top = gudt項目Data(mintIdx).mintPosY + 6

                        lbl伝票番号NmFrom.Left = gudt項目Data(mintIdx).mintPosX + C_Left_A
                        lbl伝票番号NmTo.Left = gudt項目Data(mintIdx).mintPosX + C_Left_C
                        lbl伝票番号Note.Left = gudt項目Data(mintIdx).mintPosX + C_Left_A
                        lbl伝票番号NmFrom.Top = gudt項目Data(mintIdx).mintPosY + 34
                        lbl伝票番号NmTo.Top = gudt項目Data(mintIdx).mintPosY + 34
                        lbl伝票番号Note.Top = gudt項目Data(mintIdx).mintPosY + 34

                        cbo伝票番号From.Top = gudt項目Data(mintIdx).mintPosY + 6
                        cbo伝票番号To.Top = gudt項目Data(mintIdx).mintPosY + 6
                        cbo伝票番号From.Left = gudt項目Data(mintIdx).mintPosX + C_Left_E
                        cbo伝票番号To.Left = gudt項目Data(mintIdx).mintPosX + C_Left_F


                        If gintIni処理店舗 = CONCH_CD_99999 Then
                            If gudt項目Data(mintIdx).mintIndex = 1 Then
                                mTxtBox = txt伝票番号From
                            End If
                        Else
                            If gudt項目Data(mintIdx).mintIndex = 3 Then
                                mTxtBox = txt伝票番号From
                            End If
                        End If

                        txt伝票番号From.TabIndex = gudt項目Data(mintIdx).mintIndex
                        txt伝票番号From.TabStop = gudt項目Data(mintIdx).mintTabStop
                        txt伝票番号To.TabIndex = gudt項目Data(mintIdx).mintIndex + 1
                        txt伝票番号To.TabStop = gudt項目Data(mintIdx).mintTabStop

                        lbl伝票番号.Text = gudt項目Data(mintIdx).mstrName

                        ' On this row only the caption and the From box are made visible. The name
                        ' labels and combos are enabled but keep the designer's Visible value, and
                        ' the To flag shows only "から" and the To box.
                        lbl伝票番号.Visible = True
                        txt伝票番号From.Visible = True

                        lbl伝票番号.Enabled = True
                        lbl伝票番号NmFrom.Enabled = True
                        txt伝票番号From.Enabled = True
                        cbo伝票番号From.Enabled = True

                        If gudt項目Data(mintIdx).mintToTxtFlag = 1 Then
                            lbl伝票番号から.Visible = True
                            txt伝票番号To.Visible = True

                            lbl伝票番号NmTo.Enabled = True
                            lbl伝票番号から.Enabled = True
                            txt伝票番号To.Enabled = True
                            cbo伝票番号To.Enabled = True
                        End If

                        If gudt項目Data(mintIdx).mintNoteFlag = 1 Then

                            lbl伝票番号Note.Visible = True
                            lbl伝票番号Note.Enabled = True
                            lbl伝票番号Note.Text = gudt項目Data(mintIdx).mstrNoteContents

                            ' The note switches off name labels that this row never made visible
                            ' itself. If the designer left them visible, the note still hides them
                            ' here.
                            lbl伝票番号NmFrom.Visible = False
                            lbl伝票番号NmFrom.Enabled = False
                            lbl伝票番号NmTo.Visible = False
                            lbl伝票番号NmTo.Enabled = False

                        End If

                        ' The defaults are loaded as on the other code rows.
                        txt伝票番号From.Text = gudt項目Data(mintIdx).mlngInitFrom
                        txt伝票番号To.Text = gudt項目Data(mintIdx).mlngInitTo

                        txt伝票番号From.NnsMaxByte = gudt項目Data(mintIdx).mintNnsMaxByte
                        txt伝票番号To.NnsMaxByte = gudt項目Data(mintIdx).mintNnsMaxByte
                        txt伝票番号From.MaxLength = gudt項目Data(mintIdx).mintNnsMaxByte
                        txt伝票番号To.MaxLength = gudt項目Data(mintIdx).mintNnsMaxByte

                    End If

                    '特売
                Case 20

                    ' This is row 21.
                    If gudt項目Data(mintIdx).mintFlag = 1 Then

                        ' Example: with mintPosX 400, lbl特売 is at 400, txt特売From at 400 +
                        ' C_Left_A, "から" at 400 + C_Left_B and txt特売To at 400 + C_Left_C.
                        lbl特売.Left = gudt項目Data(mintIdx).mintPosX

                        txt特売From.Left = gudt項目Data(mintIdx).mintPosX + C_Left_A
                        lbl特売から.Left = gudt項目Data(mintIdx).mintPosX + C_Left_B
                        txt特売To.Left = gudt項目Data(mintIdx).mintPosX + C_Left_C

                        lbl特売.Top = gudt項目Data(mintIdx).mintPosY + 6
                        txt特売From.Top = gudt項目Data(mintIdx).mintPosY + 6
                        lbl特売から.Top = gudt項目Data(mintIdx).mintPosY + 6
                        txt特売To.Top = gudt項目Data(mintIdx).mintPosY + 6

                        lbl特売NmFrom.Left = gudt項目Data(mintIdx).mintPosX + C_Left_A
                        lbl特売NmTo.Left = gudt項目Data(mintIdx).mintPosX + C_Left_C
                        lbl特売Note.Left = gudt項目Data(mintIdx).mintPosX + C_Left_A
                        lbl特売NmFrom.Top = gudt項目Data(mintIdx).mintPosY + 34
                        lbl特売NmTo.Top = gudt項目Data(mintIdx).mintPosY + 34
                        lbl特売Note.Top = gudt項目Data(mintIdx).mintPosY + 34

                        cbo特売From.Top = gudt項目Data(mintIdx).mintPosY + 6
                        cbo特売To.Top = gudt項目Data(mintIdx).mintPosY + 6
                        cbo特売From.Left = gudt項目Data(mintIdx).mintPosX + C_Left_E
                        cbo特売To.Left = gudt項目Data(mintIdx).mintPosX + C_Left_F


                        If gintIni処理店舗 = CONCH_CD_99999 Then
                            If gudt項目Data(mintIdx).mintIndex = 1 Then
                                mTxtBox = txt特売From
                            End If
                        Else
                            If gudt項目Data(mintIdx).mintIndex = 3 Then
                                mTxtBox = txt特売From
                            End If
                        End If

                        txt特売From.TabIndex = gudt項目Data(mintIdx).mintIndex
                        txt特売From.TabStop = gudt項目Data(mintIdx).mintTabStop
                        txt特売To.TabIndex = gudt項目Data(mintIdx).mintIndex + 1
                        txt特売To.TabStop = gudt項目Data(mintIdx).mintTabStop

                        lbl特売.Text = gudt項目Data(mintIdx).mstrName

                        lbl特売.Visible = True
                        lbl特売NmFrom.Visible = True
                        txt特売From.Visible = True
                        cbo特売From.Visible = True

                        lbl特売.Enabled = True
                        lbl特売NmFrom.Enabled = True
                        txt特売From.Enabled = True
                        cbo特売From.Enabled = True

                        ' Example: mintToTxtFlag 2 does not count as on. Only the exact value 1
                        ' shows the To side, so any other value leaves those controls as designed.
                        If gudt項目Data(mintIdx).mintToTxtFlag = 1 Then
                            lbl特売NmTo.Visible = True
                            lbl特売から.Visible = True
                            txt特売To.Visible = True
                            cbo特売To.Visible = True

                            lbl特売NmTo.Enabled = True
                            lbl特売から.Enabled = True
                            txt特売To.Enabled = True
                            cbo特売To.Enabled = True
                        End If

                        If gudt項目Data(mintIdx).mintNoteFlag = 1 Then

                            lbl特売Note.Visible = True
                            lbl特売Note.Enabled = True
                            lbl特売Note.Text = gudt項目Data(mintIdx).mstrNoteContents

                            lbl特売NmFrom.Visible = False
                            lbl特売NmFrom.Enabled = False
                            lbl特売NmTo.Visible = False
                            lbl特売NmTo.Enabled = False

                        End If

                        txt特売From.Text = gudt項目Data(mintIdx).mlngInitFrom
                        txt特売To.Text = gudt項目Data(mintIdx).mlngInitTo

                        txt特売From.NnsMaxByte = gudt項目Data(mintIdx).mintNnsMaxByte
                        txt特売To.NnsMaxByte = gudt項目Data(mintIdx).mintNnsMaxByte
                        txt特売From.MaxLength = gudt項目Data(mintIdx).mintNnsMaxByte
                        txt特売To.MaxLength = gudt項目Data(mintIdx).mintNnsMaxByte


                    End If

                    '委託
                Case 21

                    ' This is row 22.
                    If gudt項目Data(mintIdx).mintFlag = 1 Then

                        ' Example: mintPosY 640 gives the 委託 input line Top 646 and its labels Top
                        ' 674.
                        lbl委託.Left = gudt項目Data(mintIdx).mintPosX

                        txt委託From.Left = gudt項目Data(mintIdx).mintPosX + C_Left_A
                        lbl委託から.Left = gudt項目Data(mintIdx).mintPosX + C_Left_B
                        txt委託To.Left = gudt項目Data(mintIdx).mintPosX + C_Left_C

                        lbl委託.Top = gudt項目Data(mintIdx).mintPosY + 6
                        txt委託From.Top = gudt項目Data(mintIdx).mintPosY + 6
                        lbl委託から.Top = gudt項目Data(mintIdx).mintPosY + 6
                        txt委託To.Top = gudt項目Data(mintIdx).mintPosY + 6

                        lbl委託NmFrom.Left = gudt項目Data(mintIdx).mintPosX + C_Left_A
                        lbl委託NmTo.Left = gudt項目Data(mintIdx).mintPosX + C_Left_C
                        lbl委託Note.Left = gudt項目Data(mintIdx).mintPosX + C_Left_A
                        lbl委託NmFrom.Top = gudt項目Data(mintIdx).mintPosY + 34
                        lbl委託NmTo.Top = gudt項目Data(mintIdx).mintPosY + 34
                        lbl委託Note.Top = gudt項目Data(mintIdx).mintPosY + 34

                        cbo委託From.Top = gudt項目Data(mintIdx).mintPosY + 6
                        cbo委託To.Top = gudt項目Data(mintIdx).mintPosY + 6
                        cbo委託From.Left = gudt項目Data(mintIdx).mintPosX + C_Left_E
                        cbo委託To.Left = gudt項目Data(mintIdx).mintPosX + C_Left_F


                        If gintIni処理店舗 = CONCH_CD_99999 Then
                            If gudt項目Data(mintIdx).mintIndex = 1 Then
                                mTxtBox = txt委託From
                            End If
                        Else
                            If gudt項目Data(mintIdx).mintIndex = 3 Then
                                mTxtBox = txt委託From
                            End If
                        End If

                        txt委託From.TabIndex = gudt項目Data(mintIdx).mintIndex
                        txt委託From.TabStop = gudt項目Data(mintIdx).mintTabStop
                        txt委託To.TabIndex = gudt項目Data(mintIdx).mintIndex + 1
                        txt委託To.TabStop = gudt項目Data(mintIdx).mintTabStop

                        lbl委託.Text = gudt項目Data(mintIdx).mstrName

                        lbl委託.Visible = True
                        lbl委託NmFrom.Visible = True
                        txt委託From.Visible = True
                        cbo委託From.Visible = True

                        lbl委託.Enabled = True
                        lbl委託NmFrom.Enabled = True
                        txt委託From.Enabled = True
                        cbo委託From.Enabled = True

                        If gudt項目Data(mintIdx).mintToTxtFlag = 1 Then
                            lbl委託NmTo.Visible = True
                            lbl委託から.Visible = True
                            txt委託To.Visible = True
                            cbo委託To.Visible = True

                            lbl委託NmTo.Enabled = True
                            lbl委託から.Enabled = True
                            txt委託To.Enabled = True
                            cbo委託To.Enabled = True
                        End If

                        If gudt項目Data(mintIdx).mintNoteFlag = 1 Then

                            lbl委託Note.Visible = True
                            lbl委託Note.Enabled = True
                            lbl委託Note.Text = gudt項目Data(mintIdx).mstrNoteContents

                            lbl委託NmFrom.Visible = False
                            lbl委託NmFrom.Enabled = False
                            lbl委託NmTo.Visible = False
                            lbl委託NmTo.Enabled = False

                        End If

                        ' Example: mlngInitFrom 0 and mlngInitTo 999 leave "0" and "999" in the
                        ' two boxes. Both are written before the lengths below are applied.
                        txt委託From.Text = gudt項目Data(mintIdx).mlngInitFrom
                        txt委託To.Text = gudt項目Data(mintIdx).mlngInitTo

                        txt委託From.NnsMaxByte = gudt項目Data(mintIdx).mintNnsMaxByte
                        txt委託To.NnsMaxByte = gudt項目Data(mintIdx).mintNnsMaxByte
                        txt委託From.MaxLength = gudt項目Data(mintIdx).mintNnsMaxByte
                        txt委託To.MaxLength = gudt項目Data(mintIdx).mintNnsMaxByte

                    End If

                    '移動先店舗
                Case 22
                    ' This is row 23. Its defaults are handled separately after the note block,
                    ' depending on the processing store.
                    If gudt項目Data(mintIdx).mintFlag = 1 Then

                        ' Example: mintPosY 680 gives the 移動先店舗 input line Top 686 and its labels
                        ' Top 714. The geometry is the same on both kinds of run, and only the
                        ' block after the note differs.
                        lbl移動先店舗.Left = gudt項目Data(mintIdx).mintPosX

                        txt移動先店舗From.Left = gudt項目Data(mintIdx).mintPosX + C_Left_A
                        lbl移動先店舗から.Left = gudt項目Data(mintIdx).mintPosX + C_Left_B
                        txt移動先店舗To.Left = gudt項目Data(mintIdx).mintPosX + C_Left_C

                        lbl移動先店舗.Top = gudt項目Data(mintIdx).mintPosY + 6
                        txt移動先店舗From.Top = gudt項目Data(mintIdx).mintPosY + 6
                        lbl移動先店舗から.Top = gudt項目Data(mintIdx).mintPosY + 6
                        txt移動先店舗To.Top = gudt項目Data(mintIdx).mintPosY + 6

                        lbl移動先店舗NmFrom.Left = gudt項目Data(mintIdx).mintPosX + C_Left_A
                        lbl移動先店舗NmTo.Left = gudt項目Data(mintIdx).mintPosX + C_Left_C
                        lbl移動先店舗Note.Left = gudt項目Data(mintIdx).mintPosX + C_Left_A
                        lbl移動先店舗NmFrom.Top = gudt項目Data(mintIdx).mintPosY + 34
                        lbl移動先店舗NmTo.Top = gudt項目Data(mintIdx).mintPosY + 34
                        lbl移動先店舗Note.Top = gudt項目Data(mintIdx).mintPosY + 34

                        cbo移動先店舗From.Top = gudt項目Data(mintIdx).mintPosY + 6
                        cbo移動先店舗To.Top = gudt項目Data(mintIdx).mintPosY + 6
                        cbo移動先店舗From.Left = gudt項目Data(mintIdx).mintPosX + C_Left_E
                        cbo移動先店舗To.Left = gudt項目Data(mintIdx).mintPosX + C_Left_F

                        ' The mTxtBox choice is made before the pinning below. On a run that is
                        ' not CONCH_CD_99999, a row with mintIndex 3 selects txt移動先店舗From even
                        ' though that box ends up disabled.
                        If gintIni処理店舗 = CONCH_CD_99999 Then
                            If gudt項目Data(mintIdx).mintIndex = 1 Then
                                mTxtBox = txt移動先店舗From
                            End If
                        Else
                            If gudt項目Data(mintIdx).mintIndex = 3 Then
                                mTxtBox = txt移動先店舗From
                            End If
                        End If

                        txt移動先店舗From.TabIndex = gudt項目Data(mintIdx).mintIndex
                        txt移動先店舗From.TabStop = gudt項目Data(mintIdx).mintTabStop
                        txt移動先店舗To.TabIndex = gudt項目Data(mintIdx).mintIndex + 1
                        txt移動先店舗To.TabStop = gudt項目Data(mintIdx).mintTabStop

                        lbl移動先店舗.Text = gudt項目Data(mintIdx).mstrName

                        lbl移動先店舗.Visible = True
                        lbl移動先店舗NmFrom.Visible = True
                        txt移動先店舗From.Visible = True
                        cbo移動先店舗From.Visible = True

                        lbl移動先店舗.Enabled = True
                        lbl移動先店舗NmFrom.Enabled = True
                        txt移動先店舗From.Enabled = True
                        cbo移動先店舗From.Enabled = True

                        If gudt項目Data(mintIdx).mintToTxtFlag = 1 Then
                            lbl移動先店舗NmTo.Visible = True
                            lbl移動先店舗から.Visible = True
                            txt移動先店舗To.Visible = True
                            cbo移動先店舗To.Visible = True

                            lbl移動先店舗NmTo.Enabled = True
                            lbl移動先店舗から.Enabled = True
                            txt移動先店舗To.Enabled = True
                            cbo移動先店舗To.Enabled = True
                        End If

                        If gudt項目Data(mintIdx).mintNoteFlag = 1 Then

                            lbl移動先店舗Note.Visible = True
                            lbl移動先店舗Note.Enabled = True
                            lbl移動先店舗Note.Text = gudt項目Data(mintIdx).mstrNoteContents

                            lbl移動先店舗NmFrom.Visible = False
                            lbl移動先店舗NmFrom.Enabled = False
                            lbl移動先店舗NmTo.Visible = False
                            lbl移動先店舗NmTo.Enabled = False

                        End If

                        ' The defaults for 移動先店舗 depend on the processing store. When gintIni処理店舗
                        ' is CONCH_CD_99999, the table defaults are loaded as for the other rows.
                        ' With any other code, the field is pinned to that store: the From box is
                        ' disabled, and the To side and both combos are hidden even if the To flag
                        ' showed them above. This block must therefore stay after the visibility
                        ' blocks, or they would show those controls again.
                        If gintIni処理店舗 = CONCH_CD_99999 Then
                            ' On a CONCH_CD_99999 run, both boxes stay as the visibility blocks
                            ' left them and take the table defaults. For example, 0 and 999 become
                            ' "0" and "999".
                            txt移動先店舗From.Text = gudt項目Data(mintIdx).mlngInitFrom
                            txt移動先店舗To.Text = gudt項目Data(mintIdx).mlngInitTo
                        Else
                            ' A disabled TextBox still shows its text but accepts no typing or
                            ' focus. The pinned store code written below therefore stays on show
                            ' but cannot be changed here.
                            txt移動先店舗From.Enabled = False
                            cbo移動先店舗From.Visible = False
                            txt移動先店舗To.Visible = False
                            cbo移動先店舗To.Visible = False
                            ' lbl移動先店舗NmFrom is not hidden in this branch, so the store name set
                            ' below shows on the name line unless the note flag hid it.
                            lbl移動先店舗NmTo.Visible = False
                            lbl移動先店舗から.Visible = False
                            ' 初期表示有りの場合、店舗コードをセットしておくこと
                            txt移動先店舗From.Text = gintIni処理店舗
                            ' To receives the same code as From, so the range covers exactly one
                            ' store. For example, a code of 12 puts "12" in both boxes.
                            txt移動先店舗To.Text = gintIni処理店舗
                            ' CInt reads back the code just written to the From box. The name is
                            ' written to lbl移動先店舗NmFrom even when the note flag has hidden that
                            ' label, so it stays hidden with the name set.
                            lbl移動先店舗NmFrom.Text = fncTenpo_Nm_Get(CInt(txt移動先店舗From.Text))

                        End If

                        ' The lengths are set after the store code is written, so the code is
                        ' never trimmed to them.
                        txt移動先店舗From.NnsMaxByte = gudt項目Data(mintIdx).mintNnsMaxByte
                        txt移動先店舗To.NnsMaxByte = gudt項目Data(mintIdx).mintNnsMaxByte
                        txt移動先店舗From.MaxLength = gudt項目Data(mintIdx).mintNnsMaxByte
                        txt移動先店舗To.MaxLength = gudt項目Data(mintIdx).mintNnsMaxByte

                    End If

                Case 23

                    ' This is row 24. Like the date rows, it sets no default Text.
                    If gudt項目Data(mintIdx).mintFlag = 1 Then

                        ' Example: mintPosY 720 gives the 年月 input line Top 726 and its labels Top
                        ' 754. This row loads no table defaults.
                        lbl年月.Left = gudt項目Data(mintIdx).mintPosX

                        txt年月From.Left = gudt項目Data(mintIdx).mintPosX + C_Left_A
                        lbl年月から.Left = gudt項目Data(mintIdx).mintPosX + C_Left_B
                        txt年月To.Left = gudt項目Data(mintIdx).mintPosX + C_Left_C

                        lbl年月.Top = gudt項目Data(mintIdx).mintPosY + 6
                        txt年月From.Top = gudt項目Data(mintIdx).mintPosY + 6
                        lbl年月から.Top = gudt項目Data(mintIdx).mintPosY + 6
                        txt年月To.Top = gudt項目Data(mintIdx).mintPosY + 6

                        lbl年月NmFrom.Left = gudt項目Data(mintIdx).mintPosX + C_Left_A
                        lbl年月NmTo.Left = gudt項目Data(mintIdx).mintPosX + C_Left_C
                        lbl年月Note.Left = gudt項目Data(mintIdx).mintPosX + C_Left_A
                        lbl年月NmFrom.Top = gudt項目Data(mintIdx).mintPosY + 34
                        lbl年月NmTo.Top = gudt項目Data(mintIdx).mintPosY + 34
                        lbl年月Note.Top = gudt項目Data(mintIdx).mintPosY + 34

                        cbo年月From.Top = gudt項目Data(mintIdx).mintPosY + 6
                        cbo年月To.Top = gudt項目Data(mintIdx).mintPosY + 6
                        cbo年月From.Left = gudt項目Data(mintIdx).mintPosX + C_Left_E
                        cbo年月To.Left = gudt項目Data(mintIdx).mintPosX + C_Left_F

                        If gintIni処理店舗 = CONCH_CD_99999 Then
                            If gudt項目Data(mintIdx).mintIndex = 1 Then
                                mTxtBox = txt年月From
                            End If
                        Else
                            If gudt項目Data(mintIdx).mintIndex = 3 Then
                                mTxtBox = txt年月From
                            End If
                        End If

                        txt年月From.TabIndex = gudt項目Data(mintIdx).mintIndex
                        txt年月From.TabStop = gudt項目Data(mintIdx).mintTabStop
                        txt年月To.TabIndex = gudt項目Data(mintIdx).mintIndex + 1
                        txt年月To.TabStop = gudt項目Data(mintIdx).mintTabStop

                        lbl年月.Text = gudt項目Data(mintIdx).mstrName

                        lbl年月.Visible = True
                        lbl年月NmFrom.Visible = True
                        txt年月From.Visible = True
                        cbo年月From.Visible = True

                        lbl年月.Enabled = True
                        lbl年月NmFrom.Enabled = True
                        txt年月From.Enabled = True
                        cbo年月From.Enabled = True

                        If gudt項目Data(mintIdx).mintToTxtFlag = 1 Then
                            lbl年月NmTo.Visible = True
                            lbl年月から.Visible = True
                            txt年月To.Visible = True
                            cbo年月To.Visible = True

                            lbl年月NmTo.Enabled = True
                            lbl年月から.Enabled = True
                            txt年月To.Enabled = True
                            cbo年月To.Enabled = True
                        End If

                        If gudt項目Data(mintIdx).mintNoteFlag = 1 Then

                            lbl年月Note.Visible = True
                            lbl年月Note.Enabled = True
                            lbl年月Note.Text = gudt項目Data(mintIdx).mstrNoteContents

                            lbl年月NmFrom.Visible = False
                            lbl年月NmFrom.Enabled = False
                            lbl年月NmTo.Visible = False
                            lbl年月NmTo.Enabled = False

                        End If

                        ' With no default Text, the 年月 boxes keep whatever text they held before
                        ' this routine. MaxLength does not cut that text.
                        txt年月From.NnsMaxByte = gudt項目Data(mintIdx).mintNnsMaxByte
                        txt年月To.NnsMaxByte = gudt項目Data(mintIdx).mintNnsMaxByte
                        txt年月From.MaxLength = gudt項目Data(mintIdx).mintNnsMaxByte
                        txt年月To.MaxLength = gudt項目Data(mintIdx).mintNnsMaxByte


                    End If
                Case 24
                    ' This is row 25. It sets no default Text.
                    If gudt項目Data(mintIdx).mintFlag = 1 Then

                        ' Example: mintPosY 760 gives the 伝票日付 input line Top 766 and its labels
                        ' Top 794.
                        lbl伝票日付.Left = gudt項目Data(mintIdx).mintPosX

                        txt伝票日付From.Left = gudt項目Data(mintIdx).mintPosX + C_Left_A
                        lbl伝票日付から.Left = gudt項目Data(mintIdx).mintPosX + C_Left_B
                        txt伝票日付To.Left = gudt項目Data(mintIdx).mintPosX + C_Left_C

                        lbl伝票日付.Top = gudt項目Data(mintIdx).mintPosY + 6
                        txt伝票日付From.Top = gudt項目Data(mintIdx).mintPosY + 6
                        lbl伝票日付から.Top = gudt項目Data(mintIdx).mintPosY + 6
                        txt伝票日付To.Top = gudt項目Data(mintIdx).mintPosY + 6

                        lbl伝票日付NmFrom.Left = gudt項目Data(mintIdx).mintPosX + C_Left_A
                        lbl伝票日付NmTo.Left = gudt項目Data(mintIdx).mintPosX + C_Left_C
                        lbl伝票日付Note.Left = gudt項目Data(mintIdx).mintPosX + C_Left_A
                        lbl伝票日付NmFrom.Top = gudt項目Data(mintIdx).mintPosY + 34
                        lbl伝票日付NmTo.Top = gudt項目Data(mintIdx).mintPosY + 34
                        lbl伝票日付Note.Top = gudt項目Data(mintIdx).mintPosY + 34

                        cbo伝票日付From.Top = gudt項目Data(mintIdx).mintPosY + 6
                        cbo伝票日付To.Top = gudt項目Data(mintIdx).mintPosY + 6
                        cbo伝票日付From.Left = gudt項目Data(mintIdx).mintPosX + C_Left_E
                        cbo伝票日付To.Left = gudt項目Data(mintIdx).mintPosX + C_Left_F


                        If gintIni処理店舗 = CONCH_CD_99999 Then
                            If gudt項目Data(mintIdx).mintIndex = 1 Then
                                mTxtBox = txt伝票日付From
                            End If
                        Else
                            If gudt項目Data(mintIdx).mintIndex = 3 Then
                                mTxtBox = txt伝票日付From
                            End If
                        End If

                        txt伝票日付From.TabIndex = gudt項目Data(mintIdx).mintIndex
                        txt伝票日付From.TabStop = gudt項目Data(mintIdx).mintTabStop
                        txt伝票日付To.TabIndex = gudt項目Data(mintIdx).mintIndex + 1
                        txt伝票日付To.TabStop = gudt項目Data(mintIdx).mintTabStop

                        lbl伝票日付.Text = gudt項目Data(mintIdx).mstrName

                        lbl伝票日付.Visible = True
                        lbl伝票日付NmFrom.Visible = True
                        txt伝票日付From.Visible = True
                        cbo伝票日付From.Visible = True

                        lbl伝票日付.Enabled = True
                        lbl伝票日付NmFrom.Enabled = True
                        txt伝票日付From.Enabled = True
                        cbo伝票日付From.Enabled = True

                        If gudt項目Data(mintIdx).mintToTxtFlag = 1 Then
                            lbl伝票日付NmTo.Visible = True
                            lbl伝票日付から.Visible = True
                            txt伝票日付To.Visible = True
                            cbo伝票日付To.Visible = True

                            lbl伝票日付NmTo.Enabled = True
                            lbl伝票日付から.Enabled = True
                            txt伝票日付To.Enabled = True
                            cbo伝票日付To.Enabled = True
                        End If

                        If gudt項目Data(mintIdx).mintNoteFlag = 1 Then

                            lbl伝票日付Note.Visible = True
                            lbl伝票日付Note.Enabled = True
                            lbl伝票日付Note.Text = gudt項目Data(mintIdx).mstrNoteContents

                            lbl伝票日付NmFrom.Visible = False
                            lbl伝票日付NmFrom.Enabled = False
                            lbl伝票日付NmTo.Visible = False
                            lbl伝票日付NmTo.Enabled = False

                        End If

                        ' As on the other date rows, only the lengths are set here. The boxes keep
                        ' any text they already held.
                        txt伝票日付From.NnsMaxByte = gudt項目Data(mintIdx).mintNnsMaxByte
                        txt伝票日付To.NnsMaxByte = gudt項目Data(mintIdx).mintNnsMaxByte
                        txt伝票日付From.MaxLength = gudt項目Data(mintIdx).mintNnsMaxByte
                        txt伝票日付To.MaxLength = gudt項目Data(mintIdx).mintNnsMaxByte

                    End If
                Case 25
                    ' This is row 26. It sets no default Text.
                    If gudt項目Data(mintIdx).mintFlag = 1 Then

                        ' Example: mintPosY 800 gives the 入荷日付 input line Top 806 and its labels
                        ' Top 834.
                        lbl入荷日付.Left = gudt項目Data(mintIdx).mintPosX

                        txt入荷日付From.Left = gudt項目Data(mintIdx).mintPosX + C_Left_A
                        lbl入荷日付から.Left = gudt項目Data(mintIdx).mintPosX + C_Left_B
                        txt入荷日付To.Left = gudt項目Data(mintIdx).mintPosX + C_Left_C

                        lbl入荷日付.Top = gudt項目Data(mintIdx).mintPosY + 6
                        txt入荷日付From.Top = gudt項目Data(mintIdx).mintPosY + 6
                        lbl入荷日付から.Top = gudt項目Data(mintIdx).mintPosY + 6
                        txt入荷日付To.Top = gudt項目Data(mintIdx).mintPosY + 6

                        lbl入荷日付NmFrom.Left = gudt項目Data(mintIdx).mintPosX + C_Left_A
                        lbl入荷日付NmTo.Left = gudt項目Data(mintIdx).mintPosX + C_Left_C
                        lbl入荷日付Note.Left = gudt項目Data(mintIdx).mintPosX + C_Left_A
                        lbl入荷日付NmFrom.Top = gudt項目Data(mintIdx).mintPosY + 34
                        lbl入荷日付NmTo.Top = gudt項目Data(mintIdx).mintPosY + 34
                        lbl入荷日付Note.Top = gudt項目Data(mintIdx).mintPosY + 34

                        cbo入荷日付From.Top = gudt項目Data(mintIdx).mintPosY + 6
                        cbo入荷日付To.Top = gudt項目Data(mintIdx).mintPosY + 6
                        cbo入荷日付From.Left = gudt項目Data(mintIdx).mintPosX + C_Left_E
                        cbo入荷日付To.Left = gudt項目Data(mintIdx).mintPosX + C_Left_F


                        If gintIni処理店舗 = CONCH_CD_99999 Then
                            If gudt項目Data(mintIdx).mintIndex = 1 Then
                                mTxtBox = txt入荷日付From
                            End If
                        Else
                            If gudt項目Data(mintIdx).mintIndex = 3 Then
                                mTxtBox = txt入荷日付From
                            End If
                        End If

                        txt入荷日付From.TabIndex = gudt項目Data(mintIdx).mintIndex
                        txt入荷日付From.TabStop = gudt項目Data(mintIdx).mintTabStop
                        txt入荷日付To.TabIndex = gudt項目Data(mintIdx).mintIndex + 1
                        txt入荷日付To.TabStop = gudt項目Data(mintIdx).mintTabStop

                        lbl入荷日付.Text = gudt項目Data(mintIdx).mstrName

                        lbl入荷日付.Visible = True
                        lbl入荷日付NmFrom.Visible = True
                        txt入荷日付From.Visible = True
                        cbo入荷日付From.Visible = True

                        lbl入荷日付.Enabled = True
                        lbl入荷日付NmFrom.Enabled = True
                        txt入荷日付From.Enabled = True
                        cbo入荷日付From.Enabled = True

                        If gudt項目Data(mintIdx).mintToTxtFlag = 1 Then
                            lbl入荷日付NmTo.Visible = True
                            lbl入荷日付から.Visible = True
                            txt入荷日付To.Visible = True
                            cbo入荷日付To.Visible = True

                            lbl入荷日付NmTo.Enabled = True
                            lbl入荷日付から.Enabled = True
                            txt入荷日付To.Enabled = True
                            cbo入荷日付To.Enabled = True
                        End If

                        If gudt項目Data(mintIdx).mintNoteFlag = 1 Then

                            lbl入荷日付Note.Visible = True
                            lbl入荷日付Note.Enabled = True
                            lbl入荷日付Note.Text = gudt項目Data(mintIdx).mstrNoteContents

                            lbl入荷日付NmFrom.Visible = False
                            lbl入荷日付NmFrom.Enabled = False
                            lbl入荷日付NmTo.Visible = False
                            lbl入荷日付NmTo.Enabled = False

                        End If
                        ' The lengths follow the note block directly, with no default Text.
                        ' Example: mintNnsMaxByte 8 allows at most 8 typed characters in each box.
                        txt入荷日付From.NnsMaxByte = gudt項目Data(mintIdx).mintNnsMaxByte
                        txt入荷日付To.NnsMaxByte = gudt項目Data(mintIdx).mintNnsMaxByte
                        txt入荷日付From.MaxLength = gudt項目Data(mintIdx).mintNnsMaxByte
                        txt入荷日付To.MaxLength = gudt項目Data(mintIdx).mintNnsMaxByte
                    End If

                Case 26
                    ' This is row 27. It sets no default Text.
                    If gudt項目Data(mintIdx).mintFlag = 1 Then

                        ' Example: mintPosY 840 gives the 発注日付 input line Top 846 and its labels
                        ' Top 874.
                        lbl発注日付.Left = gudt項目Data(mintIdx).mintPosX

                        txt発注日付From.Left = gudt項目Data(mintIdx).mintPosX + C_Left_A
                        lbl発注日付から.Left = gudt項目Data(mintIdx).mintPosX + C_Left_B
                        txt発注日付To.Left = gudt項目Data(mintIdx).mintPosX + C_Left_C

                        lbl発注日付.Top = gudt項目Data(mintIdx).mintPosY + 6
                        txt発注日付From.Top = gudt項目Data(mintIdx).mintPosY + 6
                        lbl発注日付から.Top = gudt項目Data(mintIdx).mintPosY + 6
                        txt発注日付To.Top = gudt項目Data(mintIdx).mintPosY + 6

                        lbl発注日付NmFrom.Left = gudt項目Data(mintIdx).mintPosX + C_Left_A
                        lbl発注日付NmTo.Left = gudt項目Data(mintIdx).mintPosX + C_Left_C
                        lbl発注日付Note.Left = gudt項目Data(mintIdx).mintPosX + C_Left_A
                        lbl発注日付NmFrom.Top = gudt項目Data(mintIdx).mintPosY + 34
                        lbl発注日付NmTo.Top = gudt項目Data(mintIdx).mintPosY + 34
                        lbl発注日付Note.Top = gudt項目Data(mintIdx).mintPosY + 34

                        cbo発注日付From.Top = gudt項目Data(mintIdx).mintPosY + 6
                        cbo発注日付To.Top = gudt項目Data(mintIdx).mintPosY + 6
                        cbo発注日付From.Left = gudt項目Data(mintIdx).mintPosX + C_Left_E
                        cbo発注日付To.Left = gudt項目Data(mintIdx).mintPosX + C_Left_F


                        If gintIni処理店舗 = CONCH_CD_99999 Then
                            If gudt項目Data(mintIdx).mintIndex = 1 Then
                                mTxtBox = txt発注日付From
                            End If
                        Else
                            If gudt項目Data(mintIdx).mintIndex = 3 Then
                                mTxtBox = txt発注日付From
                            End If
                        End If

                        txt発注日付From.TabIndex = gudt項目Data(mintIdx).mintIndex
                        txt発注日付From.TabStop = gudt項目Data(mintIdx).mintTabStop
                        txt発注日付To.TabIndex = gudt項目Data(mintIdx).mintIndex + 1
                        txt発注日付To.TabStop = gudt項目Data(mintIdx).mintTabStop

                        lbl発注日付.Text = gudt項目Data(mintIdx).mstrName

                        lbl発注日付.Visible = True
                        lbl発注日付NmFrom.Visible = True
                        txt発注日付From.Visible = True
                        cbo発注日付From.Visible = True

                        lbl発注日付.Enabled = True
                        lbl発注日付NmFrom.Enabled = True
                        txt発注日付From.Enabled = True
                        cbo発注日付From.Enabled = True

                        If gudt項目Data(mintIdx).mintToTxtFlag = 1 Then
                            lbl発注日付NmTo.Visible = True
                            lbl発注日付から.Visible = True
                            txt発注日付To.Visible = True
                            cbo発注日付To.Visible = True

                            lbl発注日付NmTo.Enabled = True
                            lbl発注日付から.Enabled = True
                            txt発注日付To.Enabled = True
                            cbo発注日付To.Enabled = True
                        End If

                        If gudt項目Data(mintIdx).mintNoteFlag = 1 Then

                            lbl発注日付Note.Visible = True
                            lbl発注日付Note.Enabled = True
                            lbl発注日付Note.Text = gudt項目Data(mintIdx).mstrNoteContents

                            lbl発注日付NmFrom.Visible = False
                            lbl発注日付NmFrom.Enabled = False
                            lbl発注日付NmTo.Visible = False
                            lbl発注日付NmTo.Enabled = False

                        End If
                        ' Only the lengths are set for 発注日付. Both ends always share one table
                        ' value, so the From and To boxes cannot be given different limits here.
                        txt発注日付From.NnsMaxByte = gudt項目Data(mintIdx).mintNnsMaxByte
                        txt発注日付To.NnsMaxByte = gudt項目Data(mintIdx).mintNnsMaxByte
                        txt発注日付From.MaxLength = gudt項目Data(mintIdx).mintNnsMaxByte
                        txt発注日付To.MaxLength = gudt項目Data(mintIdx).mintNnsMaxByte
                    End If

                Case 27
                    ' This is row 28. It has the same layout as the others and no default Text.
                    If gudt項目Data(mintIdx).mintFlag = 1 Then

                        ' Row 28 drives the ダミー1 controls, laid out with the same offsets.
                        ' Example: mintPosY 880 gives Top 886 for the input line and 914 for the
                        ' labels.
                        lblダミー1.Left = gudt項目Data(mintIdx).mintPosX

                        txtダミー1From.Left = gudt項目Data(mintIdx).mintPosX + C_Left_A
                        lblダミー1から.Left = gudt項目Data(mintIdx).mintPosX + C_Left_B
                        txtダミー1To.Left = gudt項目Data(mintIdx).mintPosX + C_Left_C

                        lblダミー1.Top = gudt項目Data(mintIdx).mintPosY + 6
                        txtダミー1From.Top = gudt項目Data(mintIdx).mintPosY + 6
                        lblダミー1から.Top = gudt項目Data(mintIdx).mintPosY + 6
                        txtダミー1To.Top = gudt項目Data(mintIdx).mintPosY + 6

                        lblダミー1NmFrom.Left = gudt項目Data(mintIdx).mintPosX + C_Left_A
                        lblダミー1NmTo.Left = gudt項目Data(mintIdx).mintPosX + C_Left_C
                        lblダミー1Note.Left = gudt項目Data(mintIdx).mintPosX + C_Left_A
                        lblダミー1NmFrom.Top = gudt項目Data(mintIdx).mintPosY + 34
                        lblダミー1NmTo.Top = gudt項目Data(mintIdx).mintPosY + 34
                        lblダミー1Note.Top = gudt項目Data(mintIdx).mintPosY + 34

                        cboダミー1From.Top = gudt項目Data(mintIdx).mintPosY + 6
                        cboダミー1To.Top = gudt項目Data(mintIdx).mintPosY + 6
                        cboダミー1From.Left = gudt項目Data(mintIdx).mintPosX + C_Left_E
                        cboダミー1To.Left = gudt項目Data(mintIdx).mintPosX + C_Left_F


                        If gintIni処理店舗 = CONCH_CD_99999 Then
                            If gudt項目Data(mintIdx).mintIndex = 1 Then
                                mTxtBox = txtダミー1From
                            End If
                        Else
                            If gudt項目Data(mintIdx).mintIndex = 3 Then
                                mTxtBox = txtダミー1From
                            End If
                        End If

                        txtダミー1From.TabIndex = gudt項目Data(mintIdx).mintIndex
                        txtダミー1From.TabStop = gudt項目Data(mintIdx).mintTabStop
                        txtダミー1To.TabIndex = gudt項目Data(mintIdx).mintIndex + 1
                        txtダミー1To.TabStop = gudt項目Data(mintIdx).mintTabStop

                        lblダミー1.Text = gudt項目Data(mintIdx).mstrName

                        lblダミー1.Visible = True
                        lblダミー1NmFrom.Visible = True
                        txtダミー1From.Visible = True
                        cboダミー1From.Visible = True

                        lblダミー1.Enabled = True
                        lblダミー1NmFrom.Enabled = True
                        txtダミー1From.Enabled = True
                        cboダミー1From.Enabled = True

                        If gudt項目Data(mintIdx).mintToTxtFlag = 1 Then
                            lblダミー1NmTo.Visible = True
                            lblダミー1から.Visible = True
                            txtダミー1To.Visible = True
                            cboダミー1To.Visible = True

                            lblダミー1NmTo.Enabled = True
                            lblダミー1から.Enabled = True
                            txtダミー1To.Enabled = True
                            cboダミー1To.Enabled = True
                        End If

                        If gudt項目Data(mintIdx).mintNoteFlag = 1 Then

                            lblダミー1Note.Visible = True
                            lblダミー1Note.Enabled = True
                            lblダミー1Note.Text = gudt項目Data(mintIdx).mstrNoteContents

                            lblダミー1NmFrom.Visible = False
                            lblダミー1NmFrom.Enabled = False
                            lblダミー1NmTo.Visible = False
                            lblダミー1NmTo.Enabled = False

                        End If


                        ' The ダミー1 boxes get lengths but no default Text. Any text they already
                        ' hold stays.
                        txtダミー1From.NnsMaxByte = gudt項目Data(mintIdx).mintNnsMaxByte
                        txtダミー1To.NnsMaxByte = gudt項目Data(mintIdx).mintNnsMaxByte
                        txtダミー1From.MaxLength = gudt項目Data(mintIdx).mintNnsMaxByte
                        txtダミー1To.MaxLength = gudt項目Data(mintIdx).mintNnsMaxByte
                    End If

                Case 28
                    ' This is row 29.
                    If gudt項目Data(mintIdx).mintFlag = 1 Then

                        ' Row 29 drives the ダミー2 controls. Example: mintPosX 50 puts lblダミー2 at 50
                        ' and cboダミー2To at 50 + C_Left_F.
                        lblダミー2.Left = gudt項目Data(mintIdx).mintPosX

                        txtダミー2From.Left = gudt項目Data(mintIdx).mintPosX + C_Left_A
                        lblダミー2から.Left = gudt項目Data(mintIdx).mintPosX + C_Left_B
                        txtダミー2To.Left = gudt項目Data(mintIdx).mintPosX + C_Left_C

                        lblダミー2.Top = gudt項目Data(mintIdx).mintPosY + 6
                        txtダミー2From.Top = gudt項目Data(mintIdx).mintPosY + 6
                        lblダミー2から.Top = gudt項目Data(mintIdx).mintPosY + 6
                        txtダミー2To.Top = gudt項目Data(mintIdx).mintPosY + 6

                        lblダミー2NmFrom.Left = gudt項目Data(mintIdx).mintPosX + C_Left_A
                        lblダミー2NmTo.Left = gudt項目Data(mintIdx).mintPosX + C_Left_C
                        lblダミー2Note.Left = gudt項目Data(mintIdx).mintPosX + C_Left_A
                        lblダミー2NmFrom.Top = gudt項目Data(mintIdx).mintPosY + 34
                        lblダミー2NmTo.Top = gudt項目Data(mintIdx).mintPosY + 34
                        lblダミー2Note.Top = gudt項目Data(mintIdx).mintPosY + 34

                        cboダミー2From.Top = gudt項目Data(mintIdx).mintPosY + 6
                        cboダミー2To.Top = gudt項目Data(mintIdx).mintPosY + 6
                        cboダミー2From.Left = gudt項目Data(mintIdx).mintPosX + C_Left_E
                        cboダミー2To.Left = gudt項目Data(mintIdx).mintPosX + C_Left_F


                        If gintIni処理店舗 = CONCH_CD_99999 Then
                            If gudt項目Data(mintIdx).mintIndex = 1 Then
                                mTxtBox = txtダミー2From
                            End If
                        Else
                            If gudt項目Data(mintIdx).mintIndex = 3 Then
                                mTxtBox = txtダミー2From
                            End If
                        End If

                        txtダミー2From.TabIndex = gudt項目Data(mintIdx).mintIndex
                        txtダミー2From.TabStop = gudt項目Data(mintIdx).mintTabStop
                        txtダミー2To.TabIndex = gudt項目Data(mintIdx).mintIndex + 1
                        txtダミー2To.TabStop = gudt項目Data(mintIdx).mintTabStop

                        lblダミー2.Text = gudt項目Data(mintIdx).mstrName

                        lblダミー2.Visible = True
                        lblダミー2NmFrom.Visible = True
                        txtダミー2From.Visible = True
                        cboダミー2From.Visible = True

                        lblダミー2.Enabled = True
                        lblダミー2NmFrom.Enabled = True
                        txtダミー2From.Enabled = True
                        cboダミー2From.Enabled = True

                        If gudt項目Data(mintIdx).mintToTxtFlag = 1 Then
                            lblダミー2NmTo.Visible = True
                            lblダミー2から.Visible = True
                            txtダミー2To.Visible = True
                            cboダミー2To.Visible = True

                            lblダミー2NmTo.Enabled = True
                            lblダミー2から.Enabled = True
                            txtダミー2To.Enabled = True
                            cboダミー2To.Enabled = True
                        End If

                        If gudt項目Data(mintIdx).mintNoteFlag = 1 Then

                            lblダミー2Note.Visible = True
                            lblダミー2Note.Enabled = True
                            lblダミー2Note.Text = gudt項目Data(mintIdx).mstrNoteContents

                            lblダミー2NmFrom.Visible = False
                            lblダミー2NmFrom.Enabled = False
                            lblダミー2NmTo.Visible = False
                            lblダミー2NmTo.Enabled = False

                        End If


                        ' The ダミー2 lengths are applied in the same order as on every row:
                        ' NnsMaxByte for both ends, then MaxLength for both.
                        txtダミー2From.NnsMaxByte = gudt項目Data(mintIdx).mintNnsMaxByte
                        txtダミー2To.NnsMaxByte = gudt項目Data(mintIdx).mintNnsMaxByte
                        txtダミー2From.MaxLength = gudt項目Data(mintIdx).mintNnsMaxByte
                        txtダミー2To.MaxLength = gudt項目Data(mintIdx).mintNnsMaxByte

                    End If

                Case 29
                    ' This is row 30, the last row with a Case. It is reached only when the bound
                    ' is 30 or more; mintMax_項目 = 58 gives 29 and skips it.
                    If gudt項目Data(mintIdx).mintFlag = 1 Then

                        ' Row 30 drives the ダミー3 controls. Example: mintPosY 920 gives Top 926 for
                        ' the input line and 954 for the labels.
                        lblダミー3.Left = gudt項目Data(mintIdx).mintPosX

                        txtダミー3From.Left = gudt項目Data(mintIdx).mintPosX + C_Left_A
                        lblダミー3から.Left = gudt項目Data(mintIdx).mintPosX + C_Left_B
                        txtダミー3To.Left = gudt項目Data(mintIdx).mintPosX + C_Left_C

                        lblダミー3.Top = gudt項目Data(mintIdx).mintPosY + 6
                        txtダミー3From.Top = gudt項目Data(mintIdx).mintPosY + 6
                        lblダミー3から.Top = gudt項目Data(mintIdx).mintPosY + 6
                        txtダミー3To.Top = gudt項目Data(mintIdx).mintPosY + 6

                        lblダミー3NmFrom.Left = gudt項目Data(mintIdx).mintPosX + C_Left_A
                        lblダミー3NmTo.Left = gudt項目Data(mintIdx).mintPosX + C_Left_C
                        lblダミー3Note.Left = gudt項目Data(mintIdx).mintPosX + C_Left_A
                        lblダミー3NmFrom.Top = gudt項目Data(mintIdx).mintPosY + 34
                        lblダミー3NmTo.Top = gudt項目Data(mintIdx).mintPosY + 34
                        lblダミー3Note.Top = gudt項目Data(mintIdx).mintPosY + 34

                        cboダミー3From.Top = gudt項目Data(mintIdx).mintPosY + 6
                        cboダミー3To.Top = gudt項目Data(mintIdx).mintPosY + 6
                        cboダミー3From.Left = gudt項目Data(mintIdx).mintPosX + C_Left_E
                        cboダミー3To.Left = gudt項目Data(mintIdx).mintPosX + C_Left_F


                        If gintIni処理店舗 = CONCH_CD_99999 Then
                            If gudt項目Data(mintIdx).mintIndex = 1 Then
                                mTxtBox = txtダミー3From
                            End If
                        Else
                            If gudt項目Data(mintIdx).mintIndex = 3 Then
                                mTxtBox = txtダミー3From
                            End If
                        End If

                        txtダミー3From.TabIndex = gudt項目Data(mintIdx).mintIndex
                        txtダミー3From.TabStop = gudt項目Data(mintIdx).mintTabStop
                        txtダミー3To.TabIndex = gudt項目Data(mintIdx).mintIndex + 1
                        txtダミー3To.TabStop = gudt項目Data(mintIdx).mintTabStop

                        lblダミー3.Text = gudt項目Data(mintIdx).mstrName

                        lblダミー3.Visible = True
                        lblダミー3NmFrom.Visible = True
                        txtダミー3From.Visible = True
                        cboダミー3From.Visible = True

                        lblダミー3.Enabled = True
                        lblダミー3NmFrom.Enabled = True
                        txtダミー3From.Enabled = True
                        cboダミー3From.Enabled = True

                        If gudt項目Data(mintIdx).mintToTxtFlag = 1 Then
                            lblダミー3NmTo.Visible = True
                            lblダミー3から.Visible = True
                            txtダミー3To.Visible = True
                            cboダミー3To.Visible = True

                            lblダミー3NmTo.Enabled = True
                            lblダミー3から.Enabled = True
                            txtダミー3To.Enabled = True
                            cboダミー3To.Enabled = True
                        End If

                        If gudt項目Data(mintIdx).mintNoteFlag = 1 Then

                            lblダミー3Note.Visible = True
                            lblダミー3Note.Enabled = True
                            lblダミー3Note.Text = gudt項目Data(mintIdx).mstrNoteContents

                            lblダミー3NmFrom.Visible = False
                            lblダミー3NmFrom.Enabled = False
                            lblダミー3NmTo.Visible = False
                            lblダミー3NmTo.Enabled = False

                        End If


                        ' This is the last field assignment. Table rows above 30 reach the Select
                        ' Case but match no branch.
                        txtダミー3From.NnsMaxByte = gudt項目Data(mintIdx).mintNnsMaxByte
                        txtダミー3To.NnsMaxByte = gudt項目Data(mintIdx).mintNnsMaxByte
                        txtダミー3From.MaxLength = gudt項目Data(mintIdx).mintNnsMaxByte
                        txtダミー3To.MaxLength = gudt項目Data(mintIdx).mintNnsMaxByte

                    End If

            End Select

        Next mintIdx


        'ラジオボタンデータのセット 

        For mintIdx = 1 To 2

            ' Entry 1 of gudtラジオボタン項目Data drives gbxMain1 and entry 2 drives gbxMain2; entry 0 is
            ' not read here. mintIdx is reused because the field loop has finished with it.
            Select Case mintIdx
                Case 1

                    ' The group is shown only when its mintFlag is 1. Otherwise the box, its
                    ' caption and its bounds stay as designed.
                    If gudtラジオボタン項目Data(mintIdx).mintFlag = 1 Then

                        ' The group box is shown before its buttons are set. Child controls of a
                        ' hidden container are not drawn, so the slot flags below only take
                        ' visible effect because the box itself is made visible here.
                        gbxMain1.Visible = True
                        gbxMain1.Enabled = True
                        ' The first slot of the group is checked before any slot flag is tested.
                        ' So rbn1_1 is checked whatever mintRbnFlag1 says, and checking it clears
                        ' any other checked button of the same group. Button names follow
                        ' rbn<slot>_<group>.
                        rbn1_1.Checked = True

                        ' mstrGbxNm replaces the group caption only when the group flag is 1.
                        ' Otherwise gbxMain1 keeps its designer caption.
                        gbxMain1.Text = gudtラジオボタン項目Data(mintIdx).mstrGbxNm


                        ' Each of the four slots is shown only when its own flag is 1. A slot left
                        ' off keeps its designer text and visibility.
                        If gudtラジオボタン項目Data(mintIdx).mintRbnFlag1 = 1 Then
                            ' Example: mintRbnFlag1 1, mintRbnFlag2 1, and flags 3 and 4 set to 0
                            ' show two buttons, with rbn1_1 checked and rbn2_1 unchecked. rbn3_1
                            ' and rbn4_1 keep their designer state.
                            rbn1_1.Text = gudtラジオボタン項目Data(mintIdx).mstrRbnNm1
                            rbn1_1.Enabled = True
                            rbn1_1.Visible = True
                        End If

                        If gudtラジオボタン項目Data(mintIdx).mintRbnFlag2 = 1 Then

                            ' The slot flags are read independently. Slot 3 can therefore be shown
                            ' while slot 2 is not, and because no button is moved, its designer
                            ' position stays and leaves a gap.
                            rbn2_1.Text = gudtラジオボタン項目Data(mintIdx).mstrRbnNm2
                            rbn2_1.Enabled = True
                            rbn2_1.Visible = True

                        End If

                        If gudtラジオボタン項目Data(mintIdx).mintRbnFlag3 = 1 Then

                            ' Slot 3 takes mstrRbnNm3 only under mintRbnFlag3 = 1. With any other
                            ' flag value, its designer text is kept.
                            rbn3_1.Text = gudtラジオボタン項目Data(mintIdx).mstrRbnNm3
                            rbn3_1.Enabled = True
                            rbn3_1.Visible = True

                        End If

                        If gudtラジオボタン項目Data(mintIdx).mintRbnFlag4 = 1 Then

                            ' Slot 4 is the last one handled. The group box has no fifth slot, so
                            ' a group can show at most four choices.
                            rbn4_1.Text = gudtラジオボタン項目Data(mintIdx).mstrRbnNm4
                            rbn4_1.Enabled = True
                            rbn4_1.Visible = True

                        End If

                        ' SetBounds runs last and replaces the group's location and size in one
                        ' call, taking X, Y, width and height in that order. For example, (10,
                        ' 300, 200, 80) puts the box at 10,300 with a size of 200 by 80. No button
                        ' is moved by this routine, so the size must fit the slots shown.
                        gbxMain1.SetBounds(gudtラジオボタン項目Data(mintIdx).mintLocationX, gudtラジオボタン項目Data(mintIdx).mintLocationY, gudtラジオボタン項目Data(mintIdx).mintSizeWidth, gudtラジオボタン項目Data(mintIdx).mintSizeHeight)

                    End If


                Case 2

                    ' The second group follows the same rules as the first, with its buttons
                    ' suffixed _2.
                    If gudtラジオボタン項目Data(mintIdx).mintFlag = 1 Then

                        ' gbxMain2 is handled independently of gbxMain1. Entry 2 with mintFlag 1
                        ' shows this group even when entry 1 left the first group hidden.
                        gbxMain2.Visible = True
                        gbxMain2.Enabled = True
                        ' As in the first group, slot 1 is checked before its flag is tested.
                        rbn1_2.Checked = True

                        ' The second group's caption comes from entry 2's mstrGbxNm, set after
                        ' rbn1_2 is checked, just as in the first group.
                        gbxMain2.Text = gudtラジオボタン項目Data(mintIdx).mstrGbxNm

                        ' Radio buttons are exclusive only within one container. As long as rbn1_2
                        ' sits in a different container from rbn1_1, checking it leaves the first
                        ' group's checked button as it was.
                        If gudtラジオボタン項目Data(mintIdx).mintRbnFlag1 = 1 Then
                            rbn1_2.Text = gudtラジオボタン項目Data(mintIdx).mstrRbnNm1
                            rbn1_2.Enabled = True
                            rbn1_2.Visible = True
                        End If

                        If gudtラジオボタン項目Data(mintIdx).mintRbnFlag2 = 1 Then

                            ' As in the first group, rbn2_2 gets its text, Enabled and Visible
                            ' only under its own flag. It is never checked by this routine.
                            rbn2_2.Text = gudtラジオボタン項目Data(mintIdx).mstrRbnNm2
                            rbn2_2.Enabled = True
                            rbn2_2.Visible = True

                        End If

                        If gudtラジオボタン項目Data(mintIdx).mintRbnFlag3 = 1 Then

                            ' Slot 3 of the second group reads mstrRbnNm3 from entry 2, not entry
                            ' 1, because mintIdx is 2 in this branch.
                            rbn3_2.Text = gudtラジオボタン項目Data(mintIdx).mstrRbnNm3
                            rbn3_2.Enabled = True
                            rbn3_2.Visible = True

                        End If

                        If gudtラジオボタン項目Data(mintIdx).mintRbnFlag4 = 1 Then

                            ' With mintRbnFlag4 0, rbn4_2 keeps its designer state. The bounds set
                            ' next still apply to the whole group, whichever slots are shown.
                            rbn4_2.Text = gudtラジオボタン項目Data(mintIdx).mstrRbnNm4
                            rbn4_2.Enabled = True
                            rbn4_2.Visible = True

                        End If

                        ' This replaces the second group's position and size last, in the same X,
                        ' Y, width, height order.
                        gbxMain2.SetBounds(gudtラジオボタン項目Data(mintIdx).mintLocationX, gudtラジオボタン項目Data(mintIdx).mintLocationY, gudtラジオボタン項目Data(mintIdx).mintSizeWidth, gudtラジオボタン項目Data(mintIdx).mintSizeHeight)

                    End If

            End Select

        Next mintIdx

    End Sub

End Class
