''' <summary>
''' 移動モニター(入) 帳票
''' ページヘッダー：タイトル、印刷日時、担当者、文書管理連番、抽出条件、項目名（ＣＳＶと同じ）
''' 明細　　　　　：gDBTableM の１行ごとに１行（ＣＳＶと同じ項目）
''' </summary>
''' <remarks>ページ番号 "n / N" は ActiveReport が各ページに付ける。</remarks>
Public Class RptSK0421_Out
    Inherits DataDynamics.ActiveReports.ActiveReport

    Private Const mintFontSize As Integer = 7          '明細・項目名の文字サイズ(pt)
    ''' <summary>
    ''' Width of one half-width character in hundredths of an inch, taken as half the point size: 7
    ''' / 2 = 3.5 pt, and 3.5 / 72 * 100 ≈ 4.86. The literal 7 matches mintFontSize, so the two must
    ''' change together.
    ''' </summary>
    Private Const msngUnit As Single = 7.0F / 2.0F / 72.0F * 100.0F   '半角１文字の幅(1/100inch)

    '項目名(ＣＳＶのタイトル行と同じ)、幅(半角文字数)、右寄せ
    Private mstrColNm As New List(Of String)
    ''' <summary>
    ''' These three lists run in parallel and share one index per column. subCol is the only method
    ''' that appends to them.
    ''' </summary>
    Private mintColWidth As New List(Of Integer)
    Private mblnColRight As New List(Of Boolean)

    '----------------------------------------------------------------------
    '　機能：帳票の行を作成する
    '----------------------------------------------------------------------
    Protected Overrides Sub ReportStart()

        Dim drwROW_M As DataRow
        Dim lstValue As List(Of String)

        ' Both the header and every detail row read the column lists, so those lists must be
        ' filled first.
        subColumn_Set()
        subHeader_Set()

        ' For each row, lstValue needs exactly one value per column, in the order subColumn_Set
        ' declares them. That includes the cost pair, which appears only when 下代表示 is on.
        ' subColumns_Add reads lstValue(i) for every column, so a missing value throws.
        For Each drwROW_M In gDBTableM.Rows
            lstValue = New List(Of String)

            lstValue.Add(drwROW_M("TENPO").ToString)
            ' When the store code is not in gdtbTenpo, fncName_Find returns the text of message
            ' 87.
            lstValue.Add(fncName_Find(gdtbTenpo, CInt(drwROW_M("TENPO"))))

            ' KUBN 2 and 4 get a label. Any other value leaves the column blank.
            If CInt(drwROW_M("KUBN")) = 2 Then
                lstValue.Add("店間移動")
            ElseIf CInt(drwROW_M("KUBN")) = 4 Then
                lstValue.Add("部門振替")
            Else
                lstValue.Add("")
            End If

            ' The integer is formatted digit by digit, so 12345678 becomes "1234/56/78".
            lstValue.Add(Format(CInt(drwROW_M("S_DATE")), "0000/00/00"))

            ' A DELDATE of 99999999 fills the unnamed error column.
            If CInt(drwROW_M("DELDATE")) = 99999999 Then
                lstValue.Add("エラー")
            Else
                lstValue.Add("")
            End If

            lstValue.Add(drwROW_M("DENP").ToString)
            lstValue.Add(drwROW_M("GYO").ToString)
            ' TENPO is written a second time, as the 元店舗 column.
            lstValue.Add(drwROW_M("TENPO").ToString)
            lstValue.Add(drwROW_M("BUMON").ToString)
            lstValue.Add(drwROW_M("ATEN").ToString)
            lstValue.Add(drwROW_M("ABUMON").ToString)

            ' JAN 0 は商品コード空欄、名称は元部門の名称（ＣＳＶと同じ）
            If CLng(drwROW_M("JAN")) = 0 Then
                lstValue.Add("")
                lstValue.Add(fncName_Find(gdtbBumon, CInt(drwROW_M("BUMON"))))
            Else
                lstValue.Add(drwROW_M("JAN").ToString)
                With gobjSyohn
                    ' The product lookup reads one key record. ReDim rebuilds it with company,
                    ' store and JAN before fnc商品_get runs.
                    ReDim .mudtSYOHN(0)
                    With .mudtSYOHN(0)
                        .mintKAISYA = gintIni会社
                        .mintTENPO = CInt(drwROW_M("TENPO"))
                        .mlngCD = CLng(drwROW_M("JAN"))
                    End With
                    If .fnc商品_get() = True Then
                        lstValue.Add(.mudtSYOHN(0).mstrNM)      '商品名称
                    Else
                        lstValue.Add(fncMsg87())
                    End If
                End With
            End If

            lstValue.Add(drwROW_M("HINBAN").ToString)
            ' A selector of 0 looks up the name by number. Any other value prints the row's own
            ' text column.
            If gintColor_Select = 0 Then
                lstValue.Add(gfncその他名取得(8, CLng(drwROW_M("COLONO"))))
            Else
                lstValue.Add(drwROW_M("COLOR").ToString)
            End If
            If gintSize_Select = 0 Then
                lstValue.Add(gfncその他名取得(6, CLng(drwROW_M("SIZENO"))))
            Else
                lstValue.Add(drwROW_M("SSIZE").ToString)
            End If
            lstValue.Add(gfncその他名取得(3, CLng(drwROW_M("KISETU"))))

            ' "#,##0.##" adds thousands separators and drops trailing zero decimals, so 1234.5
            ' becomes "1,234.5" and 0 becomes "0".
            lstValue.Add(Format(drwROW_M("KOSU"), "#,##0.##"))
            ' 原価はＣＳＶと同じく下代表示のときのみ
            If gintIni下代表示 <> 0 Then
                lstValue.Add(Format(drwROW_M("DKIN"), "#,##0.##"))
                lstValue.Add(Format(drwROW_M("DKEI"), "#,##0.##"))
            End If
            lstValue.Add(Format(drwROW_M("UKIN"), "#,##0.##"))
            lstValue.Add(Format(drwROW_M("UKEI"), "#,##0.##"))

            ' The detail line uses the same font size as the column-name row, so msngUnit
            ' positions line up.
            subColumns_Add(AddDetail(mintFontSize), lstValue)
        Next

    End Sub

    '----------------------------------------------------------------------
    '　機能：項目名・幅・寄せ（ＣＳＶ fncCSV_Write_Title と同じ順・名称）
    '----------------------------------------------------------------------
    Private Sub subColumn_Set()
        ' The lists are cleared first so that running the report again does not append a second
        ' set of columns.
        mstrColNm.Clear()
        mintColWidth.Clear()
        mblnColRight.Clear()
        subCol("店舗コード", 10, True)
        subCol("店舗名称", 13, False)
        subCol("区分", 8, False)
        subCol("移動日付", 11, False)
        ' Width 6 fits "エラー", which is three full-width characters counted as 2 each.
        subCol("", 6, False)                 'エラー
        subCol("伝票番号", 8, True)
        subCol("行", 4, True)
        subCol("元店舗", 6, True)
        subCol("元部門", 6, True)
        subCol("先店舗", 6, True)
        subCol("先部門", 6, True)
        subCol("商品コード", 14, True)
        subCol("商品名称／ｱｲﾃﾑ名称", 20, False)
        subCol("品番", 11, False)
        subCol("ｶﾗｰ", 10, False)
        subCol("ｻｲｽﾞ", 8, False)
        subCol("季節", 8, False)
        subCol("数量", 7, True)
        ' This must test the same flag as ReportStart, or the values shift against their columns.
        If gintIni下代表示 <> 0 Then
            subCol("原単価", 9, True)
            subCol("原価合計", 11, True)
        End If
        subCol("売単価", 9, True)
        subCol("売価合計", 11, True)
    End Sub

    Private Sub subCol(ByVal strNm As String, ByVal intWidth As Integer, ByVal blnRight As Boolean)
        mstrColNm.Add(strNm)
        mintColWidth.Add(intWidth)
        mblnColRight.Add(blnRight)
    End Sub

    '----------------------------------------------------------------------
    '　機能：ページヘッダー（タイトル、印刷日時、担当者、文書管理連番、抽出条件、項目名）
    '----------------------------------------------------------------------
    Private Sub subHeader_Set()

        Dim intK As Integer
        Dim intCnt As Integer
        Dim strNm As String
        Dim rptLine As DataDynamics.ActiveReports.ReportLine = Nothing

        ' Each AddPageHeader call adds one header line at the given point size and returns it for
        ' further Add calls.
        AddPageHeader(12).Add(Margin, gHeaderTitle)

        With gobjCommDB
            AddPageHeader(9).Add(Margin, "印刷日時 : " & Format(.mintSYSDATE, "0000/00/00") & " " & Format(.mintSYSDATE_Time, "00:00:00")) _
                            .Add(Margin + 300, "担当者 : " & Format(glngIni担当者, "####0")) _
                            .Add(Margin + 500, "文書管理連番 : " & Format(.mintPrintSEQ_999, "00000000"))
        End With

        ' 抽出条件：有効な条件を３つずつ１行に
        For intK = 1 To 30
            If gPara基本(intK).blnWhereFlag Then
                ' The label is read by reflection from the field named mstrHeaderNm plus intK on
                ' element 1. Every flagged intK needs that field.
                strNm = CStr(GetType(帳票ヘッダー項目).GetField("mstrHeaderNm" & intK).GetValue(gudt帳票ヘッダー項目Data(1)))
                ' Every third condition starts a new line. The column is intCnt Mod 3, at offsets
                ' 0, 350 and 700, so the fourth condition (intCnt 3) starts a line at Margin.
                If intCnt Mod 3 = 0 Then rptLine = AddPageHeader(9)
                rptLine.Add(Margin + (intCnt Mod 3) * 350, strNm & " : " & gPara基本(intK).lngFrom & " ～ " & gPara基本(intK).lngTo)
                intCnt = intCnt + 1
            End If
        Next

        ' A line with nothing added acts as vertical spacing before the column names.
        AddPageHeader(6)
        rptLine = AddPageHeader(mintFontSize)
        rptLine.Rule = True
        ' Column names go through the same layout as detail values, so headings truncate and align
        ' the same way.
        subColumns_Add(rptLine, mstrColNm)

    End Sub

    '----------------------------------------------------------------------
    '　機能：項目の並びに値を置く（幅で切り詰め、右寄せ項目は右端に）
    '----------------------------------------------------------------------
    Private Sub subColumns_Add(ByVal rptLine As DataDynamics.ActiveReports.ReportLine, ByVal lstValue As List(Of String))

        Dim i As Integer
        Dim sngX As Single = Margin

        For i = 0 To mstrColNm.Count - 1
            If mblnColRight(i) Then
                ' For right-aligned columns, x is the column's right edge and the third argument
                ' requests right alignment.
                rptLine.Add(sngX + mintColWidth(i) * msngUnit, fncLeftB(lstValue(i), mintColWidth(i)), True)
            Else
                rptLine.Add(sngX, fncLeftB(lstValue(i), mintColWidth(i)))
            End If
            ' Each column takes its width plus one character of gap. A width of 10 advances 11 *
            ' 4.86 ≈ 53.5.
            sngX = sngX + (mintColWidth(i) + 1) * msngUnit
        Next

    End Sub

    '----------------------------------------------------------------------
    '　機能：半角換算の幅で文字列を切り詰める（全角は２）
    '----------------------------------------------------------------------
    Private Function fncLeftB(ByVal strValue As String, ByVal intWidth As Integer) As String

        Dim intLen As Integer = 0
        Dim i As Integer

        For i = 0 To strValue.Length - 1
            ' ASCII below &H80 and half-width katakana (FF61–FF9F) count 1. Every other character
            ' counts 2.
            If AscW(strValue.Chars(i)) < &H80 OrElse (AscW(strValue.Chars(i)) >= &HFF61 AndAlso AscW(strValue.Chars(i)) <= &HFF9F) Then
                intLen = intLen + 1
            Else
                intLen = intLen + 2
            End If
            ' Returns the text before the character that overflows. With width 4, "店舗AB" counts 2,
            ' 4, then 5, so it returns "店舗". An empty string returns unchanged.
            If intLen > intWidth Then Return strValue.Substring(0, i)
        Next
        Return strValue

    End Function

    '----------------------------------------------------------------------
    '　機能：マスタ(gdtbTenpo / gdtbBumon)の名称。無い時はメッセージ87（ＣＳＶと同じ）
    '----------------------------------------------------------------------
    Private Function fncName_Find(ByVal dtbMaster As DataTable, ByVal intCd As Integer) As String

        Dim drwROW As DataRow

        ' Rows.Find needs the table's primary key, which subGetTenpoNM and subGetBumonNM set on
        ' the CD column.
        drwROW = dtbMaster.Rows.Find(New Object() {intCd})
        If drwROW Is Nothing Then
            Return fncMsg87()
        End If
        Return drwROW("NM").ToString

    End Function

    Private Function fncMsg87() As String
        ' Returns the message text, or an empty string when the message cannot be read.
        If gobjCommDB.FncGET_MSG(87, 87) Then
            Return gobjCommDB.mstrMsg_1
        End If
        Return ""
    End Function

End Class
