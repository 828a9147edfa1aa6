''' <summary>The search conditions: checks and names, lookups, calendar, lists, F3, F13, F17.</summary>
<Collection("program")>
Public Class ConditionTests

    ''' <summary>
    ''' The program's main form for the current test, found again by Open each time, since every
    ''' test starts and ends its own run of the program.
    ''' </summary>
    Private f As mFrmSK0421

    ''' <summary>
    ''' Ctl searches the whole control tree and takes the first match, so Box("部門From") finds
    ''' txt部門From inside any panel; a wrong name throws there rather than failing later.
    ''' </summary>
    Private Function Box(name As String) As TextBox
        Return Ctl(Of TextBox)(f, "txt" & name)
    End Function

    Private Function Lbl(name As String) As String
        Return Ctl(Of Label)(f, "lbl" & name).Text
    End Function

    Private ReadOnly Property Status As String
        Get
            ' The status line is the F-key panel's message text, which the tests compare with
            ' Msg(n) read from the MSG table.
            Return Ctl(Of cntFkeyPanel.cntFkeyPanel)(f, "CntFP").mcntFPstrMsg
        End Get
    End Property

    ''' <summary>Types into a box and leaves it for the next one, as Tab does.</summary>
    Private Sub Enter(name As String, text As String, Optional nextName As String = "伝票番号From")
        ' Focus comes first so that moving it to nextName makes the program leave the box with the
        ' new text and run its leave checks; a box that is itself 伝票番号From needs another nextName,
        ' as in F3PutsEveryRowBackToItsDefault.
        Ui(f, Sub()
                  Box(name).Focus()
                  Box(name).Text = text
                  Box(nextName).Focus()
              End Sub)
    End Sub

    ''' <summary>Picks the row of the given code in the open lookup.</summary>
    Private Sub Pick(code As String)
        ' First throws when no row carries the code, so a master row missing from the list fails
        ' the test right here; the accept button of this dialog is its OK, which stores the picked
        ' code and name and closes it.
        Dim g = WaitForm(Of frmMASTER_GET.mfrmMASTER_GET)()
        Ui(g, Sub()
                  Dim lv = g.Controls.OfType(Of ListView)().First()
                  lv.Items.Cast(Of ListViewItem)().First(Function(i) i.Text = code).Selected = True
                  CType(g.AcceptButton, Button).PerformClick()
              End Sub)
    End Sub

    Private Sub Password(text As String)
        Dim p = WaitForm(Of cls共通.mFrmPassWord)()
        Ui(p, Sub()
                  p.Controls.OfType(Of TextBox)().First().Text = text
                  CType(p.AcceptButton, Button).PerformClick()
              End Sub)
    End Sub

    ''' <summary>Raises a control's event as the mouse does; posted, as it may open a dialog.</summary>
    Private Sub Raise(c As Control, method As String, e As EventArgs)
        ' The protected On… method is called by reflection on the UI thread; BeginInvoke does not
        ' wait, since a handler that opens a modal dialog would block until Pick answers it, and
        ' the sleep lets the handler start first.
        f.BeginInvoke(Sub() c.GetType.GetMethod(method, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(c, New Object() {e}))
        Thread.Sleep(300)
    End Sub

    Private Sub Open(Optional staff As String = "1")
        ' Start rewrites the settings with this staff code and runs main on its own thread;
        ' WaitForm then waits up to 20 seconds for the main form to show.
        Start("Xml担当者", staff)
        f = WaitForm(Of mFrmSK0421)()
    End Sub

    ''' <summary>
    ''' Each Enter leaves the box, so the name label and the range check are both driven by leaving,
    ''' not by typing; an unknown code such as 77 empties the label.
    ''' </summary>
    <Fact>
    Public Sub LeavingCodeBoxesShowsNamesDefaultsAndRangeErrors()
        Open()
        Enter("店舗From", "2")
        Assert.Equal("駅前店", Lbl("店舗NmFrom"))
        Enter("移動先店舗To", "3")
        Assert.Equal("郊外店", Lbl("移動先店舗NmTo"))
        Enter("部門From", "20")
        Assert.Equal("婦人", Lbl("部門NmFrom"))
        Enter("部門From", "77")
        Assert.Equal("", Lbl("部門NmFrom"))
        ' 商品 names need one store
        Enter("店舗From", "1")
        Enter("店舗To", "1")
        Enter("商品From", "4901234567894")
        Assert.Equal("ワイシャツ", Lbl("商品NmFrom"))

        ' An empty box gets its default back and keeps the focus.
        Enter("伝票番号To", "", "部門To")
        Assert.Equal("99999999", Box("伝票番号To").Text)
        Assert.Same(Box("伝票番号To"), f.ActiveControl)

        ' From > To: message 16, focus stays; F5 to F8 refuse with message 17.
        Enter("部門To", "5", "商品From")
        Assert.Equal(Msg(16), Status)
        Assert.Same(Box("部門To"), f.ActiveControl)
        For Each k In {Keys.F5, Keys.F6, Keys.F7, Keys.F8}
            Key(f, k)
            Assert.Equal(Msg(17), Status)
        Next
        ' F1 ends the program and the main thread is joined, so the next test starts a fresh run.
        Quit(f)
    End Sub

    ''' <summary>
    ''' Keys and characters go through the focused box's own message handling here, unlike Enter,
    ''' which sets Text directly.
    ''' </summary>
    <Fact>
    Public Sub ReturnCopiesFromToAndMovesOnToTheNextBox()
        Open()
        Key(f, Keys.Up)                                 ' from 日付From back to 移動先店舗From
        Key(f, Keys.Up)
        TypeText(f, "2")
        Key(f, Keys.Return)
        Assert.Equal("2", Box("移動先店舗To").Text)
        Assert.Same(Box("移動先店舗To"), f.ActiveControl)
        Assert.Equal("駅前店", Lbl("移動先店舗NmFrom"))
        TypeText(f, "3")
        ' Return on the To box moves to the next row's From, here 日付From.
        Key(f, Keys.Return)
        Assert.Same(Box("日付From"), f.ActiveControl)
        Assert.Equal("郊外店", Lbl("移動先店舗NmTo"))

        ' A To smaller than its From: message 16, and Return keeps the focus there.
        Key(f, Keys.Up)
        ' The backspace removes the "2" copied in by Return, leaving To = 1 below From = 2.
        TypeText(f, vbBack & "1")
        Assert.Equal("1", Box("移動先店舗To").Text)
        Key(f, Keys.Return)
        Assert.Equal(Msg(16), Status)
        Assert.Same(Box("移動先店舗To"), f.ActiveControl)
        Quit(f)
    End Sub

    <Fact>
    Public Sub HomeAndDoubleClickOpenTheLookupAndThePickLands()
        Open()
        ' Home on a From box opens the lookup; the picked code fills From, its name and, as
        ' asserted below, To as well.
        Ui(f, Sub() Box("部門From").Focus())
        Key(f, Keys.Home)
        Pick("20")
        Assert.Equal("20", Box("部門From").Text)
        Assert.Equal("婦人", Lbl("部門NmFrom"))
        Assert.Equal("20", Box("部門To").Text)          ' Home also copies From to To
        Ui(f, Sub()
                  Box("部門To").Focus()
                  Box("部門To").Text = ""
              End Sub)
        Key(f, Keys.Home)                               ' the emptied box is left for the lookup
        Pick("30")
        Assert.Equal("30", Box("部門To").Text)

        Ui(f, Sub() Box("移動先店舗To").Focus())
        ' A double-click on a To box opens the same lookup as Home.
        Raise(Box("移動先店舗To"), "OnDoubleClick", EventArgs.Empty)
        Pick("3")
        Assert.Equal("3", Box("移動先店舗To").Text)
        Assert.Equal("郊外店", Lbl("移動先店舗NmTo"))

        ' 商品 lists the products of the one chosen store only.
        Enter("店舗From", "2")
        Enter("店舗To", "2")
        Ui(f, Sub() Box("商品To").Focus())
        Key(f, Keys.Home)
        ' Pick fails if this code is not among the listed rows, so the pick also proves the code
        ' is in store 2's list.
        Pick("4901234567917")
        Assert.Equal("4901234567917", Box("商品To").Text)
        Assert.Equal("マグカップ", Lbl("商品NmTo"))

        ' Rows with a To box ignore a click on the caption (the code's rule).
        Raise(Ctl(Of Label)(f, "lbl店舗"), "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0))
        ' Raise has already slept; this extra wait leaves time for a dialog that would open late.
        Thread.Sleep(300)
        Assert.False(Application.OpenForms.OfType(Of frmMASTER_GET.mfrmMASTER_GET)().Any(Function(x) x.Visible))
        Quit(f)
    End Sub

    <Fact>
    Public Sub DoubleClickOnDateOpensACalendarShowingItsDaysAndThePickLands()
        Open()
        Dim cal = Ctl(Of MonthCalendar)(f, "mclMCalenderFrom")
        Ui(f, Sub() Box("日付From").Focus())
        Raise(Box("日付From"), "OnDoubleClick", EventArgs.Empty)
        Assert.True(cal.Visible)
        ' SetDate alone does not raise DateSelected, which MonthCalendar raises only for a user's
        ' selection, so the event is raised by hand with the same date.
        Ui(f, Sub() cal.SetDate(New Date(2026, 11, 3)))
        Raise(cal, "OnDateSelected", New DateRangeEventArgs(New Date(2026, 11, 3), New Date(2026, 11, 3)))
        Assert.Equal("2026/11/03", Box("日付From").Text)
        Assert.False(cal.Visible)

        ' A row without To box opens its calendar on a caption click, on the start date when From is no date.
        gudt項目Data(1).mintToTxtFlag = 0
        Ui(f, Sub()
                  Box("日付From").Focus()
                  Box("日付From").Text = ""
              End Sub)
        Raise(Ctl(Of Label)(f, "lbl日付"), "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0))
        Assert.True(cal.Visible)
        ' From is empty, so the calendar opens on today.
        Assert.Equal(Date.Today, cal.SelectionEnd)
        Quit(f)
    End Sub

    <Fact>
    Public Sub DropDownListsFillCodeAndName()
        Open()
        For Each row In {"店舗From", "移動先店舗To", "部門From"}
            Dim cbo = Ctl(Of ComboBox)(f, "cbo" & row)
            ' Opening the list widens the combo to 200 so that names can be read, and closing it
            ' narrows it back to 20; index 1, the second entry, is code 2 for stores and 20 for
            ' departments.
            Raise(cbo, "OnDropDown", EventArgs.Empty)
            Assert.Equal(200, cbo.Width)
            Ui(f, Sub() cbo.SelectedIndex = 1)
            Raise(cbo, "OnSelectionChangeCommitted", EventArgs.Empty)
            Raise(cbo, "OnDropDownClosed", EventArgs.Empty)
            Assert.Equal(20, cbo.Width)
            Assert.Equal(If(row.StartsWith("部門"), "20", "2"), Box(row).Text)
            Assert.Equal(If(row.StartsWith("部門"), "婦人", "駅前店"), Lbl(row.Replace("From", "NmFrom").Replace("To", "NmTo")))
        Next
        Quit(f)
    End Sub

    <Fact>
    Public Sub EnterCopiesFromToTo()
        Open()
        Ui(f, Sub()
                  Box("部門From").Focus()
                  Box("部門From").Text = "30"
              End Sub)
        Key(f, Keys.Enter)
        Assert.Equal("30", Box("部門To").Text)
        Ui(f, Sub()
                  Box("日付From").Focus()
                  Box("日付From").Text = "20261201"
              End Sub)
        ' A date typed as 20261201 reaches To formatted, as 2026/12/01.
        Key(f, Keys.Enter)
        Assert.Equal("2026/12/01", Box("日付To").Text)
        gudt項目Data(24).mintCopyFlag = 1               ' 年月, a month row (off in this screen)
        gudt項目Data(24).mintToTxtFlag = 1
        Ui(f, Sub() Box("年月From").Text = "2026/11")
        ' The 年月 box is not shown in this screen and cannot take the focus, so Key, which acts on
        ' the focused box, cannot reach it; the key event is raised on the box itself.
        Raise(Box("年月From"), "OnKeyDown", New KeyEventArgs(Keys.Enter))
        Assert.Equal("2026/11", Box("年月To").Text)
        Quit(f)
    End Sub

    <Fact>
    Public Sub HintsFollowTheFocusAndArrowAndPageKeysMoveIt()
        Open()
        Ui(f, Sub() Box("店舗From").Focus())
        Assert.Equal("店舗コードを入力して下さい。Home：店舗検索", Lbl("Memo1"))
        Key(f, Keys.Down)
        Assert.Same(Box("店舗To"), f.ActiveControl)
        Key(f, Keys.Down)
        Assert.Same(Box("部門From"), f.ActiveControl)
        Assert.Equal("部門コードを入力して下さい。Home：部門検索", Lbl("Memo1"))
        Key(f, Keys.Up)
        Assert.Same(Box("店舗To"), f.ActiveControl)
        ' PageUp and PageDown jump to 移動先店舗From and 伝票番号To, wherever the focus was.
        Key(f, Keys.PageUp)
        Assert.Same(Box("移動先店舗From"), f.ActiveControl)
        Key(f, Keys.PageDown)
        Assert.Same(Box("伝票番号To"), f.ActiveControl)
        Quit(f)
    End Sub

    <Fact>
    Public Sub F3PutsEveryRowBackToItsDefault()
        Open()
        Enter("店舗From", "2")
        Enter("部門To", "30")
        Enter("移動先店舗To", "3")
        Enter("日付From", "2026/01/05")
        Enter("伝票番号From", "1001", "商品From")
        gintSTART_Time = 93015                          ' started at 09:30:15
        ' The start time is held as hhmmss, so 93015 gives "09:30" in the time box after F3.
        Key(f, Keys.F3)
        Assert.Equal("09:30", Box("時間From").Text)
        ' Today as a yyyyMMdd number put through "0000/00/00", e.g. 20261201 → "2026/12/01", the
        ' form the date boxes show.
        Dim today = Format(CInt(Date.Today.ToString("yyyyMMdd")), "0000/00/00")
        Assert.Equal({"0", "0", "99999", "9999", today, today, "0", "", ""},
                     {Box("店舗From").Text, Box("移動先店舗From").Text, Box("移動先店舗To").Text, Box("部門To").Text, Box("日付From").Text,
                      Box("日付To").Text, Box("伝票番号From").Text, Lbl("店舗NmFrom"), Lbl("部門NmTo")})
        Assert.Same(Box("日付From"), f.ActiveControl)
        Quit(f)
    End Sub

    <Fact>
    Public Sub F13ChangesTheStaffAfterThePassword()
        Open()
        Dim hp = Ctl(Of cntHaedPanel.cntHeadPanel)(f, "CntHP")
        Ui(f, Sub() Box("部門From").Focus())
        ' The F13 key is the panel button whose Tag is 13.
        Dim key13 = Ctl(Of cntFkeyPanel.cntFkeyPanel)(f, "CntFP").Controls.OfType(Of Button)().First(Function(b) CInt(b.Tag) = 13)
        ' Focus, then click, as a mouse does; posted because the key opens the lookup and then the
        ' password dialog, both modal.
        f.BeginInvoke(Sub()
                          key13.Focus()                   ' a click on the key, as the mouse does
                          key13.PerformClick()
                      End Sub)
        Pick("2")
        ' A wrong password gives message 31 and, as the next Pick shows, the lookup opens again
        ' for a new try.
        Password("1")
        Assert.Equal(Msg(31), TakeMessage())
        Pick("2")                                       ' the lookup again
        Password("1111")
        Thread.Sleep(300)
        ' The header keeps the staff code padded to five digits: 2 → "00002".
        Assert.Equal("00002", hp.mcntHP_NAME(8))
        Assert.Equal(Sql("SELECT NM FROM TANTO WHERE KAISYA = 1 AND CD = 2"), hp.mcntHP_NAME(9))
        Enter("店舗From", "0")                          ' the staff code lands in no box
        Assert.Equal("", Lbl("店舗NmFrom"))
        Assert.Equal("0", Box("部門From").Text)
        Quit(f)
        ' After the program ends, the settings file holds the new staff code, so the next start
        ' uses it.
        Assert.Contains("<Xml担当者>00002</Xml担当者>", IO.File.ReadAllText(SettingsFile))
    End Sub

    <Fact>
    Public Sub F17OpensTheSettingsOnlyWithTheSupervisorPassword()
        Open()
        Key(f, Keys.F17)
        ' With the wrong supervisor password the program shows its message and no settings form
        ' opens.
        Password("1")
        Assert.Equal("パスワードが違います。処理を終了します。", TakeMessage())
        Thread.Sleep(300)
        Assert.False(Application.OpenForms.OfType(Of FrmSK0421_設定)().Any())

        Key(f, Keys.F17)
        Password("1234")
        Dim s = WaitForm(Of FrmSK0421_設定)()
        Assert.True(s.Enabled)
        ' F1 on the settings form's own key panel closes it and leaves the main form running.
        Ui(s, Sub() Ctl(Of cntFkeyPanel86.cntFkeyPanel86)(s, "CntFP").cntFkey_Down_Chk(1))
        Thread.Sleep(300)
        Assert.False(Application.OpenForms.OfType(Of FrmSK0421_設定)().Any())
        Quit(f)
    End Sub
End Class
