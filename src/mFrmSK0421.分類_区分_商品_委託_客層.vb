' Validates and fills paired From/To range boxes for several fields, using per-field settings in
' gudt項目Data indexed by constants such as C_分類 and C_商品. Each LostFocus handler puts a field's
' default back into an emptied box, looks up a display name for some fields, and on the To side
' compares From with To numerically, showing message 16 through CntFP and returning focus when
' From is larger. All handlers share form-level state: mblnERR_On marks an error raised in the
' current handler, mblnChk_Cancel carries that error into the next LostFocus so its checks are
' skipped, and mintHomeFlag makes a handler write mstrCd and mstrNm into its box instead of
' checking it. KeyDown handlers copy From into To when a field's mintCopyFlag is 1. The combo
' boxes widen while dropped down, shrink back afterwards, and write the chosen row of gdtbBunri
' into the matching text box.
Option Strict Off
Option Explicit On

Partial Public Class mFrmSK0421
    Inherits System.Windows.Forms.Form

#Region "メンバー変数"

#Region "コンボ位置"

#End Region

#End Region

    ''' <summary>
    ''' Declared WithEvents so that the Handles clauses on the LostFocus and KeyDown handlers below
    ''' can bind to these boxes.
    ''' </summary>
    Private WithEvents txt委託From As NnsTextBox.NnsTextBox
    Private WithEvents txt年月From As NnsTextBox.NnsTextBox
    Private WithEvents txt委託To As NnsTextBox.NnsTextBox
    Private WithEvents txt年月To As NnsTextBox.NnsTextBox

