''' <summary>
''' Starts SK0421 the way a user does (ModSK0421_Main.main on its own STA thread) and drives its
''' windows from the test thread.
''' </summary>
Public Module Harness
    Public ReadOnly Dir As String = AppDomain.CurrentDomain.BaseDirectory
    Public ReadOnly SettingsFile As String = Path.Combine(Dir, "INI", "初期設定.xml")
    ''' <summary>The database the settings file names.</summary>
    Public ReadOnly Cnn As String = Text.RegularExpressions.Regex.Match(File.ReadAllText(SettingsFile), "<Xmlオラクル>([^<]*)<").Groups(1).Value
    Private mstrSettings As String
    Public MainThread As Thread

    ''' <summary>Writes the settings file with the given fields changed, then starts main.</summary>
    Public Sub Start(ParamArray fields() As String)
        If mstrSettings Is Nothing Then mstrSettings = File.ReadAllText(SettingsFile)
        Dim s = mstrSettings
        For i = 0 To fields.Length - 1 Step 2
            s = Text.RegularExpressions.Regex.Replace(s, "<" & fields(i) & ">[^<]*<", "<" & fields(i) & ">" & fields(i + 1) & "<")
        Next
        File.WriteAllText(SettingsFile, s)
        ' main releases its globals when it ends; a new start in the same process gets fresh ones.
        ' The master tables are not released but filled again (columns added) by the form's Load.
        For Each f In GetType(ModSK0421_Main).GetFields(BindingFlags.Static Or BindingFlags.Public Or BindingFlags.NonPublic)
            If (f.GetValue(Nothing) Is Nothing OrElse f.FieldType Is GetType(DataTable)) AndAlso Not f.FieldType.IsArray AndAlso f.FieldType.GetConstructor(Type.EmptyTypes) IsNot Nothing AndAlso f.FieldType IsNot GetType(String) Then
                f.SetValue(Nothing, Activator.CreateInstance(f.FieldType))
            End If
        Next
        MainThread = New Thread(AddressOf ModSK0421_Main.main)
        MainThread.SetApartmentState(ApartmentState.STA)
        MainThread.Start()
    End Sub

    ''' <summary>Waits for the program's end.</summary>
    Public Function Ended(Optional seconds As Integer = 20) As Boolean
        Return MainThread.Join(seconds * 1000)
    End Function

    ''' <summary>The newest open window that fits, waited for.</summary>
    Public Function WaitForm(pred As Func(Of Form, Boolean), Optional seconds As Integer = 20) As Form
        Dim limit = DateTime.Now.AddSeconds(seconds)
        Do While DateTime.Now < limit
            Dim found As Form = Nothing
            Try
                For Each f As Form In Application.OpenForms
                    If f.Visible AndAlso pred(f) Then found = f
                Next
            Catch ex As InvalidOperationException
            End Try
            If found IsNot Nothing Then Thread.Sleep(300) : Return found
            Thread.Sleep(100)
        Loop
        Throw New TimeoutException("no such window")
    End Function

    Public Function WaitForm(Of T As Form)(Optional seconds As Integer = 20) As T
        Return CType(WaitForm(Function(f) TypeOf f Is T, seconds), T)
    End Function

    ''' <summary>Text of the message box that opens next; the box is closed.</summary>
    Public Function TakeMessage() As String
        Dim f = WaitForm(Function(x) x.GetType.Name.Contains("MessageBox"))
        Dim text = ""
        Ui(f, Sub()
                  text = CStr(f.GetType.GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(f))
                  f.Close()
              End Sub)
        Return text
    End Function

    Public Sub Ui(c As Control, a As Action)
        c.Invoke(a)
        Thread.Sleep(200)
    End Sub

    Public Function Ctl(Of T As Control)(f As Control, name As String) As T
        Return CType(f.Controls.Find(name, True)(0), T)
    End Function

    Public Function Sql(text As String, ParamArray values() As Object) As Object
        Using cn As New NpgsqlConnection(Cnn)
            cn.Open()
            Using cmd As New NpgsqlCommand(text, cn)
                For i = 0 To values.Length - 1
                    cmd.Parameters.AddWithValue("p" & i, values(i))
                Next
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    ''' <summary>Answers the save dialog that opens next (Mono's managed one, found by its controls, not its
    ''' language): the full path goes into its editable file-name box and its upper button (Save) is pressed.</summary>
    Public Sub AnswerSaveDialog(path As String)
        Dim f = WaitForm(AddressOf IsFileDialog)
        Ui(f, Sub()
                  f.Controls.OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = path
                  f.Controls.OfType(Of Button).Where(Function(b) b.Visible).OrderBy(Function(b) b.Top).First.PerformClick()
              End Sub)
    End Sub

    ''' <summary>Cancels the save dialog that opens next with its lower button (Cancel).</summary>
    Public Sub CancelSaveDialog()
        Dim f = WaitForm(AddressOf IsFileDialog)
        Ui(f, Sub() f.Controls.OfType(Of Button).Where(Function(b) b.Visible).OrderBy(Function(b) b.Top).Last.PerformClick())
    End Sub

    Private Function IsFileDialog(f As Form) As Boolean
        Return f.Controls.OfType(Of ComboBox).Any(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown) AndAlso
               f.Controls.OfType(Of Button).Count(Function(b) b.Visible) = 2
    End Function

    ''' <summary>Presses a key on the focused box as the keyboard does (the form's KeyPreview first,
    ''' then the box); posted, so a dialog it opens can be answered afterwards.</summary>
    Public Sub Key(f As Form, k As Keys)
        f.BeginInvoke(Sub()
                          Dim c = Focused(f)
                          Dim m = Message.Create(c.Handle, &H100, New IntPtr(CInt(k)), IntPtr.Zero)
                          GetType(Control).GetMethod("ProcessKeyMessage", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(c, New Object() {m})
                      End Sub)
        Thread.Sleep(300)
    End Sub

    ''' <summary>Types the text into the focused box as the keyboard does (its character messages).</summary>
    Public Sub TypeText(f As Form, text As String)
        Ui(f, Sub()
                  Dim c = Focused(f)
                  Dim wndProc = GetType(Control).GetMethod("WndProc", BindingFlags.Instance Or BindingFlags.NonPublic)
                  For Each ch In text                   ' each key down, then its character
                      wndProc.Invoke(c, New Object() {Message.Create(c.Handle, &H100, New IntPtr(AscW(Char.ToUpper(ch))), IntPtr.Zero)})
                      wndProc.Invoke(c, New Object() {Message.Create(c.Handle, &H102, New IntPtr(AscW(ch)), IntPtr.Zero)})
                  Next
              End Sub)
    End Sub

    Private Function Focused(f As Form) As Control
        Dim c As Control = f
        Do While TypeOf c Is ContainerControl AndAlso CType(c, ContainerControl).ActiveControl IsNot Nothing
            c = CType(c, ContainerControl).ActiveControl
        Loop
        Return c
    End Function

    ''' <summary>Answers the print dialog that opens next (Mono's managed one, found by its copies box) with OK.</summary>
    Public Sub AnswerPrintDialog()
        Dim f = WaitForm(Function(x) TypeOf x.AcceptButton Is Button AndAlso x.Controls.OfType(Of GroupBox).Any(Function(g) g.Controls.OfType(Of NumericUpDown).Any))
        Ui(f, Sub() CType(f.AcceptButton, Button).PerformClick())
    End Sub

    Public Function Msg(no As Integer) As String
        Return CStr(Sql("SELECT MSG FROM MSG WHERE NO = @p0", no))
    End Function

    ''' <summary>Presses an F key without waiting for it (it may open modal windows).</summary>
    Public Function Press(f As Form, key As Integer) As cntFkeyPanel.cntFkeyPanel
        Dim fp = Ctl(Of cntFkeyPanel.cntFkeyPanel)(f, "CntFP")
        f.BeginInvoke(New Action(Sub() fp.cntFkey_Down_Chk(key)))
        Return fp
    End Function

    ''' <summary>Waits for the status line to show the text.</summary>
    Public Sub WaitStatus(fp As cntFkeyPanel.cntFkeyPanel, text As String)
        Dim limit = DateTime.Now.AddSeconds(20)
        Do While fp.mcntFPstrMsg <> text AndAlso DateTime.Now < limit
            Thread.Sleep(100)
        Loop
        Assert.Equal(text, fp.mcntFPstrMsg)
    End Sub

    ''' <summary>F1, and the program's end.</summary>
    Public Sub Quit(f As Form)
        Ui(f, Sub() Ctl(Of cntFkeyPanel.cntFkeyPanel)(f, "CntFP").cntFkey_Down_Chk(1))
        Assert.True(Ended())
    End Sub
End Module
