' Copies the search conditions typed on this form into three shared parameter tables, gPara基本,
' gPara基本合計 and gPara基本明細, each indexed by an item constant such as C_日付 or C_商品. For each item,
' gudt項目Data drives the choice: mintFlag = 1 means the item takes part at all, and mintToTxtFlag =
' 1 means the item is entered as a From/To range rather than a single value. Each handled item
' gets blnWhereFlag, lngFrom and lngTo, but only in the tables the code names for that item, so
' the set of tables differs from item to item. Items whose mintFlag is not 1 are skipped entirely,
' so their entries keep whatever values they held before this call. sub検索条件設定 reads the text boxes
' directly, so the tables only reflect the screen after it has run, and every box it converts must
' already hold valid input.
Partial Public Class mFrmSK0421
    Inherits System.Windows.Forms.Form

    '*******************************************************************************
    '処理概要　：検索条件を設定
    '　　　　　：
    '引　数　　：なし
    '戻り値　　：なし
    '*******************************************************************************
    Private Sub sub検索条件設定()
        '***********************************
        '処理概要：日付に"/"を変換
        '　　　　：検索条件DATAに格納
        '        時間に":"を変換
        '        検索条件DATAに格納
        '引  数　：なし
        '戻り値　：なし
        '***********************************
        '日付
        If gudt項目Data(C_日付).mintFlag = 1 Then

            ' Range mode: the From box gives lngFrom and the To box gives lngTo. Dates are always
            ' switched on here, with no test for a full range like the numeric items below.
            ' Removing the slashes turns text of the form yyyy/MM/dd into the eight digits
            ' yyyyMMdd, so comparing the values as numbers gives the same order as comparing the
            ' dates.
            If gudt項目Data(C_日付).mintToTxtFlag = 1 Then
                gPara基本(C_日付).blnWhereFlag = True
                ' The same From and To values go to all three tables. Any change to how the date
                ' is read must be repeated in each of the three pairs of assignments, or the
                ' tables will hold different bounds for the same search.
                gPara基本(C_日付).lngFrom = Replace(txt日付From.Text, "/", "")
                gPara基本(C_日付).lngTo = Replace(txt日付To.Text, "/", "")
                gPara基本合計(C_日付).blnWhereFlag = True
                gPara基本合計(C_日付).lngFrom = Replace(txt日付From.Text, "/", "")
                gPara基本合計(C_日付).lngTo = Replace(txt日付To.Text, "/", "")
                gPara基本明細(C_日付).blnWhereFlag = True
                gPara基本明細(C_日付).lngFrom = Replace(txt日付From.Text, "/", "")
                gPara基本明細(C_日付).lngTo = Replace(txt日付To.Text, "/", "")
            Else
                ' Single-value mode reads only the From box and uses it for both lngFrom and
                ' lngTo, so the condition matches exactly one date. Any text left in the To box is
                ' ignored.
                gPara基本(C_日付).blnWhereFlag = True
                gPara基本(C_日付).lngFrom = Replace(txt日付From.Text, "/", "")
                gPara基本(C_日付).lngTo = Replace(txt日付From.Text, "/", "")
                gPara基本合計(C_日付).blnWhereFlag = True
                gPara基本合計(C_日付).lngFrom = Replace(txt日付From.Text, "/", "")
                gPara基本合計(C_日付).lngTo = Replace(txt日付From.Text, "/", "")
                gPara基本明細(C_日付).blnWhereFlag = True
                gPara基本明細(C_日付).lngFrom = Replace(txt日付From.Text, "/", "")
                gPara基本明細(C_日付).lngTo = Replace(txt日付From.Text, "/", "")
            End If

        End If

        '時間
        If gudt項目Data(C_時間).mintFlag = 1 Then

            ' Time follows the same pattern as the date but removes colons instead of slashes. For
            ' example, the text 12:30 becomes 1230. The condition is always switched on, whatever
            ' times are entered.
            If gudt項目Data(C_時間).mintToTxtFlag = 1 Then
                gPara基本(C_時間).blnWhereFlag = True
                ' Nothing here compares From with To, so a From that is later than To is passed on
                ' exactly as entered.
                gPara基本(C_時間).lngFrom = Replace(txt時間From.Text, ":", "")
                gPara基本(C_時間).lngTo = Replace(txt時間To.Text, ":", "")
                gPara基本合計(C_時間).blnWhereFlag = True
                gPara基本合計(C_時間).lngFrom = Replace(txt時間From.Text, ":", "")
                gPara基本合計(C_時間).lngTo = Replace(txt時間To.Text, ":", "")
                gPara基本明細(C_時間).blnWhereFlag = True
                gPara基本明細(C_時間).lngFrom = Replace(txt時間From.Text, ":", "")
                gPara基本明細(C_時間).lngTo = Replace(txt時間To.Text, ":", "")
            Else
                ' With a single time box, both bounds come from txt時間From, which gives an
                ' exact-time condition in all three tables.
                gPara基本(C_時間).blnWhereFlag = True
                gPara基本(C_時間).lngFrom = Replace(txt時間From.Text, ":", "")
                gPara基本(C_時間).lngTo = Replace(txt時間From.Text, ":", "")
                gPara基本合計(C_時間).blnWhereFlag = True
                gPara基本合計(C_時間).lngFrom = Replace(txt時間From.Text, ":", "")
                gPara基本合計(C_時間).lngTo = Replace(txt時間From.Text, ":", "")
                gPara基本明細(C_時間).blnWhereFlag = True
                gPara基本明細(C_時間).lngFrom = Replace(txt時間From.Text, ":", "")
                gPara基本明細(C_時間).lngTo = Replace(txt時間From.Text, ":", "")
            End If

        End If

        ' The coded items from here on share one shape. In range mode, a From of 0 together with
        ' the item's all-nines maximum means every value, so blnWhereFlag is set False and no
        ' condition is applied. Any narrower range sets it True.
        If gudt項目Data(C_店舗).mintFlag = 1 Then
            If gudt項目Data(C_店舗).mintToTxtFlag = 1 Then
                ' The maximum here is 99999. Example: From 0 and To 99999 give False, but From 1
                ' and To 99999 give True, because both ends must match exactly. VB's And does not
                ' short-circuit, so CLng converts both boxes every time, and empty or non-numeric
                ' text in either box raises an exception.
                If CLng(txt移動先店舗From.Text) = 0 And CLng(txt移動先店舗To.Text) = 99999 Then
                    gPara基本(C_店舗).blnWhereFlag = False
                    gPara基本合計(C_店舗).blnWhereFlag = False
                    gPara基本明細(C_店舗).blnWhereFlag = False
                Else
                    gPara基本(C_店舗).blnWhereFlag = True
                    gPara基本合計(C_店舗).blnWhereFlag = True
                    gPara基本明細(C_店舗).blnWhereFlag = True
                End If
                ' The bounds are written after the flag is decided, whatever that decision was. A
                ' condition that is switched off still carries 0 and 99999 in all three tables.
                gPara基本(C_店舗).lngFrom = CLng(txt移動先店舗From.Text)
                gPara基本(C_店舗).lngTo = CLng(txt移動先店舗To.Text)
                gPara基本合計(C_店舗).lngFrom = CLng(txt移動先店舗From.Text)
                gPara基本合計(C_店舗).lngTo = CLng(txt移動先店舗To.Text)
                gPara基本明細(C_店舗).lngFrom = CLng(txt移動先店舗From.Text)
                gPara基本明細(C_店舗).lngTo = CLng(txt移動先店舗To.Text)

            Else
                ' Single-value mode always switches the condition on, even when the one box holds
                ' 0, because the full-range test is made only in range mode. Both bounds take the
                ' From value, giving an exact match.
                gPara基本(C_店舗).blnWhereFlag = True
                gPara基本(C_店舗).lngFrom = CLng(txt移動先店舗From.Text)
                gPara基本(C_店舗).lngTo = CLng(txt移動先店舗From.Text)
                gPara基本合計(C_店舗).blnWhereFlag = True
                gPara基本合計(C_店舗).lngFrom = CLng(txt移動先店舗From.Text)
                gPara基本合計(C_店舗).lngTo = CLng(txt移動先店舗From.Text)
                gPara基本明細(C_店舗).blnWhereFlag = True
                gPara基本明細(C_店舗).lngFrom = CLng(txt移動先店舗From.Text)
                gPara基本明細(C_店舗).lngTo = CLng(txt移動先店舗From.Text)

            End If

        End If
        ' This item and the next two are written only to gPara基本 and gPara基本明細. The gPara基本合計
        ' entry is never touched here, so it keeps any earlier value.
        If gudt項目Data(C_大分).mintFlag = 1 Then
            If gudt項目Data(C_大分).mintToTxtFlag = 1 Then
                ' The full range for this item is 0 to 9999. Example: From 0 and To 9999 switch
                ' the condition off, while From 0 and To 500 switch it on with those bounds.
                If CLng(txt大分類From.Text) = 0 And CLng(txt大分類To.Text) = 9999 Then
                    gPara基本(C_大分).blnWhereFlag = False
                    gPara基本明細(C_大分).blnWhereFlag = False
                Else
                    gPara基本(C_大分).blnWhereFlag = True
                    gPara基本明細(C_大分).blnWhereFlag = True
                End If
                gPara基本(C_大分).lngFrom = CLng(txt大分類From.Text)
                gPara基本(C_大分).lngTo = CLng(txt大分類To.Text)
                gPara基本明細(C_大分).lngFrom = CLng(txt大分類From.Text)
                gPara基本明細(C_大分).lngTo = CLng(txt大分類To.Text)
            Else
                gPara基本(C_大分).blnWhereFlag = True
                gPara基本(C_大分).lngFrom = CLng(txt大分類From.Text)
                gPara基本(C_大分).lngTo = CLng(txt大分類From.Text)
                gPara基本明細(C_大分).blnWhereFlag = True
                gPara基本明細(C_大分).lngFrom = CLng(txt大分類From.Text)
                gPara基本明細(C_大分).lngTo = CLng(txt大分類From.Text)
            End If

        End If
        ' Same rule and the same two tables as the item above, again with 0 to 9999 as the range
        ' that means every value.
        If gudt項目Data(C_分類).mintFlag = 1 Then
            If gudt項目Data(C_分類).mintToTxtFlag = 1 Then
                If CLng(txt分類From.Text) = 0 And CLng(txt分類To.Text) = 9999 Then
                    gPara基本(C_分類).blnWhereFlag = False
                    gPara基本明細(C_分類).blnWhereFlag = False
                Else
                    gPara基本(C_分類).blnWhereFlag = True
                    gPara基本明細(C_分類).blnWhereFlag = True
                End If
                gPara基本(C_分類).lngFrom = CLng(txt分類From.Text)
                gPara基本(C_分類).lngTo = CLng(txt分類To.Text)
                gPara基本明細(C_分類).lngFrom = CLng(txt分類From.Text)
                gPara基本明細(C_分類).lngTo = CLng(txt分類To.Text)
            Else
                gPara基本(C_分類).blnWhereFlag = True
                gPara基本(C_分類).lngFrom = CLng(txt分類From.Text)
                gPara基本(C_分類).lngTo = CLng(txt分類From.Text)
                gPara基本明細(C_分類).blnWhereFlag = True
                gPara基本明細(C_分類).lngFrom = CLng(txt分類From.Text)
                gPara基本明細(C_分類).lngTo = CLng(txt分類From.Text)
            End If

        End If
        ' Same rule again: 0 to 9999 counts as the full range, and only gPara基本 and gPara基本明細 are
        ' updated.
        If gudt項目Data(C_部門).mintFlag = 1 Then
            If gudt項目Data(C_部門).mintToTxtFlag = 1 Then
                If CLng(txt部門From.Text) = 0 And CLng(txt部門To.Text) = 9999 Then
                    gPara基本(C_部門).blnWhereFlag = False
                    gPara基本明細(C_部門).blnWhereFlag = False
                Else
                    gPara基本(C_部門).blnWhereFlag = True
                    gPara基本明細(C_部門).blnWhereFlag = True
                End If
                gPara基本(C_部門).lngFrom = CLng(txt部門From.Text)
                gPara基本(C_部門).lngTo = CLng(txt部門To.Text)
                gPara基本明細(C_部門).lngFrom = CLng(txt部門From.Text)
                gPara基本明細(C_部門).lngTo = CLng(txt部門To.Text)
            Else
                gPara基本(C_部門).blnWhereFlag = True
                gPara基本(C_部門).lngFrom = CLng(txt部門From.Text)
                gPara基本(C_部門).lngTo = CLng(txt部門From.Text)
                gPara基本明細(C_部門).blnWhereFlag = True
                gPara基本明細(C_部門).lngFrom = CLng(txt部門From.Text)
                gPara基本明細(C_部門).lngTo = CLng(txt部門From.Text)
            End If

        End If


        ' This item goes to all three tables, and its full range is six digits, 0 to 999999.
        If gudt項目Data(C_仕入).mintFlag = 1 Then
            If gudt項目Data(C_仕入).mintToTxtFlag = 1 Then
                ' Both boxes are converted before the comparison, so a To box left empty raises an
                ' exception even when From is not 0.
                If CLng(txt仕入From.Text) = 0 And CLng(txt仕入To.Text) = 999999 Then
                    gPara基本(C_仕入).blnWhereFlag = False
                    gPara基本合計(C_仕入).blnWhereFlag = False
                    gPara基本明細(C_仕入).blnWhereFlag = False
                Else
                    gPara基本(C_仕入).blnWhereFlag = True
                    gPara基本合計(C_仕入).blnWhereFlag = True
                    gPara基本明細(C_仕入).blnWhereFlag = True
                End If
                gPara基本(C_仕入).lngFrom = CLng(txt仕入From.Text)
                gPara基本(C_仕入).lngTo = CLng(txt仕入To.Text)
                gPara基本合計(C_仕入).lngFrom = CLng(txt仕入From.Text)
                gPara基本合計(C_仕入).lngTo = CLng(txt仕入To.Text)
                gPara基本明細(C_仕入).lngFrom = CLng(txt仕入From.Text)
                gPara基本明細(C_仕入).lngTo = CLng(txt仕入To.Text)
            Else
                gPara基本(C_仕入).blnWhereFlag = True
                gPara基本(C_仕入).lngFrom = CLng(txt仕入From.Text)
                gPara基本(C_仕入).lngTo = CLng(txt仕入From.Text)
                gPara基本合計(C_仕入).blnWhereFlag = True
                gPara基本合計(C_仕入).lngFrom = CLng(txt仕入From.Text)
                gPara基本合計(C_仕入).lngTo = CLng(txt仕入From.Text)
                gPara基本明細(C_仕入).blnWhereFlag = True
                gPara基本明細(C_仕入).lngFrom = CLng(txt仕入From.Text)
                gPara基本明細(C_仕入).lngTo = CLng(txt仕入From.Text)
            End If

        End If


        ' Only gPara基本 and gPara基本明細 are updated. The full range is nine nines, 999999999, which
        ' sits beyond the range of a 16-bit Integer but well within the Long that CLng returns.
        If gudt項目Data(C_メーカー).mintFlag = 1 Then
            If gudt項目Data(C_メーカー).mintToTxtFlag = 1 Then
                ' Example: From 0 and To 999999999 switch the condition off. From 100 and To
                ' 999999999 keep it on, with those values as the bounds.
                If CLng(txtメーカーFrom.Text) = 0 And CLng(txtメーカーTo.Text) = 999999999 Then
                    gPara基本(C_メーカー).blnWhereFlag = False
                    gPara基本明細(C_メーカー).blnWhereFlag = False
                Else
                    gPara基本(C_メーカー).blnWhereFlag = True
                    gPara基本明細(C_メーカー).blnWhereFlag = True
                End If
                gPara基本(C_メーカー).lngFrom = CLng(txtメーカーFrom.Text)
                gPara基本(C_メーカー).lngTo = CLng(txtメーカーTo.Text)
                gPara基本明細(C_メーカー).lngFrom = CLng(txtメーカーFrom.Text)
                gPara基本明細(C_メーカー).lngTo = CLng(txtメーカーTo.Text)
            Else
                gPara基本(C_メーカー).blnWhereFlag = True
                gPara基本(C_メーカー).lngFrom = CLng(txtメーカーFrom.Text)
                gPara基本(C_メーカー).lngTo = CLng(txtメーカーFrom.Text)
                gPara基本明細(C_メーカー).blnWhereFlag = True
                gPara基本明細(C_メーカー).lngFrom = CLng(txtメーカーFrom.Text)
                gPara基本明細(C_メーカー).lngTo = CLng(txtメーカーFrom.Text)
            End If

        End If


        ' Two tables, gPara基本 and gPara基本明細, with 0 to 9999 as the range that means every value.
        If gudt項目Data(C_クラス).mintFlag = 1 Then
            If gudt項目Data(C_クラス).mintToTxtFlag = 1 Then
                If CLng(txtクラスFrom.Text) = 0 And CLng(txtクラスTo.Text) = 9999 Then
                    gPara基本(C_クラス).blnWhereFlag = False
                    gPara基本明細(C_クラス).blnWhereFlag = False
                Else
                    gPara基本(C_クラス).blnWhereFlag = True
                    gPara基本明細(C_クラス).blnWhereFlag = True
                End If
                gPara基本(C_クラス).lngFrom = CLng(txtクラスFrom.Text)
                gPara基本(C_クラス).lngTo = CLng(txtクラスTo.Text)
                gPara基本明細(C_クラス).lngFrom = CLng(txtクラスFrom.Text)
                gPara基本明細(C_クラス).lngTo = CLng(txtクラスTo.Text)
            Else
                gPara基本(C_クラス).blnWhereFlag = True
                gPara基本(C_クラス).lngFrom = CLng(txtクラスFrom.Text)
                gPara基本(C_クラス).lngTo = CLng(txtクラスFrom.Text)
                gPara基本明細(C_クラス).blnWhereFlag = True
                gPara基本明細(C_クラス).lngFrom = CLng(txtクラスFrom.Text)
                gPara基本明細(C_クラス).lngTo = CLng(txtクラスFrom.Text)
            End If

        End If

        ' The full range here is thirteen digits, 0 to 9999999999999. This is larger than a 32-bit
        ' Integer can hold but fits in the Long that CLng returns. Entries beyond the Long range
        ' make CLng raise an OverflowException.
        If gudt項目Data(C_商品).mintFlag = 1 Then
            If gudt項目Data(C_商品).mintToTxtFlag = 1 Then
                ' The literal 9999999999999 is too large for Integer, so VB types it as Long, and
                ' the comparison with the CLng result is made in Long.
                If CLng(txt商品From.Text) = 0 And CLng(txt商品To.Text) = 9999999999999 Then
                    gPara基本(C_商品).blnWhereFlag = False
                    gPara基本明細(C_商品).blnWhereFlag = False
                Else
                    gPara基本(C_商品).blnWhereFlag = True
                    gPara基本明細(C_商品).blnWhereFlag = True
                End If
                gPara基本(C_商品).lngFrom = CLng(txt商品From.Text)
                gPara基本(C_商品).lngTo = CLng(txt商品To.Text)
                gPara基本明細(C_商品).lngFrom = CLng(txt商品From.Text)
                gPara基本明細(C_商品).lngTo = CLng(txt商品To.Text)
            Else
                gPara基本(C_商品).blnWhereFlag = True
                gPara基本(C_商品).lngFrom = CLng(txt商品From.Text)
                gPara基本(C_商品).lngTo = CLng(txt商品From.Text)
                gPara基本明細(C_商品).blnWhereFlag = True
                gPara基本明細(C_商品).lngFrom = CLng(txt商品From.Text)
                gPara基本明細(C_商品).lngTo = CLng(txt商品From.Text)
            End If

        End If


        '担当
        If gudt項目Data(C_担当).mintFlag = 1 Then
            ' This item is written to all three tables, and its full range is 0 to 99999.
            If gudt項目Data(C_担当).mintToTxtFlag = 1 Then
                ' Example: From 0 and To 99999 switch the condition off in all three tables
                ' together, so the three flags always agree after this block.
                If CLng(txt担当From.Text) = 0 And CLng(txt担当To.Text) = 99999 Then
                    gPara基本(C_担当).blnWhereFlag = False
                    gPara基本合計(C_担当).blnWhereFlag = False
                    gPara基本明細(C_担当).blnWhereFlag = False
                Else
                    gPara基本(C_担当).blnWhereFlag = True
                    gPara基本合計(C_担当).blnWhereFlag = True
                    gPara基本明細(C_担当).blnWhereFlag = True
                End If
                gPara基本(C_担当).lngFrom = CLng(txt担当From.Text)
                gPara基本(C_担当).lngTo = CLng(txt担当To.Text)
                gPara基本合計(C_担当).lngFrom = CLng(txt担当From.Text)
                gPara基本合計(C_担当).lngTo = CLng(txt担当To.Text)
                gPara基本明細(C_担当).lngFrom = CLng(txt担当From.Text)
                gPara基本明細(C_担当).lngTo = CLng(txt担当To.Text)
            Else
                gPara基本(C_担当).blnWhereFlag = True
                gPara基本(C_担当).lngFrom = CLng(txt担当From.Text)
                gPara基本(C_担当).lngTo = CLng(txt担当From.Text)
                gPara基本合計(C_担当).blnWhereFlag = True
                gPara基本合計(C_担当).lngFrom = CLng(txt担当From.Text)
                gPara基本合計(C_担当).lngTo = CLng(txt担当From.Text)
                gPara基本明細(C_担当).blnWhereFlag = True
                gPara基本明細(C_担当).lngFrom = CLng(txt担当From.Text)
                gPara基本明細(C_担当).lngTo = CLng(txt担当From.Text)
            End If

        End If

        '顧客
        If gudt項目Data(C_顧客).mintFlag = 1 Then
            ' All three tables are updated. As with the thirteen-digit item above, the full range
            ' is 0 to 9999999999999, so values must fit in a Long.
            If gudt項目Data(C_顧客).mintToTxtFlag = 1 Then
                If CLng(txt顧客From.Text) = 0 And CLng(txt顧客To.Text) = 9999999999999 Then
                    gPara基本(C_顧客).blnWhereFlag = False
                    gPara基本合計(C_顧客).blnWhereFlag = False
                    gPara基本明細(C_顧客).blnWhereFlag = False
                Else
                    gPara基本(C_顧客).blnWhereFlag = True
                    gPara基本合計(C_顧客).blnWhereFlag = True
                    gPara基本明細(C_顧客).blnWhereFlag = True
                End If
                gPara基本(C_顧客).lngFrom = CLng(txt顧客From.Text)
                gPara基本(C_顧客).lngTo = CLng(txt顧客To.Text)
                gPara基本合計(C_顧客).lngFrom = CLng(txt顧客From.Text)
                gPara基本合計(C_顧客).lngTo = CLng(txt顧客To.Text)
                gPara基本明細(C_顧客).lngFrom = CLng(txt顧客From.Text)
                gPara基本明細(C_顧客).lngTo = CLng(txt顧客To.Text)
            Else
                gPara基本(C_顧客).blnWhereFlag = True
                gPara基本(C_顧客).lngFrom = CLng(txt顧客From.Text)
                gPara基本(C_顧客).lngTo = CLng(txt顧客From.Text)
                gPara基本合計(C_顧客).blnWhereFlag = True
                gPara基本合計(C_顧客).lngFrom = CLng(txt顧客From.Text)
                gPara基本合計(C_顧客).lngTo = CLng(txt顧客From.Text)
                gPara基本明細(C_顧客).blnWhereFlag = True
                gPara基本明細(C_顧客).lngFrom = CLng(txt顧客From.Text)
                gPara基本明細(C_顧客).lngTo = CLng(txt顧客From.Text)

            End If

        End If

        ' All three tables are updated, and the full range is three digits, 0 to 999.
        If gudt項目Data(C_客層).mintFlag = 1 Then
            If gudt項目Data(C_客層).mintToTxtFlag = 1 Then
                ' Example: From 0 and To 999 mean every value and switch the condition off. From 0
                ' and To 998 leave it on.
                If CLng(txt客層From.Text) = 0 And CLng(txt客層To.Text) = 999 Then
                    gPara基本(C_客層).blnWhereFlag = False
                    gPara基本合計(C_客層).blnWhereFlag = False
                    gPara基本明細(C_客層).blnWhereFlag = False
                Else
                    gPara基本(C_客層).blnWhereFlag = True
                    gPara基本合計(C_客層).blnWhereFlag = True
                    gPara基本明細(C_客層).blnWhereFlag = True
                End If
                gPara基本(C_客層).lngFrom = CLng(txt客層From.Text)
                gPara基本(C_客層).lngTo = CLng(txt客層To.Text)
                gPara基本合計(C_客層).lngFrom = CLng(txt客層From.Text)
                gPara基本合計(C_客層).lngTo = CLng(txt客層To.Text)
                gPara基本明細(C_客層).lngFrom = CLng(txt客層From.Text)
                gPara基本明細(C_客層).lngTo = CLng(txt客層To.Text)
            Else
                gPara基本(C_客層).blnWhereFlag = True
                gPara基本(C_客層).lngFrom = CLng(txt客層From.Text)
                gPara基本(C_客層).lngTo = CLng(txt客層From.Text)
                gPara基本合計(C_客層).blnWhereFlag = True
                gPara基本合計(C_客層).lngFrom = CLng(txt客層From.Text)
                gPara基本合計(C_客層).lngTo = CLng(txt客層From.Text)
                gPara基本明細(C_客層).blnWhereFlag = True
                gPara基本明細(C_客層).lngFrom = CLng(txt客層From.Text)
                gPara基本明細(C_客層).lngTo = CLng(txt客層From.Text)
            End If

        End If


        ' Only gPara基本 and gPara基本明細 are updated, and the full range is two digits, 0 to 99.
        If gudt項目Data(C_酒級).mintFlag = 1 Then
            If gudt項目Data(C_酒級).mintToTxtFlag = 1 Then
                If CLng(txt酒級From.Text) = 0 And CLng(txt酒級To.Text) = 99 Then
                    gPara基本(C_酒級).blnWhereFlag = False
                    gPara基本明細(C_酒級).blnWhereFlag = False
                Else
                    gPara基本(C_酒級).blnWhereFlag = True
                    gPara基本明細(C_酒級).blnWhereFlag = True
                End If
                gPara基本(C_酒級).lngFrom = CLng(txt酒級From.Text)
                gPara基本(C_酒級).lngTo = CLng(txt酒級To.Text)
                gPara基本明細(C_酒級).lngFrom = CLng(txt酒級From.Text)
                gPara基本明細(C_酒級).lngTo = CLng(txt酒級To.Text)
            Else
                gPara基本(C_酒級).blnWhereFlag = True
                gPara基本(C_酒級).lngFrom = CLng(txt酒級From.Text)
                gPara基本(C_酒級).lngTo = CLng(txt酒級From.Text)
                gPara基本明細(C_酒級).blnWhereFlag = True
                gPara基本明細(C_酒級).lngFrom = CLng(txt酒級From.Text)
                gPara基本明細(C_酒級).lngTo = CLng(txt酒級From.Text)
            End If

        End If

        ' This item pairs gPara基本 with gPara基本合計 and leaves gPara基本明細 untouched, the reverse of
        ' several items above. The full range is 0 to 9999.
        If gudt項目Data(C_レジ番号).mintFlag = 1 Then
            If gudt項目Data(C_レジ番号).mintToTxtFlag = 1 Then
                If CLng(txtレジ番号From.Text) = 0 And CLng(txtレジ番号To.Text) = 9999 Then
                    gPara基本(C_レジ番号).blnWhereFlag = False
                    gPara基本合計(C_レジ番号).blnWhereFlag = False
                Else
                    gPara基本(C_レジ番号).blnWhereFlag = True
                    gPara基本合計(C_レジ番号).blnWhereFlag = True
                End If
                gPara基本(C_レジ番号).lngFrom = CLng(txtレジ番号From.Text)
                gPara基本(C_レジ番号).lngTo = CLng(txtレジ番号To.Text)
                gPara基本合計(C_レジ番号).lngFrom = CLng(txtレジ番号From.Text)
                gPara基本合計(C_レジ番号).lngTo = CLng(txtレジ番号To.Text)
            Else
                ' In single-value mode, both tables get the From value as both bounds, and the
                ' condition is on.
                gPara基本(C_レジ番号).blnWhereFlag = True
                gPara基本(C_レジ番号).lngFrom = CLng(txtレジ番号From.Text)
                gPara基本(C_レジ番号).lngTo = CLng(txtレジ番号From.Text)
                gPara基本合計(C_レジ番号).blnWhereFlag = True
                gPara基本合計(C_レジ番号).lngFrom = CLng(txtレジ番号From.Text)
                gPara基本合計(C_レジ番号).lngTo = CLng(txtレジ番号From.Text)
            End If

        End If

        ' Only gPara基本 and gPara基本明細 are updated, and the full range is eight nines, 0 to
        ' 99999999.
        If gudt項目Data(C_棚番号).mintFlag = 1 Then
            If gudt項目Data(C_棚番号).mintToTxtFlag = 1 Then
                If CLng(txt棚番号From.Text) = 0 And CLng(txt棚番号To.Text) = 99999999 Then
                    gPara基本(C_棚番号).blnWhereFlag = False
                    gPara基本明細(C_棚番号).blnWhereFlag = False
                Else
                    gPara基本(C_棚番号).blnWhereFlag = True
                    gPara基本明細(C_棚番号).blnWhereFlag = True
                End If
                gPara基本(C_棚番号).lngFrom = CLng(txt棚番号From.Text)
                gPara基本(C_棚番号).lngTo = CLng(txt棚番号To.Text)
                gPara基本明細(C_棚番号).lngFrom = CLng(txt棚番号From.Text)
                gPara基本明細(C_棚番号).lngTo = CLng(txt棚番号To.Text)
            Else
                gPara基本(C_棚番号).blnWhereFlag = True
                gPara基本(C_棚番号).lngFrom = CLng(txt棚番号From.Text)
                gPara基本(C_棚番号).lngTo = CLng(txt棚番号From.Text)
                gPara基本明細(C_棚番号).blnWhereFlag = True
                gPara基本明細(C_棚番号).lngFrom = CLng(txt棚番号From.Text)
                gPara基本明細(C_棚番号).lngTo = CLng(txt棚番号From.Text)
            End If

        End If

        ' Only gPara基本 and gPara基本明細 are updated, and the full range is 0 to 9999.
        If gudt項目Data(C_端末番号).mintFlag = 1 Then
            If gudt項目Data(C_端末番号).mintToTxtFlag = 1 Then
                If CLng(txt端末番号From.Text) = 0 And CLng(txt端末番号To.Text) = 9999 Then
                    gPara基本(C_端末番号).blnWhereFlag = False
                    gPara基本明細(C_端末番号).blnWhereFlag = False
                Else
                    gPara基本(C_端末番号).blnWhereFlag = True
                    gPara基本明細(C_端末番号).blnWhereFlag = True
                End If
                gPara基本(C_端末番号).lngFrom = CLng(txt端末番号From.Text)
                gPara基本(C_端末番号).lngTo = CLng(txt端末番号To.Text)
                gPara基本明細(C_端末番号).lngFrom = CLng(txt端末番号From.Text)
                gPara基本明細(C_端末番号).lngTo = CLng(txt端末番号To.Text)
            Else
                gPara基本(C_端末番号).blnWhereFlag = True
                gPara基本(C_端末番号).lngFrom = CLng(txt端末番号From.Text)
                gPara基本(C_端末番号).lngTo = CLng(txt端末番号From.Text)
                gPara基本明細(C_端末番号).blnWhereFlag = True
                gPara基本明細(C_端末番号).lngFrom = CLng(txt端末番号From.Text)
                gPara基本明細(C_端末番号).lngTo = CLng(txt端末番号From.Text)
            End If

        End If

        ' From here to the end, each item is written only to gPara基本. The gPara基本合計 and gPara基本明細
        ' entries for these indices are never set by this method. The full range here is 0 to 99.
        If gudt項目Data(C_区分).mintFlag = 1 Then
            If gudt項目Data(C_区分).mintToTxtFlag = 1 Then
                If CLng(txt区分From.Text) = 0 And CLng(txt区分To.Text) = 99 Then
                    gPara基本(C_区分).blnWhereFlag = False
                Else
                    gPara基本(C_区分).blnWhereFlag = True
                End If
                gPara基本(C_区分).lngFrom = CLng(txt区分From.Text)
                gPara基本(C_区分).lngTo = CLng(txt区分To.Text)
            Else
                gPara基本(C_区分).blnWhereFlag = True
                gPara基本(C_区分).lngFrom = CLng(txt区分From.Text)
                gPara基本(C_区分).lngTo = CLng(txt区分From.Text)
            End If

        End If


        ' Same rule as the item above: gPara基本 only, with 0 to 99 as the full range.
        If gudt項目Data(C_振替区分).mintFlag = 1 Then
            If gudt項目Data(C_振替区分).mintToTxtFlag = 1 Then
                If CLng(txt振替区分From.Text) = 0 And CLng(txt振替区分To.Text) = 99 Then
                    gPara基本(C_振替区分).blnWhereFlag = False
                Else
                    gPara基本(C_振替区分).blnWhereFlag = True
                End If
                gPara基本(C_振替区分).lngFrom = CLng(txt振替区分From.Text)
                gPara基本(C_振替区分).lngTo = CLng(txt振替区分To.Text)
            Else
                gPara基本(C_振替区分).blnWhereFlag = True
                gPara基本(C_振替区分).lngFrom = CLng(txt振替区分From.Text)
                gPara基本(C_振替区分).lngTo = CLng(txt振替区分From.Text)
            End If

        End If

        ' gPara基本 only, with an eight-digit full range of 0 to 99999999.
        If gudt項目Data(C_伝票番号).mintFlag = 1 Then
            If gudt項目Data(C_伝票番号).mintToTxtFlag = 1 Then
                If CLng(txt伝票番号From.Text) = 0 And CLng(txt伝票番号To.Text) = 99999999 Then
                    gPara基本(C_伝票番号).blnWhereFlag = False
                Else
                    gPara基本(C_伝票番号).blnWhereFlag = True
                End If
                gPara基本(C_伝票番号).lngFrom = CLng(txt伝票番号From.Text)
                gPara基本(C_伝票番号).lngTo = CLng(txt伝票番号To.Text)
            Else
                gPara基本(C_伝票番号).blnWhereFlag = True
                gPara基本(C_伝票番号).lngFrom = CLng(txt伝票番号From.Text)
                gPara基本(C_伝票番号).lngTo = CLng(txt伝票番号From.Text)
            End If

        End If


        ' gPara基本 only, with a single-digit full range: From 0 and To 9 switch the condition off,
        ' and any narrower pair such as 1 to 9 switches it on.
        If gudt項目Data(C_特売).mintFlag = 1 Then
            If gudt項目Data(C_特売).mintToTxtFlag = 1 Then
                If CLng(txt特売From.Text) = 0 And CLng(txt特売To.Text) = 9 Then
                    gPara基本(C_特売).blnWhereFlag = False

                Else
                    gPara基本(C_特売).blnWhereFlag = True
                End If
                gPara基本(C_特売).lngFrom = CLng(txt特売From.Text)
                gPara基本(C_特売).lngTo = CLng(txt特売To.Text)

            Else
                gPara基本(C_特売).blnWhereFlag = True
                gPara基本(C_特売).lngFrom = CLng(txt特売From.Text)
                gPara基本(C_特売).lngTo = CLng(txt特売From.Text)

            End If

        End If

        ' This item has no full-range test. When active, its condition is always switched on
        ' whatever bounds are entered, so even the widest range still produces a condition.
        If gudt項目Data(C_委託).mintFlag = 1 Then
            If gudt項目Data(C_委託).mintToTxtFlag = 1 Then
                gPara基本(C_委託).blnWhereFlag = True
                gPara基本(C_委託).lngFrom = CLng(txt委託From.Text)
                gPara基本(C_委託).lngTo = CLng(txt委託To.Text)
            Else
                gPara基本(C_委託).blnWhereFlag = True
                gPara基本(C_委託).lngFrom = CLng(txt委託From.Text)
                gPara基本(C_委託).lngTo = CLng(txt委託From.Text)
            End If

        End If

        '移動先店舗
        If gudt項目Data(C_移動先店舗).mintFlag = 1 Then
            ' The full-range rule applies with 0 to 99999, and only gPara基本 is updated.
            If gudt項目Data(C_移動先店舗).mintToTxtFlag = 1 Then
                If CLng(txt店舗From.Text) = 0 And CLng(txt店舗To.Text) = 99999 Then
                    gPara基本(C_移動先店舗).blnWhereFlag = False
                Else
                    gPara基本(C_移動先店舗).blnWhereFlag = True
                End If
                gPara基本(C_移動先店舗).lngFrom = CLng(txt店舗From.Text)
                gPara基本(C_移動先店舗).lngTo = CLng(txt店舗To.Text)
            Else
                gPara基本(C_移動先店舗).blnWhereFlag = True
                gPara基本(C_移動先店舗).lngFrom = CLng(txt店舗From.Text)
                gPara基本(C_移動先店舗).lngTo = CLng(txt店舗From.Text)
            End If

        End If
        '年月

        If gudt項目Data(C_年月).mintFlag = 1 Then
            ' Year-month is handled like the dates above: slashes are removed, text yyyy/MM
            ' becomes the six digits yyyyMM, and the condition is always on. Only gPara基本 is
            ' updated.
            If gudt項目Data(C_年月).mintToTxtFlag = 1 Then
                gPara基本(C_年月).blnWhereFlag = True
                gPara基本(C_年月).lngFrom = Replace(txt年月From.Text, "/", "")
                gPara基本(C_年月).lngTo = Replace(txt年月To.Text, "/", "")
            Else
                gPara基本(C_年月).blnWhereFlag = True
                gPara基本(C_年月).lngFrom = Replace(txt年月From.Text, "/", "")
                gPara基本(C_年月).lngTo = Replace(txt年月From.Text, "/", "")
            End If

        End If
        '伝票日付

        If gudt項目Data(C_伝票日付).mintFlag = 1 Then
            ' Same handling as the first date, but only gPara基本 is updated. With a single box, the
            ' condition matches exactly that day.
            If gudt項目Data(C_伝票日付).mintToTxtFlag = 1 Then
                gPara基本(C_伝票日付).blnWhereFlag = True
                gPara基本(C_伝票日付).lngFrom = Replace(txt伝票日付From.Text, "/", "")
                gPara基本(C_伝票日付).lngTo = Replace(txt伝票日付To.Text, "/", "")
            Else
                gPara基本(C_伝票日付).blnWhereFlag = True
                gPara基本(C_伝票日付).lngFrom = Replace(txt伝票日付From.Text, "/", "")
                gPara基本(C_伝票日付).lngTo = Replace(txt伝票日付From.Text, "/", "")
            End If

        End If
        '入荷日付

        If gudt項目Data(C_入荷日付).mintFlag = 1 Then
            ' Same slash-removal rule as the other dates, written only to gPara基本, with no
            ' full-range test.
            If gudt項目Data(C_入荷日付).mintToTxtFlag = 1 Then
                gPara基本(C_入荷日付).blnWhereFlag = True
                gPara基本(C_入荷日付).lngFrom = Replace(txt入荷日付From.Text, "/", "")
                gPara基本(C_入荷日付).lngTo = Replace(txt入荷日付To.Text, "/", "")
            Else
                gPara基本(C_入荷日付).blnWhereFlag = True
                gPara基本(C_入荷日付).lngFrom = Replace(txt入荷日付From.Text, "/", "")
                gPara基本(C_入荷日付).lngTo = Replace(txt入荷日付From.Text, "/", "")
            End If

        End If
        '発注日付

        If gudt項目Data(C_発注日付).mintFlag = 1 Then
            ' Same rule again: yyyy/MM/dd text becomes yyyyMMdd, written only to gPara基本.
            If gudt項目Data(C_発注日付).mintToTxtFlag = 1 Then
                gPara基本(C_発注日付).blnWhereFlag = True
                gPara基本(C_発注日付).lngFrom = Replace(txt発注日付From.Text, "/", "")
                gPara基本(C_発注日付).lngTo = Replace(txt発注日付To.Text, "/", "")
            Else
                gPara基本(C_発注日付).blnWhereFlag = True
                gPara基本(C_発注日付).lngFrom = Replace(txt発注日付From.Text, "/", "")
                gPara基本(C_発注日付).lngTo = Replace(txt発注日付From.Text, "/", "")
            End If

        End If
        'ダミー1

        If gudt項目Data(C_ダミー1).mintFlag = 1 Then
            ' These last three numeric items have no full-range test. When active, they always
            ' switch a condition on, and in range mode both boxes must hold numbers for CLng to
            ' succeed.
            If gudt項目Data(C_ダミー1).mintToTxtFlag = 1 Then
                gPara基本(C_ダミー1).blnWhereFlag = True
                gPara基本(C_ダミー1).lngFrom = CLng(txtダミー1From.Text)
                gPara基本(C_ダミー1).lngTo = CLng(txtダミー1To.Text)
            Else
                gPara基本(C_ダミー1).blnWhereFlag = True
                gPara基本(C_ダミー1).lngFrom = CLng(txtダミー1From.Text)
                gPara基本(C_ダミー1).lngTo = CLng(txtダミー1From.Text)
            End If

        End If
        'ダミー2

        If gudt項目Data(C_ダミー2).mintFlag = 1 Then
            ' Same as the item above: gPara基本 only, and the condition is always on. In
            ' single-value mode, both bounds come from the From box.
            If gudt項目Data(C_ダミー2).mintToTxtFlag = 1 Then
                gPara基本(C_ダミー2).blnWhereFlag = True
                gPara基本(C_ダミー2).lngFrom = CLng(txtダミー2From.Text)
                gPara基本(C_ダミー2).lngTo = CLng(txtダミー2To.Text)
            Else
                gPara基本(C_ダミー2).blnWhereFlag = True
                gPara基本(C_ダミー2).lngFrom = CLng(txtダミー2From.Text)
                gPara基本(C_ダミー2).lngTo = CLng(txtダミー2From.Text)
            End If

        End If
        'ダミー3

        If gudt項目Data(C_ダミー3).mintFlag = 1 Then
            ' Same as the two items above: it is the last block in the method, and nothing here
            ' resets entries for items that are not active.
            If gudt項目Data(C_ダミー3).mintToTxtFlag = 1 Then
                gPara基本(C_ダミー3).blnWhereFlag = True
                gPara基本(C_ダミー3).lngFrom = CLng(txtダミー3From.Text)
                gPara基本(C_ダミー3).lngTo = CLng(txtダミー3To.Text)
            Else
                gPara基本(C_ダミー3).blnWhereFlag = True
                gPara基本(C_ダミー3).lngFrom = CLng(txtダミー3From.Text)
                gPara基本(C_ダミー3).lngTo = CLng(txtダミー3From.Text)
            End If

        End If

    End Sub

End Class
