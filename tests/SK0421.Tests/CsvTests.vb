''' <summary>F8: the search behind the output keys and the CSV file. Each test puts its own company-1
''' transfers in a slip range of its own and deletes them afterwards.</summary>
<Collection("program")>
Public Class CsvTests
    Implements IDisposable

    ''' <summary>
    ''' A directory of its own for each test instance, so runs never share output files; Dispose
    ''' removes it.
    ''' </summary>
    Private ReadOnly mstrDir As String = Path.Combine(Path.GetTempPath(), "sk0421_csv_" & Guid.NewGuid.ToString("N"))

    Public Sub New()
        Directory.CreateDirectory(mstrDir)
        ' xUnit makes a new instance per test, so this delete and the one in Dispose wrap every
        ' test; rows left by an aborted run in the 880000–889999 slip range are cleared first.
        Sql("DELETE FROM IDO_T WHERE KAISYA = 1 AND DENP BETWEEN 880000 AND 889999")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Sql("DELETE FROM IDO_T WHERE KAISYA = 1 AND DENP BETWEEN 880000 AND 889999")
        Directory.Delete(mstrDir, True)
    End Sub

    ''' <summary>A transfer: store, kind, date, DELDATE, slip, JAN, department, to store, to department.</summary>
    Private Sub Row(tenpo As Integer, kubn As Integer, sdate As Integer, deldate As Integer, denp As Integer, jan As Long,
                    bumon As Integer, aten As Integer, abumon As Integer)
        ' Sql binds @p0…@p8 to the arguments by position; the other columns are fixed, with 5
        ' pieces at cost 1200 (6000 in all) and price 2980 (14900 in all), the figures every
        ' expected CSV line shows.
        Sql("INSERT INTO IDO_T (KAISYA, TENPO, KUBN, S_DATE, DELDATE, DENP, GYO, JAN, BUMON, ATEN, ABUMON, HINBAN, COLONO, COLOR, " &
            "SIZENO, SSIZE, KISETU, KOSU, DKIN, DKEI, UKIN, UKEI) VALUES (1, @p0, @p1, @p2, @p3, @p4, 1, @p5, @p6, @p7, @p8, " &
            "'WS-100', 1, 'ホワイト', 2, 'Ｍ', 1, 5, 1200, 6000, 2980, 14900)", tenpo, kubn, sdate, deldate, denp, jan, bumon, aten, abumon)
    End Sub

    ''' <summary>Types each box's value (name without "txt", value) and leaves it, as a user tabbing on.</summary>
    Private Sub Fill(f As Form, ParamArray boxes() As String)
        ' The arguments come in pairs, name then value, hence Step 2; the value is set after the
        ' focus, so leaving the box later runs its checks.
        For i = 0 To boxes.Length - 1 Step 2
            Dim box = Ctl(Of TextBox)(f, "txt" & boxes(i))
            Dim v = boxes(i + 1)
            Ui(f, Sub() box.Focus())
            Ui(f, Sub() box.Text = v)
        Next
        ' Focusing 日付From makes the last filled box lose the focus; a list that ended with 日付From
        ' itself would leave that box unchecked.
        Ui(f, Sub() Ctl(Of TextBox)(f, "txt日付From").Focus())
    End Sub

    Private Function Lines(file As String) As String()
        ' The CSV is read as Shift_JIS; it must end with CRLF, which is cut off before splitting
        ' so no empty last line appears.
        Dim text = Encoding.GetEncoding("shift_jis").GetString(IO.File.ReadAllBytes(file))
        Assert.EndsWith(vbCrLf, text)
        Return text.Substring(0, text.Length - 2).Split({vbCrLf}, StringSplitOptions.None)
    End Function

    <Fact>
    Public Sub F8WritesTheSlipsOfTheConditions()
        ' Of the four slips only 880001 and 880002 are expected in the file; 880003 and 880004,
        ' the other two kinds, are not, and 880002, with DELDATE 99999999 and JAN 0, shows エラー and
        ' no product code.
        Row(1, 2, 20250301, 0, 880001, 4901234567894, 10, 2, 10)
        Row(2, 4, 20250301, 99999999, 880002, 0, 20, 2, 30)
        Row(1, 1, 20250301, 0, 880003, 4901234567894, 10, 2, 10)
        Row(1, 3, 20250301, 0, 880004, 4901234567894, 10, 2, 10)
        ' With CSV_WRITE_Last set the last used folder is taken over the nonexistent
        ' CSV_WRITE_PATH, as asserted below; Xml下代表示 1 keeps the cost columns.
        Start("XmlCSV_WRITE_Last", "1", "XmlCSV_WRITE_PATH", "/nonexistent", "XmlCSV_WRITE_PATHLast", Path.GetTempPath().TrimEnd("/"c), "Xml下代表示", "1")
        Dim f = WaitForm(Of mFrmSK0421)()
        Fill(f, "日付From", "2025/03/01", "日付To", "2025/03/01", "伝票番号From", "880001", "伝票番号To", "880009")

        Dim fp = Press(f, 8)
        Dim file = Path.Combine(mstrDir, "out.csv")
        ' The save dialog is the first other window with a combo box; message 26 is checked while
        ' it is still open.
        WaitForm(Function(x) x IsNot f AndAlso x.Controls.OfType(Of ComboBox).Any)
        Assert.Equal(Msg(26), fp.mcntFPstrMsg)
        ' TrimEnd drops the trailing slash GetTempPath gives on Unix, so the path compares as the
        ' program stores it.
        Assert.Equal(Path.GetTempPath().TrimEnd("/"c), ModSK0421_Main.gobjCommDB.mstrCSV_Write_Path)
        Assert.Equal("移動モニター(入)_SK0421.csv", ModSK0421_Main.gobjCommDB.mstrCSV_Write_Name)
        AnswerSaveDialog(file)
        WaitStatus(fp, Msg(27))

        Assert.Equal({
            "移動モニター(入)(SK0421)",
            "店舗コード,店舗名称,区分,移動日付,,伝票番号,行,元店舗,元部門,先店舗,先部門,商品コード,商品名称／ｱｲﾃﾑ名称,品番,ｶﾗｰ,ｻｲｽﾞ,季節,数量,原単価,原価合計,売単価,売価合計,",
            "1,本店,店間移動,20250301,,880001,1,1,10,2,10,4901234567894,ワイシャツ,WS-100,ホワイト,Ｍ,春夏,5.00,1200.00,6000.00,2980.00,14900.00,",
            "2,駅前店,部門振替,20250301,エラー,880002,1,2,20,2,30,,婦人,WS-100,ホワイト,Ｍ,春夏,5.00,1200.00,6000.00,2980.00,14900.00,"
        }, Lines(file))

        Ui(f, Sub() fp.cntFkey_Down_Chk(1))
        Assert.True(Ended())
        ' Saving into mstrDir makes it the remembered last folder once the program has ended.
        Assert.Contains("<XmlCSV_WRITE_PATHLast>" & mstrDir & "</XmlCSV_WRITE_PATHLast>", IO.File.ReadAllText(SettingsFile))
    End Sub

    <Fact>
    Public Sub EachConditionNarrowsAndCostColumnsFollowTheSetting()
        ' In range on every condition: the first and the last, at the bounds; then one row out of each.
        Row(1, 2, 20250302, 0, 880101, 4901234567894, 10, 2, 10)
        Row(2, 4, 20250303, 0, 880199, 4901234567900, 20, 3, 20)
        Row(3, 2, 20250302, 0, 880102, 4901234567894, 10, 2, 10)  ' TENPO, the 移動先店舗 boxes
        Row(1, 2, 20250302, 0, 880103, 4901234567894, 10, 1, 10)  ' ATEN, the 店舗 boxes
        Row(1, 2, 20250302, 0, 880104, 4901234567894, 30, 2, 10)  ' BUMON
        Row(1, 2, 20250302, 0, 880105, 4901234567917, 10, 2, 10)  ' JAN
        Row(1, 2, 20250304, 0, 880106, 4901234567894, 10, 2, 10)  ' S_DATE
        Row(1, 2, 20250302, 0, 880200, 4901234567894, 10, 2, 10)  ' DENP
        ' Xml下代表示 0 drops 原単価 and 原価合計 from the header and from every line.
        Start("Xml下代表示", "0")
        Dim f = WaitForm(Of mFrmSK0421)()
        Fill(f, "移動先店舗From", "1", "移動先店舗To", "2", "日付From", "2025/03/02", "日付To", "2025/03/03",
             "店舗From", "2", "店舗To", "3", "部門From", "10", "部門To", "20",
             "商品From", "4901234567894", "商品To", "4901234567900", "伝票番号From", "880101", "伝票番号To", "880199")

        Dim fp = Press(f, 8)
        Dim file = Path.Combine(mstrDir, "out.csv")
        AnswerSaveDialog(file)
        WaitStatus(fp, Msg(27))
        Assert.Equal({
            "移動モニター(入)(SK0421)",
            "店舗コード,店舗名称,区分,移動日付,,伝票番号,行,元店舗,元部門,先店舗,先部門,商品コード,商品名称／ｱｲﾃﾑ名称,品番,ｶﾗｰ,ｻｲｽﾞ,季節,数量,売単価,売価合計,",
            "1,本店,店間移動,20250302,,880101,1,1,10,2,10,4901234567894,ワイシャツ,WS-100,ホワイト,Ｍ,春夏,5.00,2980.00,14900.00,",
            "2,駅前店,部門振替,20250303,,880199,1,2,20,3,20,4901234567900,ブラウス,WS-100,ホワイト,Ｍ,春夏,5.00,2980.00,14900.00,"
        }, Lines(file))
        Ui(f, Sub() fp.cntFkey_Down_Chk(1))
        Assert.True(Ended())
    End Sub

    <Fact>
    Public Sub CancelAndNoMatchWriteNoFile()
        Row(1, 2, 20250305, 0, 880301, 4901234567894, 10, 2, 10)
        ' Start applies its changes to the settings text read on its first call, so with no fields
        ' it puts back the original settings after the changes earlier tests made.
        Start()
        Dim f = WaitForm(Of mFrmSK0421)()
        Fill(f, "日付From", "2025/03/05", "日付To", "2025/03/05", "伝票番号From", "880301", "伝票番号To", "880301")
        Dim fp = Press(f, 8)
        CancelSaveDialog()
        WaitStatus(fp, Msg(21))

        Fill(f, "伝票番号From", "880302", "伝票番号To", "880302")
        ' No slip matches 880302, so message 15 opens and no save dialog follows: the one-second
        ' wait for any other window must time out, and no file is written.
        Press(f, 8)
        Assert.Equal(Msg(15), TakeMessage())
        Assert.Throws(Of TimeoutException)(Function() WaitForm(Function(x) x IsNot f, 1))
        Assert.Empty(Directory.GetFiles(mstrDir))
        Ui(f, Sub() fp.cntFkey_Down_Chk(1))
        Assert.True(Ended())
    End Sub
End Class
