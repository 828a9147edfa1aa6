' Stand-in for the maker's input box control NnsTextBox: a TextBox that checks its own text when
' it loses focus (byte length, allowed characters, maximum value) and flags the result in
' NnsErrValue before the form's LostFocus handlers run. Return moves on to the next box.
' Written from how SK0421 calls it (the mFrmSK0421 condition handlers).

Namespace NnsTextBox

    Public Class NnsTextBox
        Inherits TextBox

        Private Shared ReadOnly mencSJIS As System.Text.Encoding = System.Text.Encoding.GetEncoding(932)

        ' Maximum length in Shift_JIS bytes (0 = no check)
        Public Property NnsMaxByte As Integer = 0
        ' Maximum numeric value (0 = no check)
        Public Property NnsMaxValue As Double = 0
        ' Allowed characters ("" = any)
        Public Property NnsOnlyChar As String = ""
        ' False = skip the check on exit
        Public Property NnsExitCheck As Boolean = True
        ' True = the last exit check failed
        Public Property NnsErrValue As Boolean = False

        Private mcolNormal As Color

        Protected Overrides Sub OnLostFocus(ByVal e As EventArgs)
            If NnsExitCheck Then
                Dim blnErr As Boolean = Not fncCheck()
                If blnErr And Not NnsErrValue Then
                    mcolNormal = Me.BackColor
                    Me.BackColor = Color.Pink
                    Beep()
                ElseIf NnsErrValue And Not blnErr Then
                    Me.BackColor = mcolNormal
                End If
                NnsErrValue = blnErr
            End If
            MyBase.OnLostFocus(e)
        End Sub

        ' Return moves on to the next tab stop as Tab does, after the form's KeyDown handlers have run
        Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            If e.KeyCode = Keys.Return AndAlso Not e.Handled AndAlso Me.FindForm() IsNot Nothing Then
                e.SuppressKeyPress = True
                Me.FindForm().SelectNextControl(Me, True, True, True, True)
            End If
        End Sub

        Private Function fncCheck() As Boolean
            Dim strText As String = Me.Text
            If NnsMaxByte > 0 AndAlso mencSJIS.GetByteCount(strText) > NnsMaxByte Then Return False
            If NnsOnlyChar <> "" Then
                For Each chr As Char In strText
                    If NnsOnlyChar.IndexOf(chr) < 0 Then Return False
                Next
            End If
            If NnsMaxValue <> 0 AndAlso strText <> "" Then
                Dim dblValue As Double
                If Not Double.TryParse(strText, dblValue) Then Return False
                If dblValue > NnsMaxValue Then Return False
            End If
            Return True
        End Function

    End Class

End Namespace