#Region "分類"
    Private Sub txt分類To_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt分類To.LostFocus
        Dim mintCD As Integer
        Dim objCommDB As clsCommDB.mclsCommDB

        ' Cleared first so that only an error found in this call is passed on through
        ' mblnChk_Cancel at the end.
        mblnERR_On = False
        mconCONTROL = Me.ActiveControl

        ' When mintHomeFlag is 1, the code and name already held in mstrCd and mstrNm are written
        ' straight into the box and label, with no empty or name check, and the flag is reset so
        ' it is used only once.
        If mintHomeFlag = 1 Then
            txt分類To.Text = mstrCd
            lbl分類NmTo.Text = mstrNm
            mintHomeFlag = 0
        Else
            ' A true mblnChk_Cancel means the previous LostFocus raised an error and forced focus
            ' back, so this handler skips its empty and name checks rather than raising a second
            ' error.
            If mblnChk_Cancel = True Or txt分類To.NnsErrValue = True Then
            Else
                If txt分類To.Text = Nothing Then
                    ' An emptied box gets the field's mlngInitTo value, converted implicitly to
                    ' text because Option Strict is Off, and focus returns here with the error
                    ' flag set.
                    txt分類To.Text = gudt項目Data(C_分類).mlngInitTo
                    txt分類To.Focus()
                    mblnERR_On = True
                Else
                    ' Only the first four characters are read, so "12345" looks up code 1234.
                    mintCD = CInt(Mid(txt分類To.Text, 1, 4))
                    lbl分類NmTo.Text = fncBunri_Nm_Get(mintCD)
                    If txt分類To.Text = "9999" Then lbl分類NmTo.Text = ""
                End If
            End If
        End If

        ' Unlike the other To handlers in this file, this comparison sits outside the cancel
        ' check, so it runs even when mblnChk_Cancel was set. Values are compared as numbers: From
        ' "20" and To "5" give 20 > 5 and raise the error, whereas a string comparison would have
        ' passed them.
        If Not IsNumeric(txt分類From.Text) Or Not IsNumeric(txt分類To.Text) Then
            ' Text that is not a number is not compared.
        ElseIf CLng(txt分類From.Text) > CLng(txt分類To.Text) Then
            objCommDB = gobjCommDB
            ' The message text is replaced only when FncGET_MSG returns True. Otherwise whatever
            ' text CntFP already held is shown again.
            If objCommDB.FncGET_MSG(16, 16) Then
                CntFP.mcntFPstrMsg = objCommDB.mstrMsg_1
            End If
            CntFP.cntsubFP_Disp(5)
            txt分類To.Focus()
            mblnERR_On = True
            objCommDB = Nothing
        Else
            ' A valid range clears the message area by showing an empty message.
            CntFP.mcntFPstrMsg = ""
            CntFP.cntsubFP_Disp(5)
        End If

        ' mblnChk_Cancel ends up True if this call raised an error or the box reports NnsErrValue,
        ' and False otherwise. That tells the next LostFocus handler whether to skip its checks.
        mblnChk_Cancel = False
        If mblnERR_On = True Then mblnChk_Cancel = True
        If txt分類To.NnsErrValue = True Then mblnChk_Cancel = True

    End Sub
    Private Sub txt分類From_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt分類From.KeyDown

        ' Copying is enabled per field by mintCopyFlag. For this field both Enter and Home copy
        ' From into To, but an empty From or "0" is never copied.
        If gudt項目Data(C_分類).mintCopyFlag = 1 Then
            If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Home Then
                If txt分類From.Text = Nothing OrElse txt分類From.Text = "0" Then
                    Exit Sub
                Else
                    txt分類To.Text = txt分類From.Text
                End If
            End If
        End If

    End Sub

    Private Sub txt分類From_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt分類From.DoubleClick
        subタグ処理()
    End Sub
    Private Sub txt分類To_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt分類To.DoubleClick
        subタグ処理()
    End Sub
    Private Sub lbl分類_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbl分類.MouseClick
        ' When mintToTxtFlag is 1, a click on the label does nothing, and only a double-click on
        ' either box runs subタグ処理.
        If gudt項目Data(C_分類).mintToTxtFlag = 1 Then
            Exit Sub
        Else
            subタグ処理()
        End If
    End Sub

    Private Sub cbo分類From_DropDown(ByVal sender As Object, ByVal e As EventArgs) Handles cbo分類From.DropDown
        ' While the list is open, the combo is widened to C_ComboBoxWidth on the field's row
        ' (mintPosY + 6) and shows up to 10 items.
        cbo分類From.SetBounds(C_ComboBoxX_From, (gudt項目Data(C_分類).mintPosY + 6), C_ComboBoxWidth, 20)
        cbo分類From.MaxDropDownItems = 10
    End Sub
    Private Sub cbo分類To_DropDown(ByVal sender As Object, ByVal e As EventArgs) Handles cbo分類To.DropDown
        cbo分類To.SetBounds(C_ComboBoxX_To, (gudt項目Data(C_分類).mintPosY + 6), C_ComboBoxWidth, 20)
        cbo分類To.MaxDropDownItems = 10
    End Sub

    Private Sub cbo分類From_DropDownClosed(ByVal sender As Object, ByVal e As EventArgs) Handles cbo分類From.DropDownClosed
        ' After closing, the combo shrinks back to a 20 by 20 button at C_ComboBoxX_From_Min.
        ' Focus moves to txt分類To even though this is the From combo.
        cbo分類From.SetBounds(C_ComboBoxX_From_Min, (gudt項目Data(C_分類).mintPosY + 6), 20, 20)
        cbo分類From.Refresh()
        txt分類To.Focus()
    End Sub
    Private Sub cbo分類To_DropDownClosed(ByVal sender As Object, ByVal e As EventArgs) Handles cbo分類To.DropDownClosed
        cbo分類To.SetBounds(C_ComboBoxX_To_Min, (gudt項目Data(C_分類).mintPosY + 6), 20, 20)
        cbo分類To.Refresh()
        txt分類To.Focus()
    End Sub
    Private Sub cbo分類From_SelectionChangeCommitted(ByVal sender As Object, ByVal e As EventArgs) Handles cbo分類From.SelectionChangeCommitted
        Dim intSelectedIndex As Integer
        Dim dr As DataRow

        intSelectedIndex = cbo分類From.SelectedIndex
        ' SelectedIndex is used directly as a row index into gdtbBunri, so the combo items must be
        ' in the same order as the table rows.
        dr = gdtbBunri.Rows(intSelectedIndex)
        ' "###0" writes the code with no leading zeros, so 7 becomes "7" and 1234 becomes "1234".
        txt分類From.Text = Format(CInt(dr.Item("CD")), "###0")
        lbl分類NmFrom.Text = CStr(dr.Item("NM"))

        txt分類From.Focus()

    End Sub
    Private Sub cbo分類To_SelectionChangeCommitted(ByVal sender As Object, ByVal e As EventArgs) Handles cbo分類To.SelectionChangeCommitted
        Dim intSelectedIndex As Integer
        Dim dr As DataRow

        intSelectedIndex = cbo分類To.SelectedIndex
        dr = gdtbBunri.Rows(intSelectedIndex)
        txt分類To.Text = Format(CInt(dr.Item("CD")), "###0")
        lbl分類NmTo.Text = CStr(dr.Item("NM"))

        txt分類To.Focus()

    End Sub

