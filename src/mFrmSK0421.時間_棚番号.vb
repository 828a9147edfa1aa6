' Validates the time-range and shelf-number-range text boxes as focus leaves them, putting a
' default back into an empty box and returning focus to it. Each LostFocus handler clears
' mblnERR_On and records the active control in mconCONTROL. It skips its checks when
' mblnChk_Cancel is already set or the box reports NnsErrValue. On exit it sets mblnChk_Cancel
' again when an error was flagged, so the handler that fires as focus is pulled back skips its
' checks. The To handlers also reject a From value larger than To through the CntFP message panel.
' When an item's mintCopyFlag is 1, From is copied into To.
Imports SK0421.ModSK0421_Main

Partial Public Class mFrmSK0421
    Inherits System.Windows.Forms.Form

#Region " Form事象定義 "
#Region " DataLeave事象 "

    '二重処理防止Flag用
    '戻り状態STATUSｾｯﾄ用
    'Active ControlｾｯﾄRegion
    '戻り状態STATUSｾｯﾄ用(CL)

#End Region

#Region "■　時間　■"
    ''' <summary>
    ''' Puts a default start time into an empty From box and may copy From into To.
    ''' </summary>
    Private Sub txt時間From_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt時間From.LostFocus
        '二重チェック防止Flag初期化
        mblnERR_On = False
        'Activeなｺﾝﾄﾛｰﾙを取得
        mconCONTROL = Me.ActiveControl

        '変更がないかまたは、Cancel Buttonが押下された場合は、以下の処理を行わない
        If mblnChk_Cancel = True Or Me.txt時間From.NnsErrValue = True Then GoTo SKIP

        With txt時間From
            'NULLﾁｪｯｸ
            If .Text = vbNullString Then
                ' Takes the hours and minutes of the hhmmss gintSTART_Time and formats them as a
                ' time, e.g. 93015 becomes "09:30".
                .Text = Format(CInt(Mid(Format(gintSTART_Time, "000000"), 1, 4)), "00:00")
                ' Focus returns to the box so the user sees the default. mblnERR_On makes the exit
                ' block set mblnChk_Cancel.
                .Focus()
                mblnERR_On = True
            End If
        End With

SKIP:
        '日付連続転記
        If gudt項目Data(C_時間).mintCopyFlag = 1 Then
            ' This copy sits after SKIP, so it runs even when the checks were skipped. IsDate
            ' keeps text that is not a valid time from being copied into To.
            If IsDate(txt時間From.Text) = True Then
                Me.txt時間To.Text = Me.txt時間From.Text
            End If
        End If

        '二重処理防止Flag初期化
        mblnChk_Cancel = False
        'ｴﾗｰ時Focus制御処理
        If mblnERR_On = True Then mblnChk_Cancel = True    'Status 画面に戻る
        'エラーコントロールの場合、Focusをセットしない
        If Me.txt時間From.NnsErrValue = True Then mblnChk_Cancel = True    'Status 画面に戻る
    End Sub

    ''' <summary>
    ''' Fills an empty To box with the default, then checks that From is not later than To.
    ''' </summary>
    Private Sub txt時間To_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt時間To.LostFocus
        '二重チェック防止Flag初期化
        mblnERR_On = False
        'Activeなｺﾝﾄﾛｰﾙを取得
        mconCONTROL = Me.ActiveControl

        '変更がないかまたは、Cancel Buttonが押下された場合は、以下の処理を行わない
        If mblnChk_Cancel = True Or Me.txt時間To.NnsErrValue = True Then GoTo SKIP

        With txt時間To
            'NULLﾁｪｯｸ
            If .Text = vbNullString Then
                ' Uses the same hour-and-minute default as the From box. The range check below
                ' then runs against this filled-in value.
                .Text = Format(CInt(Mid(Format(gintSTART_Time, "000000"), 1, 4)), "00:00")
                .Focus()
                mblnERR_On = True
            End If

            ' Colons are stripped so both times compare as whole numbers, e.g. "09:30" becomes 930
            ' and "18:00" becomes 1800.
            If Not IsNumeric(Replace(Me.txt時間From.Text, ":", "", 1, -1, CompareMethod.Binary)) Or Not IsNumeric(Replace(Me.txt時間To.Text, ":", "", 1, -1, CompareMethod.Binary)) Then
                ' Text that is not a number is not compared.
            ElseIf CLng(Replace(Me.txt時間From.Text, ":", "", 1, -1, CompareMethod.Binary)) > CLng(Replace(Me.txt時間To.Text, ":", "", 1, -1, CompareMethod.Binary)) Then
                ' Reaching here means From is later than To, for example "18:00" (1800) against
                ' "09:30" (930).
                Dim cDB As clsCommDB.mclsCommDB = gobjCommDB
                ' When FncGET_MSG returns False, mcntFPstrMsg is not set here, yet the panel is
                ' still displayed below.
                If cDB.FncGET_MSG(16, 16) = False Then
                Else
                    CntFP.mcntFPstrMsg = cDB.mstrMsg_1
                End If
                CntFP.cntsubFP_Disp(5)
                .Focus()

                ' Setting the flag makes the exit block set mblnChk_Cancel, so the next LostFocus
                ' skips its checks.
                mblnERR_On = True

                cDB = Nothing
            Else
                ' A valid range clears any earlier message from the panel.
                CntFP.mcntFPstrMsg = ""
                CntFP.cntsubFP_Disp(5)
            End If

        End With

