' Stand-in for the maker's function-key panel control (cntFkeyPanel / cntFkeyPanel86):
' a message line, 24 key buttons in two rows of 12, and a progress bar.
' Written from how SK0421 calls it (mFrmSK0421.Shown_画面定義.vb, .印刷_CSV.vb, .Fキー_名称取得.vb, FrmSK0421_設定.vb).

Namespace cntFkeyPanel

    Public Class cntFkeyPanel
        Inherits UserControl

        ' Slot 0 is set by the callers but is no key; keys are 1..24.
        Public mcntFPintF_FUNC(24) As Boolean
        Public mcntFPstrL_NAME(24) As String
        Public mcntFPstrB_NAME(24) As String
        Public mcntFPcolBColor(24) As Color
        Public mcntFPcolFColor(24) As Color
        Public mcntFPstrMsg As String = ""
        ' 0 = maximum, 1 = current value
        Public mcntFPintPbar(1) As Integer

        Public Event cntFkey_Down(ByVal e As Integer)
        Public Event cntFkey_Mouse(ByVal e As Boolean, ByVal intI As Integer)

        Private mlblMsg As New Label
        Private mbtnKey(24) As Button
        Private mpbrBar As New ProgressBar

        Public Sub New()
            Me.SuspendLayout()
            Me.TabStop = False
            mlblMsg.BorderStyle = BorderStyle.Fixed3D
            mlblMsg.TextAlign = ContentAlignment.MiddleLeft
            mlblMsg.ForeColor = Color.Red
            Controls.Add(mlblMsg)
            For intI As Integer = 1 To 24
                mbtnKey(intI) = New Button
                mbtnKey(intI).TabStop = False
                mbtnKey(intI).Tag = intI
                AddHandler mbtnKey(intI).Click, AddressOf subKey_Click
                AddHandler mbtnKey(intI).MouseEnter, AddressOf subKey_MouseEnter
                AddHandler mbtnKey(intI).MouseLeave, AddressOf subKey_MouseLeave
                Controls.Add(mbtnKey(intI))
            Next
            Controls.Add(mpbrBar)
            mcntFP_Init()
            Me.ResumeLayout()
        End Sub

        Public Sub mcntFP_Init()
            For intI As Integer = 0 To 24
                mcntFPintF_FUNC(intI) = False
                mcntFPstrL_NAME(intI) = ""
                mcntFPstrB_NAME(intI) = ""
                mcntFPcolBColor(intI) = SystemColors.Control
                mcntFPcolFColor(intI) = SystemColors.ControlText
            Next
            mcntFPstrMsg = ""
            mcntFPintPbar(0) = 0
            mcntFPintPbar(1) = 0
            cntsubFP_Disp(1)
            cntsubFP_Disp(5)
            cntsubFP_Disp(6)
        End Sub

        ' 1 = keys, 5 = message line, 6 = progress bar
        Public Sub cntsubFP_Disp(ByVal intNo As Integer)
            Select Case intNo
                Case 1
                    For intI As Integer = 1 To 24
                        With mbtnKey(intI)
                            If mcntFPstrB_NAME(intI) = "" Then
                                .Text = ""
                                .Enabled = False
                                .BackColor = SystemColors.Control
                                .ForeColor = SystemColors.ControlText
                            Else
                                .Text = mcntFPstrL_NAME(intI) & " " & mcntFPstrB_NAME(intI)
                                .Enabled = mcntFPintF_FUNC(intI)
                                .BackColor = mcntFPcolBColor(intI)
                                .ForeColor = If(mcntFPintF_FUNC(intI), mcntFPcolFColor(intI), SystemColors.GrayText)
                            End If
                        End With
                    Next
                Case 5
                    mlblMsg.Text = mcntFPstrMsg
                    mlblMsg.Refresh()
                Case 6
                    mpbrBar.Maximum = Math.Max(mcntFPintPbar(0), 0)
                    mpbrBar.Value = Math.Min(Math.Max(mcntFPintPbar(1), 0), mpbrBar.Maximum)
                    mpbrBar.Refresh()
            End Select
        End Sub

        ' Called from the form's KeyDown with the key number (F1 = 1 ...).
        Public Sub cntFkey_Down_Chk(ByVal intKey As Integer)
            If intKey >= 1 And intKey <= 24 Then
                If mcntFPintF_FUNC(intKey) Then RaiseEvent cntFkey_Down(intKey)
            End If
        End Sub

        Private Sub subKey_Click(ByVal sender As Object, ByVal e As EventArgs)
            Dim intKey As Integer = CInt(CType(sender, Button).Tag)
            If mcntFPintF_FUNC(intKey) Then RaiseEvent cntFkey_Down(intKey)
        End Sub

        Private Sub subKey_MouseEnter(ByVal sender As Object, ByVal e As EventArgs)
            RaiseEvent cntFkey_Mouse(True, CInt(CType(sender, Button).Tag))
        End Sub

        Private Sub subKey_MouseLeave(ByVal sender As Object, ByVal e As EventArgs)
            RaiseEvent cntFkey_Mouse(False, CInt(CType(sender, Button).Tag))
        End Sub

        ' Message line on top, the two key rows, the progress bar at the bottom.
        Protected Overrides Sub OnLayout(ByVal e As LayoutEventArgs)
            MyBase.OnLayout(e)
            Dim intW As Integer = ClientSize.Width
            Dim intH As Integer = ClientSize.Height
            Dim intMsgH As Integer = intH * 22 \ 100
            Dim intBarH As Integer = intH * 14 \ 100
            Dim intRowH As Integer = (intH - intMsgH - intBarH) \ 2
            mlblMsg.SetBounds(0, 0, intW, intMsgH)
            For intI As Integer = 1 To 24
                Dim intCol As Integer = (intI - 1) Mod 12
                Dim intRow As Integer = (intI - 1) \ 12
                Dim intX As Integer = intW * intCol \ 12
                mbtnKey(intI).SetBounds(intX, intMsgH + intRow * intRowH, intW * (intCol + 1) \ 12 - intX, intRowH)
            Next
            mpbrBar.SetBounds(0, intMsgH + 2 * intRowH, intW, intH - intMsgH - 2 * intRowH)
        End Sub

    End Class

End Namespace

Namespace cntFkeyPanel86

    ' The settings form's panel: the same control under another name.
    Public Class cntFkeyPanel86
        Inherits Global.cntFkeyPanel.cntFkeyPanel
    End Class

End Namespace