#End Region

#Region "区分"
    ''' <summary>
    ''' From handlers do not compare the range. The From-versus-To check runs only when the To box
    ''' loses focus.
    ''' </summary>
    Private Sub txt区分From_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt区分From.LostFocus
        mblnERR_On = False
        mconCONTROL = Me.ActiveControl

        If mblnChk_Cancel = True Or txt区分From.NnsErrValue = True Then
        ElseIf txt区分From.Text = Nothing Then
            ' An emptied From box is refilled from mlngInitFrom and keeps focus, and the error
            ' flag makes the next LostFocus skip its checks.
            txt区分From.Text = gudt項目Data(C_区分).mlngInitFrom
            txt区分From.Focus()
            mblnERR_On = True
        End If

        mblnChk_Cancel = False
        If mblnERR_On = True Then mblnChk_Cancel = True
        If txt区分From.NnsErrValue = True Then mblnChk_Cancel = True

    End Sub

    Private Sub txt区分To_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt区分To.LostFocus
        mblnERR_On = False
        mconCONTROL = Me.ActiveControl

        ' Here the empty check and the range comparison both sit inside the cancel check, so
        ' neither runs while mblnChk_Cancel is set.
        If mblnChk_Cancel = True Or txt区分To.NnsErrValue = True Then
        Else
            If txt区分To.Text = Nothing Then
                txt区分To.Text = gudt項目Data(C_区分).mlngInitTo
                txt区分To.Focus()
                mblnERR_On = True
            End If

            ' Or evaluates both IsNumeric calls. If either box holds non-numeric text, nothing is
            ' compared and the message area is left as it was.
            If Not IsNumeric(txt区分From.Text) Or Not IsNumeric(txt区分To.Text) Then
                ' Text that is not a number is not compared.
            ElseIf CLng(txt区分From.Text) > CLng(txt区分To.Text) Then
                Dim objCommDB As clsCommDB.mclsCommDB
                objCommDB = gobjCommDB
                If objCommDB.FncGET_MSG(16, 16) Then
                    CntFP.mcntFPstrMsg = objCommDB.mstrMsg_1
                End If
                CntFP.cntsubFP_Disp(5)
                txt区分To.Focus()
                mblnERR_On = True
                objCommDB = Nothing
            Else
                CntFP.mcntFPstrMsg = ""
                CntFP.cntsubFP_Disp(5)
            End If
        End If

        mblnChk_Cancel = False
        If mblnERR_On = True Then mblnChk_Cancel = True
        If txt区分To.NnsErrValue = True Then mblnChk_Cancel = True

    End Sub

    Private Sub txt区分From_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt区分From.KeyDown

        If gudt項目Data(C_区分).mintCopyFlag = 1 Then
            ' This field copies on Enter only, unlike 分類 and 商品, which also copy on Home.
            If e.KeyCode = Keys.Enter Then
                If txt区分From.Text = Nothing OrElse txt区分From.Text = "0" Then
                    Exit Sub
                Else
                    txt区分To.Text = txt区分From.Text
                End If
            End If
        End If

    End Sub
