''' <summary>F5, F6 and F7: the report RptSK0421_Out in the preview, on the printer (CUPS's PDF printer, whose
''' pages land in ~/PDF) and in a PDF file. The sample transfers of today's date (the screen's default) serve.</summary>
<Collection("program")>
Public Class ReportTests

    Private ReadOnly mstrPrinted As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")

    ''' <summary>The text of a PDF (pdftotext).</summary>
    Private Function PdfText(file As String) As String
        Dim psi As New ProcessStartInfo("pdftotext", "-layout """ & file & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True, .StandardOutputEncoding = Text.Encoding.UTF8}
        Using p = Process.Start(psi)
            Dim text = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            Return text
        End Using
    End Function

    ''' <summary>The text of the printout that lands in ~/PDF after the given time, waited for. (Mono prints through
    ''' cairo and cups-pdf; some glyphs of a printout come out without their text, so rows are checked by words.)</summary>
    Private Function Printed(after As DateTime) As String
        Dim limit = DateTime.Now.AddSeconds(30)
        Do While DateTime.Now < limit
            Dim file = New DirectoryInfo(mstrPrinted).GetFiles("*.pdf").Where(Function(x) x.LastWriteTime >= after AndAlso x.Length > 0).FirstOrDefault()
            If file IsNot Nothing Then
                Threading.Thread.Sleep(500)
                Return PdfText(file.FullName)
            End If
            Threading.Thread.Sleep(250)
        Loop
        Throw New TimeoutException("nothing printed")
    End Function

    Private Function PageText(v As DataDynamics.ActiveReports.Viewer.Viewer) As String
        Return String.Join(" ", v.Document.Pages(0).Items.Where(Function(i) i.Text IsNot Nothing).Select(Function(i) i.Text))
    End Function

    <Fact>
    Public Sub F5PreviewsTheReportF1ClosesF9Prints()
        Start()
        Dim f = WaitForm(Of mFrmSK0421)()
        Press(f, 5)
        Dim p = WaitForm(Of mFrmRptPrint)()
        Dim v = Ctl(Of DataDynamics.ActiveReports.Viewer.Viewer)(p, "Viewer1")
        Dim limit = DateTime.Now.AddSeconds(10)
        Do While (v.Document Is Nothing OrElse v.Document.Pages.Count = 0) AndAlso DateTime.Now < limit
            Threading.Thread.Sleep(100)
        Loop
        Dim text = PageText(v)
        Assert.Contains("移動モニター(入)", text)
        Assert.Contains("文書管理連番 : " & CLng(Sql("SELECT last_value FROM PRINT_SEQ")).ToString("00000000"), text)
        Assert.Contains("日付 : " & Now.ToString("yyyyMMdd") & " ～ " & Now.ToString("yyyyMMdd"), text)
        Assert.Contains("9001", text)               'a kind 2 transfer of today
        Assert.Contains("ワイシャツ", text)
        Assert.DoesNotContain("9003", text)         'kind 1 is not printed
        Assert.Contains("1 / 1", text)

        Key(p, Keys.F1)
        Assert.False(p.Visible)

        Press(f, 5)
        p = WaitForm(Of mFrmRptPrint)()
        v = Ctl(Of DataDynamics.ActiveReports.Viewer.Viewer)(p, "Viewer1")
        Dim since = DateTime.Now
        Key(p, Keys.F9)
        AnswerPrintDialog()
        Assert.Matches("郊外店 +店間移動", Printed(since))
        Assert.False(p.Visible)
        Quit(f)
    End Sub

    <Fact>
    Public Sub F5WithNothingFoundShowsMessage15AndNoPreview()
        Start()
        Dim f = WaitForm(Of mFrmSK0421)()
        For Each box In {"txt日付From", "txt日付To"}
            Dim t = Ctl(Of TextBox)(f, box)
            Ui(f, Sub() t.Focus())
            Ui(f, Sub() t.Text = "2020/01/01")
        Next
        Ui(f, Sub() Ctl(Of TextBox)(f, "txt日付From").Focus())
        Press(f, 5)
        Assert.Equal(CStr(Sql("SELECT MSG FROM MSG WHERE NO = 15")), TakeMessage())
        Threading.Thread.Sleep(500)
        Assert.False(Application.OpenForms.OfType(Of mFrmRptPrint).Any(Function(x) x.Visible))
        Quit(f)
    End Sub

    ''' <summary>After an output the report window is gone and the main form's box has the focus again.</summary>
    Private Sub AssertBackOnTheMainForm(f As Form)
        Assert.False(Application.OpenForms.OfType(Of mFrmRptPrint).Any(Function(x) x.Visible))
        Dim blnFocused As Boolean
        Ui(f, Sub() blnFocused = f.ActiveControl.Focused)
        Assert.True(blnFocused)
    End Sub

    <Fact>
    Public Sub F6PrintsOnThePrinterOfTheSettingsThenMessage25()
        Start("Xmlプリンター", "PDF")
        Dim f = WaitForm(Of mFrmSK0421)()
        For i = 1 To 2                              ' twice in a row, the second from 移動先店舗To
            If i = 2 Then Key(f, Keys.Up)           ' from 日付From back, as the keys go
            Dim since = DateTime.Now
            Dim fp = Press(f, 6)
            WaitStatus(fp, Msg(25))
            Dim text = Printed(since)
            Assert.Matches("駅前店 +部門振替", text)
            Assert.Matches("郊外店 +店間移動", text)
            AssertBackOnTheMainForm(f)
            ' Once the main form has handled what is pending, the box left no LostFocus behind to clear the message.
            Ui(f, Sub() Application.DoEvents())
            Assert.Equal(Msg(25), fp.mcntFPstrMsg)
            Assert.Equal(If(i = 2, "txt移動先店舗To", "txt日付From"), f.ActiveControl.Name)
            Ui(f, Sub() fp.mcntFPstrMsg = "")
        Next
        Quit(f)
    End Sub

    <Fact>
    Public Sub F6WithPrinterNONGoesThroughThePrintDialog()
        Start("Xmlプリンター", "NON")
        Dim f = WaitForm(Of mFrmSK0421)()
        Dim since = DateTime.Now
        Dim fp = Press(f, 6)
        AnswerPrintDialog()
        WaitStatus(fp, Msg(25))
        Assert.Matches("郊外店 +店間移動", Printed(since))
        Quit(f)
    End Sub

    <Fact>
    Public Sub F7WritesTheReportToThePdfChosenCancelOrAWrongNameWriteNone()
        Dim dir = Path.Combine(Path.GetTempPath(), "sk0421_pdf_" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(dir)
        Try
            Start("XmlPDF_PATH", dir)
            Dim f = WaitForm(Of mFrmSK0421)()
            Dim file = Path.Combine(dir, "out.PDF")

            Dim fp = Press(f, 7)
            Dim dlg = WaitForm(Function(x) x IsNot f AndAlso x.Controls.OfType(Of ComboBox).Any(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown))
            Assert.Equal("移動モニター(入)_SK0421.PDF", dlg.Controls.OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text)
            Assert.Equal(CStr(Sql("SELECT MSG FROM MSG WHERE NO = 28")), fp.mcntFPstrMsg)
            AnswerSaveDialog(file)
            WaitStatus(fp, Msg(29))
            Dim limit = DateTime.Now.AddSeconds(10)
            Do While Not IO.File.Exists(file) AndAlso DateTime.Now < limit
                Threading.Thread.Sleep(100)
            Loop
            Threading.Thread.Sleep(500)
            Dim text = PdfText(file)
            Assert.Contains("移動モニター(入)", text)
            Assert.Matches("9001 +1 +1 +10 +3 +10 4901234567894 ワイシャツ", text)
            Assert.Matches("3001 +2 +3 +10 +1 +10 4901234567894 ワイシャツ", text)
            Assert.DoesNotContain("9003", text)
            AssertBackOnTheMainForm(f)
            IO.File.Delete(file)

            Press(f, 7)
            CancelSaveDialog()
            WaitStatus(fp, Msg(21))
            Press(f, 7)
            AnswerSaveDialog(Path.Combine(dir, "out.txt"))
            WaitStatus(fp, Msg(23))
            Assert.Empty(Directory.GetFiles(dir))
            Quit(f)
        Finally
            Directory.Delete(dir, True)
        End Try
    End Sub
End Class
