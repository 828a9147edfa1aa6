' Stand-in for the maker's password dialog cls共通.mFrmPassWord: a small modal form with a masked
' box; the entered number is left in mintPassWord (0 when empty, not a number, or cancelled).
' Written from how SK0421 calls it (mFrmSK0421.印刷_CSV.vb subTANTO_Get, FrmSK0421_設定.vb sub処理開始).

Namespace cls共通

    ''' <summary>The library's modal dialogs: on closing, the caller's focused box gets the focus back
    ''' before ShowDialog returns, as Windows does (Mono gives it back later).</summary>
    Public Class frmDialog
        Inherits Form

        Private mfrmCaller As Form

        Protected Overrides Sub OnVisibleChanged(ByVal e As EventArgs)
            If Me.Visible Then
                ' ShowDialog() here gets no owner: the caller is the newest other open form.
                For Each frm As Form In Application.OpenForms
                    If frm IsNot Me AndAlso frm.Visible Then mfrmCaller = frm
                Next
            ElseIf mfrmCaller IsNot Nothing AndAlso mfrmCaller.ActiveControl IsNot Nothing Then
                mfrmCaller.ActiveControl.Focus()
            End If
            MyBase.OnVisibleChanged(e)
        End Sub
    End Class

    Public Class mFrmPassWord
        Inherits frmDialog

        Public mintPassWord As Integer

        Private mtxtPass As New TextBox
        Private mbtnOK As New Button
        Private mbtnCancel As New Button

        Public Sub New()
            Me.Text = "パスワード入力"
            Me.FormBorderStyle = FormBorderStyle.FixedDialog
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.ShowInTaskbar = False
            Me.StartPosition = FormStartPosition.CenterParent
            Me.ClientSize = New Size(260, 90)

            Dim lbl As New Label
            lbl.Text = "パスワード:"
            lbl.SetBounds(10, 14, 80, 20)
            mtxtPass.PasswordChar = "*"c
            mtxtPass.SetBounds(95, 12, 150, 20)
            mbtnOK.Text = "OK"
            mbtnOK.SetBounds(70, 50, 80, 28)
            mbtnCancel.Text = "キャンセル"
            mbtnCancel.SetBounds(160, 50, 85, 28)
            Controls.AddRange(New Control() {lbl, mtxtPass, mbtnOK, mbtnCancel})
            Me.AcceptButton = mbtnOK
            Me.CancelButton = mbtnCancel
            AddHandler mbtnOK.Click, AddressOf subOK_Click
            AddHandler mbtnCancel.Click, AddressOf subCancel_Click
        End Sub

        ' The same instance is shown again and again: start empty each time.
        Protected Overrides Sub OnVisibleChanged(ByVal e As EventArgs)
            If Me.Visible Then
                mintPassWord = 0
                mtxtPass.Text = ""
                Me.ActiveControl = mtxtPass
            End If
            MyBase.OnVisibleChanged(e)
        End Sub

        Private Sub subOK_Click(ByVal sender As Object, ByVal e As EventArgs)
            If Not Integer.TryParse(mtxtPass.Text, mintPassWord) Then mintPassWord = 0
            Me.Close()
        End Sub

        Private Sub subCancel_Click(ByVal sender As Object, ByVal e As EventArgs)
            mintPassWord = 0
            Me.Close()
        End Sub

    End Class

End Namespace