#End Region

#Region "商品名Get"
    ''' <summary>
    ''' Returns the name for one key by filling slot 0 of gobjSyohn.mudtSYOHN and calling fnc商品_get.
    ''' A failed lookup returns an empty string rather than raising an error.
    ''' </summary>
    Private Function fncSyohn_Nm_Get(ByVal intCd As Integer, ByVal lngCd As Long) As String
        Dim blnRet As Boolean

        ' ReDim without Preserve drops any earlier contents, leaving a single element at index 0
        ' for the lookup.
        ReDim gobjSyohn.mudtSYOHN(0)
        With gobjSyohn.mudtSYOHN(0)
            .mintKAISYA = gintIni会社
            .mintTENPO = intCd
            .mlngCD = lngCd
            blnRet = gobjSyohn.fnc商品_get()
            If blnRet = True Then
                fncSyohn_Nm_Get = .mstrNM
            Else
                fncSyohn_Nm_Get = ""
            End If
        End With

    End Function

#End Region

#Region "商品"
    Private Sub txt商品From_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt商品From.LostFocus
        Dim mintFromTo_Mise As Integer
        Dim mlngFromTo_Ten As Long

        mblnERR_On = False
        mconCONTROL = Me.ActiveControl

        If mintHomeFlag = 1 Then
            txt商品From.Text = mstrCd
            lbl商品NmFrom.Text = mstrNm
            mintHomeFlag = 0
        Else
            If mblnChk_Cancel = True Or txt商品From.NnsErrValue = True Then
            Else
                If txt商品From.Text = Nothing Then
                    txt商品From.Text = gudt項目Data(C_商品).mlngInitFrom
                    txt商品From.Focus()
                    mblnERR_On = True
                Else
                    ' A name is looked up only when the field's mintFlag is 1. Otherwise the label
                    ' is left untouched.
                    If gudt項目Data(C_商品).mintFlag = 1 Then 'NMあり

                        If gudt項目Data(C_商品).mintToTxtFlag = 1 Then 'FromToあり
                            ' With both From and To boxes enabled, the name is looked up only when
                            ' both 店舗 boxes hold the same text. For differing values the label
                            ' keeps its old text.
                            If txt店舗From.Text = txt店舗To.Text Then
                                ' The first five characters of the 店舗 box and the first thirteen
                                ' of this box form the lookup key.
                                mintFromTo_Mise = CInt(Mid(txt店舗From.Text, 1, 5))
                                mlngFromTo_Ten = CLng(Mid(txt商品From.Text, 1, 13))
                                lbl商品NmFrom.Text = fncSyohn_Nm_Get(mintFromTo_Mise, mlngFromTo_Ten)
                                ' A From value of "0" shows no name, even if the lookup returned
                                ' one.
                                If txt商品From.Text = "0" Then lbl商品NmFrom.Text = ""
                            End If

                        Else 'FromToなし

                            ' In the single-box case the key always comes from txt店舗From.
                            mintFromTo_Mise = CInt(Mid(txt店舗From.Text, 1, 5))
                            mlngFromTo_Ten = CLng(Mid(txt商品From.Text, 1, 13))
                            lbl商品NmFrom.Text = fncSyohn_Nm_Get(mintFromTo_Mise, mlngFromTo_Ten)
                            If txt商品From.Text = "0" Then lbl商品NmFrom.Text = ""

                        End If
                    End If
                End If
            End If
        End If

        mblnChk_Cancel = False
        If mblnERR_On = True Then mblnChk_Cancel = True
        If txt商品From.NnsErrValue = True Then mblnChk_Cancel = True

    End Sub
    Private Sub txt商品To_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt商品To.LostFocus
        Dim objCommDB As clsCommDB.mclsCommDB
        Dim mintFromTo_Mise As Integer
        Dim mlngFromTo_Ten As Long
        Dim bln_Same As Boolean
        Dim bln_FromTo As Boolean

        mblnERR_On = False
        mconCONTROL = Me.ActiveControl

        If mintHomeFlag = 1 Then
            txt商品To.Text = mstrCd
            lbl商品NmTo.Text = mstrNm
            mintHomeFlag = 0
        Else
            If mblnChk_Cancel = True Or txt商品To.NnsErrValue = True Then
            Else
                If txt商品To.Text = Nothing Then
                    txt商品To.Text = gudt項目Data(C_商品).mlngInitTo
                    txt商品To.Focus()
                    mblnERR_On = True
                Else
                    If gudt項目Data(C_商品).mintFlag = 1 Then 'NMあり
                        ' The same rule as the From side: with both boxes in use, the name is
                        ' looked up only when the two 店舗 values match.
                        bln_FromTo = (gudt項目Data(C_商品).mintToTxtFlag = 1)


                        If bln_FromTo Then 'FromToあり
                            bln_Same = txt店舗From.Text = txt店舗To.Text
                            If bln_Same Then
                                mintFromTo_Mise = CInt(Mid(txt店舗To.Text, 1, 5))
                                mlngFromTo_Ten = CLng(Mid(txt商品To.Text, 1, 13))
                                lbl商品NmTo.Text = fncSyohn_Nm_Get(mintFromTo_Mise, mlngFromTo_Ten)
                                ' A To value of "9999999999999" shows no name.
                                If txt商品To.Text = "9999999999999" Then lbl商品NmTo.Text = ""
                            End If

                        Else 'FromToなし
                            mintFromTo_Mise = CInt(Mid(txt店舗To.Text, 1, 5))
                            mlngFromTo_Ten = CLng(Mid(txt商品To.Text, 1, 13))
                            lbl商品NmTo.Text = fncSyohn_Nm_Get(mintFromTo_Mise, mlngFromTo_Ten)
                            If txt商品To.Text = "9999999999999" Then lbl商品NmTo.Text = ""
                        End If
                    End If
                End If
            End If
        End If

        ' As with 分類, this comparison runs even when the checks above were skipped. CLng holds all
        ' thirteen digits, because "9999999999999" is well within the Long range.
        If Not IsNumeric(txt商品From.Text) Or Not IsNumeric(txt商品To.Text) Then
            ' Text that is not a number is not compared.
        ElseIf CLng(txt商品From.Text) > CLng(txt商品To.Text) Then
            objCommDB = gobjCommDB
            If objCommDB.FncGET_MSG(16, 16) Then
                CntFP.mcntFPstrMsg = objCommDB.mstrMsg_1
            End If
            CntFP.cntsubFP_Disp(5)
            txt商品To.Focus()
            mblnERR_On = True
            objCommDB = Nothing
        Else
            CntFP.mcntFPstrMsg = ""
            CntFP.cntsubFP_Disp(5)
        End If

        mblnChk_Cancel = False
        If mblnERR_On = True Then mblnChk_Cancel = True
        If txt商品To.NnsErrValue = True Then mblnChk_Cancel = True

    End Sub

    Private Sub txt商品From_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt商品From.KeyDown

        If gudt項目Data(C_商品).mintCopyFlag = 1 Then
            ' Enter or Home copies From into To for this field, except when From is empty or "0".
            If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Home Then
                If txt商品From.Text = Nothing OrElse txt商品From.Text = "0" Then
                    Exit Sub
                Else
                    txt商品To.Text = txt商品From.Text
                End If
            End If
        End If

    End Sub