SKIP:
        '二重処理防止Flag初期化
        mblnChk_Cancel = False

        'ｴﾗｰ時Focus制御処理
        If mblnERR_On = True Then mblnChk_Cancel = True    'Status 画面に戻る

        'エラーコントロールの場合、Focusをセットしない
        If Me.txt時間To.NnsErrValue = True Then mblnChk_Cancel = True    'Status 画面に戻る
    End Sub

    ''' <summary>
    ''' With the copy flag on, pressing Enter copies a valid From time into To at once, before focus
    ''' leaves the box. An empty box is left alone.
    ''' </summary>
    Private Sub txt時間From_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt時間From.KeyDown
        If gudt項目Data(C_時間).mintCopyFlag = 1 Then
            If e.KeyCode = Keys.Enter Then
                With Me.txt時間From
                    If .Text = vbNullString Then
                        Exit Sub
                    Else
                        If IsDate(.Text) = True Then
                            Me.txt時間To.Text = Me.txt時間From.Text
                        End If
                    End If
                End With
            End If
        End If
    End Sub

#End Region

#Region "■　棚番号　■"
    ''' <summary>
    ''' Puts the item's configured start value into an empty shelf From box.
    ''' </summary>
    Private Sub txt棚番号From_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt棚番号From.LostFocus
        '二重チェック防止Flag初期化
        mblnERR_On = False
        'Activeなｺﾝﾄﾛｰﾙを取得
        mconCONTROL = Me.ActiveControl

        '変更がないかまたは、Cancel Buttonが押下された場合は、以下の処理を行わない
        If mblnChk_Cancel = True Or Me.txt棚番号From.NnsErrValue = True Then GoTo SKIP

        With txt棚番号From
            'NULLﾁｪｯｸ
            If .Text = vbNullString Then
                .Text = CStr(gudt項目Data(C_棚番号).mlngInitFrom)
                .Focus()
                mblnERR_On = True
            End If
        End With

SKIP:
        '二重処理防止Flag初期化
        mblnChk_Cancel = False
        'ｴﾗｰ時Focus制御処理
        If mblnERR_On = True Then mblnChk_Cancel = True    'Status 画面に戻る
        'エラーコントロールの場合、Focusをセットしない
        If Me.txt棚番号From.NnsErrValue = True Then mblnChk_Cancel = True    'Status 画面に戻る
    End Sub

    ''' <summary>
    ''' Fills an empty shelf To box with mlngInitTo, then checks the range. For example, From "120"
    ''' and To "35" gives 120 &gt; 35, so the message is shown and focus stays on To.
    ''' </summary>
    Private Sub txt棚番号To_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt棚番号To.LostFocus
        '二重チェック防止Flag初期化
        mblnERR_On = False
        'Activeなｺﾝﾄﾛｰﾙを取得
        mconCONTROL = Me.ActiveControl

        '変更がないかまたは、Cancel Buttonが押下された場合は、以下の処理を行わない
        If mblnChk_Cancel = True Or Me.txt棚番号To.NnsErrValue = True Then GoTo SKIP

        With txt棚番号To
            'NULLﾁｪｯｸ
            If .Text = vbNullString Then
                .Text = CStr(gudt項目Data(C_棚番号).mlngInitTo)
                .Focus()
                mblnERR_On = True
            End If

            ' Shelf numbers compare as Long values.
            If Not IsNumeric(txt棚番号From.Text) Or Not IsNumeric(txt棚番号To.Text) Then
                ' Text that is not a number is not compared.
            ElseIf CLng(txt棚番号From.Text) > CLng(txt棚番号To.Text) Then
                Dim cDB As clsCommDB.mclsCommDB = gobjCommDB
                If cDB.FncGET_MSG(16, 16) = False Then
                Else
                    CntFP.mcntFPstrMsg = cDB.mstrMsg_1
                End If
                CntFP.cntsubFP_Disp(5)
                ' Focus stays on To so the user must correct the range before moving on.
                .Focus()
                mblnERR_On = True
                cDB = Nothing
            Else
                ' A valid or non-numeric pair clears the panel message.
                CntFP.mcntFPstrMsg = ""
                CntFP.cntsubFP_Disp(5)
            End If
        End With

SKIP:
        '二重処理防止Flag初期化
        mblnChk_Cancel = False
        '-------------------------------------------------
        'Checkerﾌﾗｸﾞの設定
        '-------------------------------------------------

        'ｴﾗｰ時Focus制御処理
        If mblnERR_On = True Then mblnChk_Cancel = True    'Status 画面に戻る

        '-------------------------------------------------
        'エラーコントロールの場合、Focusをセットしない
        'この処理は必須
        '-------------------------------------------------
        If Me.txt棚番号To.NnsErrValue = True Then mblnChk_Cancel = True    'Status 画面に戻る
    End Sub

    ''' <summary>
    ''' With the copy flag on, Enter copies From into To unless From is empty or exactly "0". Unlike
    ''' the time box, no numeric check is made, so any other text is copied.
    ''' </summary>
    Private Sub txt棚番号From_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt棚番号From.KeyDown
        If gudt項目Data(C_棚番号).mintCopyFlag = 1 Then
            If e.KeyCode = Keys.Enter Then
                With Me.txt棚番号From
                    If .Text = vbNullString Then
                        Exit Sub
                    Else
                        If .Text = "0" Then
                            Exit Sub
                        Else
                            Me.txt棚番号To.Text = Me.txt棚番号From.Text
                        End If
                    End If
                End With
            End If
        End If
    End Sub

#End Region

#End Region

End Class
