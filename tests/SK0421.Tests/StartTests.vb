''' <summary>
''' Tests of the program's start. Each test calls Start with one settings key and value, then checks
''' the screen or the message that follows. A good start shows the search screen with its header
''' filled from the settings and the TANTO table, and Quit writes the staff code back. Unreadable
''' settings or an unreachable database show a message and end the program.
''' </summary>
<Collection("program")>
Public Class StartTests

    <Fact>
    Public Sub StartShowsSearchScreenAndF1SavesStaff()
        Start("Xml担当者", "2")
        Dim f = WaitForm(Of mFrmSK0421)()
        Dim hp = Ctl(Of cntHaedPanel.cntHeadPanel)(f, "CntHP")
        Dim staff = Sql("SELECT NM FROM TANTO WHERE KAISYA = 1 AND CD = 2")
        ' Staff code 2 from the settings shows as five digits, "00002".
        Assert.Equal("00002", hp.mcntHP_NAME(8))
        Assert.Equal(staff, hp.mcntHP_NAME(9))
        Assert.Equal("移動モニター(入)", hp.mcntHP_NAME(0))
        For Each row In {"移動先店舗", "日付", "店舗", "部門", "商品", "伝票番号"}
            Assert.True(Ctl(Of Label)(f, "lbl" & row).Visible, row)
            Assert.True(Ctl(Of TextBox)(f, "txt" & row & "From").Visible, row)
        Next
        Assert.False(Ctl(Of Label)(f, "lbl時間").Visible)

        Quit(f)
        ' The settings file is read only after Quit, and holds the staff code in the same
        ' five-digit form.
        Assert.Contains("<Xml担当者>00002</Xml担当者>", File.ReadAllText(SettingsFile))
    End Sub

    <Fact>
    Public Sub UnreadableSettingsEndTheStart()
        Start("Xml会社", "<")
        Assert.Equal("プログラム開始できませんでした。強制終了いたします。", TakeMessage())
        Assert.True(Ended())
    End Sub

    <Fact>
    Public Sub UnreachableDatabaseEndsTheStart()
        ' Port 1 on the local host leaves nothing to connect to, and Timeout=3 keeps the failed
        ' connection short.
        Start("Xmlオラクル", "Host=127.0.0.1;Port=1;Database=sk0421;Username=sk0421;Password=sk0421;Timeout=3")
        Assert.Equal("データベースに接続できませんでした。強制終了いたします。", TakeMessage())
        Assert.True(Ended())
    End Sub
End Class