#End Region

#Region "委託"
    Private Sub txt委託From_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt委託From.LostFocus
        mblnERR_On = False
        mconCONTROL = Me.ActiveControl

        ' Same pattern as the other From handlers: it skips the check when cancelled or on
        ' NnsErrValue, and otherwise refills an empty box from mlngInitFrom and keeps focus.
        If mblnChk_Cancel = True Or txt委託From.NnsErrValue = True Then
        ElseIf txt委託From.Text = Nothing Then
            txt委託From.Text = gudt項目Data(C_委託).mlngInitFrom
            txt委託From.Focus()
            mblnERR_On = True
        End If

        mblnChk_Cancel = False
        If mblnERR_On = True Then mblnChk_Cancel = True
        If txt委託From.NnsErrValue = True Then mblnChk_Cancel = True

    End Sub

    Private Sub txt委託To_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt委託To.LostFocus
        mblnERR_On = False
        mconCONTROL = Me.ActiveControl

        ' The empty check and the comparison run only when no cancel is pending and the box
        ' reports no NnsErrValue.
        If mblnChk_Cancel = True Or txt委託To.NnsErrValue = True Then
        Else
            If txt委託To.Text = Nothing Then
                txt委託To.Text = gudt項目Data(C_委託).mlngInitTo
                txt委託To.Focus()
                mblnERR_On = True
            End If

            If Not IsNumeric(txt委託From.Text) Or Not IsNumeric(txt委託To.Text) Then
                ' Text that is not a number is not compared.
            ElseIf CLng(txt委託From.Text) > CLng(txt委託To.Text) Then
                Dim objCommDB As clsCommDB.mclsCommDB
                objCommDB = gobjCommDB
                If objCommDB.FncGET_MSG(16, 16) Then
                    CntFP.mcntFPstrMsg = objCommDB.mstrMsg_1
                End If
                CntFP.cntsubFP_Disp(5)
                txt委託To.Focus()
                mblnERR_On = True
                objCommDB = Nothing
            Else
                CntFP.mcntFPstrMsg = ""
                CntFP.cntsubFP_Disp(5)
            End If
        End If

        mblnChk_Cancel = False
        If mblnERR_On = True Then mblnChk_Cancel = True
        If txt委託To.NnsErrValue = True Then mblnChk_Cancel = True

    End Sub

    Private Sub txt委託From_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt委託From.KeyDown

        ' Enter only, with an empty or "0" From never copied.
        If gudt項目Data(C_委託).mintCopyFlag = 1 Then
            If e.KeyCode = Keys.Enter Then
                If txt委託From.Text = Nothing OrElse txt委託From.Text = "0" Then
                    Exit Sub
                Else
                    txt委託To.Text = txt委託From.Text
                End If
            End If
        End If

    End Sub
#End Region

#Region "客層"
    Private Sub txt客層From_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt客層From.LostFocus


        mblnERR_On = False
        mconCONTROL = Me.ActiveControl

        ' An empty From gets mlngInitFrom, and focus stays here with the error flag set.
        If mblnChk_Cancel = True Or txt客層From.NnsErrValue = True Then
        ElseIf txt客層From.Text = Nothing Then
            txt客層From.Text = gudt項目Data(C_客層).mlngInitFrom
            txt客層From.Focus()
            mblnERR_On = True
        End If

        mblnChk_Cancel = False
        If mblnERR_On = True Then mblnChk_Cancel = True
        If txt客層From.NnsErrValue = True Then mblnChk_Cancel = True

    End Sub
    Private Sub txt客層To_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt客層To.LostFocus

        mblnERR_On = False
        mconCONTROL = Me.ActiveControl

        If mblnChk_Cancel = True Or txt客層To.NnsErrValue = True Then
        Else
            If txt客層To.Text = Nothing Then
                txt客層To.Text = gudt項目Data(C_客層).mlngInitTo
                txt客層To.Focus()
                mblnERR_On = True
            End If

            ' Non-numeric text in either box skips the comparison, and the message area keeps its
            ' current text.
            If Not IsNumeric(txt客層From.Text) Or Not IsNumeric(txt客層To.Text) Then
                ' Text that is not a number is not compared.
            ElseIf CLng(txt客層From.Text) > CLng(txt客層To.Text) Then
                Dim objCommDB As clsCommDB.mclsCommDB
                objCommDB = gobjCommDB
                If objCommDB.FncGET_MSG(16, 16) Then
                    CntFP.mcntFPstrMsg = objCommDB.mstrMsg_1
                End If
                CntFP.cntsubFP_Disp(5)
                txt客層To.Focus()
                mblnERR_On = True
                objCommDB = Nothing
            Else
                CntFP.mcntFPstrMsg = ""
                CntFP.cntsubFP_Disp(5)
            End If
        End If

        mblnChk_Cancel = False
        If mblnERR_On = True Then mblnChk_Cancel = True
        If txt客層To.NnsErrValue = True Then mblnChk_Cancel = True

    End Sub
    Private Sub txt客層From_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt客層From.KeyDown

        If gudt項目Data(C_客層).mintCopyFlag = 1 Then
            ' Enter only, with an empty or "0" From never copied.
            If e.KeyCode = Keys.Enter Then
                If txt客層From.Text = Nothing OrElse txt客層From.Text = "0" Then
                    Exit Sub
                Else
                    txt客層To.Text = txt客層From.Text
                End If
            End If
        End If

    End Sub
#End Region

#Region "年月"
    Private Sub txt年月From_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt年月From.LostFocus
        Dim mintGet_Ym As Integer

        mblnERR_On = False
        mconCONTROL = Me.ActiveControl

        If mblnChk_Cancel = True Or txt年月From.NnsErrValue = True Then
        ElseIf txt年月From.Text = Nothing Then
            ' The default comes from the first six characters of gintSTART_Date shown with a
            ' slash. For example, 12345678 gives "123456", which is formatted as "1234/56".
            mintGet_Ym = CInt(Mid(CStr(gintSTART_Date), 1, 6))
            txt年月From.Text = Format(mintGet_Ym, "0000/00")
            txt年月From.Focus()
            mblnERR_On = True
        End If

        ' This copy sits outside the cancel check, so To is overwritten on every leave of From
        ' once its text passes IsDate, including right after a default was filled in.
        If gudt項目Data(C_年月).mintCopyFlag = 1 Then
            If IsDate(txt年月From.Text) = True Then
                txt年月To.Text = txt年月From.Text
            End If
        End If

        mblnChk_Cancel = False
        If mblnERR_On = True Then mblnChk_Cancel = True
        If txt年月From.NnsErrValue = True Then mblnChk_Cancel = True

    End Sub

    Private Sub txt年月To_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt年月To.LostFocus
        Dim mintGet_Ym As Integer

        mblnERR_On = False
        mconCONTROL = Me.ActiveControl

        If mblnChk_Cancel = True Or txt年月To.NnsErrValue = True Then
        Else
            If txt年月To.Text = Nothing Then
                ' An empty To gets the same six-character default from gintSTART_Date as the From
                ' box.
                mintGet_Ym = CInt(Mid(CStr(gintSTART_Date), 1, 6))
                txt年月To.Text = Format(mintGet_Ym, "0000/00")
                txt年月To.Focus()
                mblnERR_On = True
            End If
            ' Slashes are removed before the values are checked and compared, so "1234/05" becomes
            ' 123405 and the two months compare as plain numbers.
            If Not IsNumeric(Replace(txt年月From.Text, "/", "")) Or Not IsNumeric(Replace(txt年月To.Text, "/", "")) Then
                ' Text that is not a number is not compared.
            ElseIf CLng(Replace(txt年月From.Text, "/", "")) > CLng(Replace(txt年月To.Text, "/", "")) Then
                Dim objCommDB As clsCommDB.mclsCommDB
                objCommDB = gobjCommDB
                If objCommDB.FncGET_MSG(16, 16) Then
                    CntFP.mcntFPstrMsg = objCommDB.mstrMsg_1
                End If
                CntFP.cntsubFP_Disp(5)
                txt年月To.Focus()
                mblnERR_On = True
                objCommDB = Nothing
            Else
                CntFP.mcntFPstrMsg = ""
                CntFP.cntsubFP_Disp(5)
            End If
        End If

        ' Sets mblnChk_Cancel from this call's error or NnsErrValue, as every other LostFocus
        ' handler in this file does.
        mblnChk_Cancel = False
        If mblnERR_On = True Then mblnChk_Cancel = True
        If txt年月To.NnsErrValue = True Then mblnChk_Cancel = True

    End Sub
#End Region

End Class
