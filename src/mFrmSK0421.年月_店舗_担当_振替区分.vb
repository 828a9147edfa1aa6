' Handles the entry fields on mFrmSK0421 for four From/To condition pairs: a year-month pair that
' is turned into a date range, store and staff code pairs whose names are looked up in data
' tables, and a transfer-category code pair. LostFocus handlers check each field. They share the
' form-level flags mblnERR_On, mblnChk_Cancel and mintHomeFlag and the values mstrCd and mstrNm. A
' failed check sets mblnChk_Cancel, so the next LostFocus skips its checks once and then clears
' the flag. Option Strict Off allows the implicit string-to-number conversions used throughout.
Option Strict Off
Option Explicit On

Imports System
Imports System.Data
Imports System.Drawing
Imports Microsoft.VisualBasic

Partial Public Class mFrmSK0421
    Inherits System.Windows.Forms.Form

#Region "年月"
    Private Sub txt年月From_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt年月From.KeyDown
        '20040609 カーソルキーでは入力されないようにする。
        If gudt項目Data(C_年月).mintCopyFlag = 1 Then
            ' The month is copied to the To field only when From is non-empty and its digits,
            ' reformatted as 0000/00, pass IsDate. Otherwise To is left as it was.
            If e.KeyCode = System.Windows.Forms.Keys.Return Then If txt年月From.Text <> vbNullString Then If IsDate(Format(CInt(Replace(txt年月From.Text, "/", "")), "0000/00")) Then txt年月To.Text = Format(CInt(Replace(txt年月From.Text, "/", "")), "0000/00")
        End If

        ' When mintToTxtFlag is 0 the date range is built from this field alone on Enter;
        ' otherwise it is built when Enter is pressed in txt年月To.
        If gudt項目Data(C_年月).mintToTxtFlag = 0 Then
            If e.KeyCode = System.Windows.Forms.Keys.Return Then
                '当期・次期月に変換020416
                With gobjSystm
                    Dim intST, intEND As Integer
                    Dim intI As Integer
                    Dim blnRet As Boolean
                    ' The system table is re-read on every Enter, always into element 0, keyed by
                    ' the configured company.
                    ReDim .mudtSYSTM(0)
                    .mudtSYSTM(0).mintKAISYA = gintIni会社
                    blnRet = .fncシステム_get()
                    If blnRet = True Then
                        ' Slashes are removed and the text is converted implicitly to a number,
                        ' e.g. "2004/06" becomes 200406.
                        intST = Replace(txt年月From.Text.Trim, "/", "")
                        If gudt項目Data(C_年月).mintToTxtFlag = 1 Then
                            intEND = Replace(txt年月To.Text.Trim, "/", "")
                        Else
                            intEND = Replace(txt年月From.Text.Trim, "/", "")
                        End If
                        ' intI is never assigned, so it is 0 and reads the single element loaded
                        ' above.
                        g日付管理.mint期首 = .mudtSYSTM(intI).mintHAJIME
                        g日付管理.mint締日 = .mudtSYSTM(intI).mintSIME
                        g日付管理.mintStart年月度 = intST
                        g日付管理.mintEnd年月度 = intEND
                        ' Fnc年月範囲取得 turns the start and end year-months, the period start and the
                        ' closing day into start and end dates in mintStart年日付 and mintEnd年日付.
                        blnRet = g日付管理.Fnc年月範囲取得()
                        If blnRet = True Then
                            ' The dates come back as eight-digit numbers, e.g. 20040521 is shown
                            ' as "2004/05/21".
                            txt日付From.Text = Format(g日付管理.mintStart年日付, "0000/00/00")
                            txt日付To.Text = Format(g日付管理.mintEnd年日付, "0000/00/00")
                        Else
                            With gobjCommDB '1 レジ番号 2 存在しません。	
                                ' A failed conversion shows message 15 and leaves both date fields
                                ' unchanged; a failed system read does nothing.
                                If .FncGET_MSG(15, 15) Then MsgBox(.mstrMsg_1, MsgBoxStyle.OkOnly, "注意") Else
                            End With

                        End If

                    Else

                    End If
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Always runs the range conversion on Enter, with no flag check, taking the start month from
    ''' txt年月From and the end month from this field.
    ''' </summary>
    Private Sub txt年月To_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt年月To.KeyDown

        If e.KeyCode = System.Windows.Forms.Keys.Return Then
            '当期・次期月に変換020416
            With gobjSystm
                Dim intST, intEND As Integer
                Dim intI As Integer
                Dim blnRet As Boolean
                ReDim .mudtSYSTM(0)
                .mudtSYSTM(0).mintKAISYA = gintIni会社
                blnRet = .fncシステム_get()
                If blnRet = True Then
                    intST = Replace(txt年月From.Text.Trim, "/", "")
                    intEND = Replace(txt年月To.Text.Trim, "/", "")
                    g日付管理.mint期首 = .mudtSYSTM(intI).mintHAJIME
                    g日付管理.mint締日 = .mudtSYSTM(intI).mintSIME
                    g日付管理.mintStart年月度 = intST
                    g日付管理.mintEnd年月度 = intEND
                    blnRet = g日付管理.Fnc年月範囲取得()
                    If blnRet = True Then
                        txt日付From.Text = Format(g日付管理.mintStart年日付, "0000/00/00")
                        txt日付To.Text = Format(g日付管理.mintEnd年日付, "0000/00/00")
                    Else
                        With gobjCommDB '1 レジ番号 2 存在しません。	
                            If .FncGET_MSG(15, 15) Then MsgBox(.mstrMsg_1, MsgBoxStyle.OkOnly, "注意") Else
                        End With

                    End If

                Else

                End If
            End With

        End If

    End Sub

    ''' <summary>
    ''' When the text is not a date, the field is first set to the first six digits of
    ''' gintSTART_Date, e.g. 20040609 gives "2004/06", and the calendar opens on that value.
    ''' </summary>
    Private Sub txt年月From_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt年月From.DoubleClick
        If IsDate(txt年月From.Text) Then
            mclMCalenderFrom.SelectionEnd = txt年月From.Text
        Else
            txt年月From.Text = Format(CInt(Mid(gintSTART_Date, 1, 6)), "0000/00")
            mclMCalenderFrom.SelectionEnd = txt年月From.Text
        End If
        ' subタグ処理 runs before focus moves to the calendar.
        Call subタグ処理()

        mclMCalenderFrom.Focus()
    End Sub

    Private Sub txt年月To_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt年月To.DoubleClick


        'カレンダー表示用
        If IsDate(txt年月To.Text) Then
            mclMCalenderTo.SelectionEnd = txt年月To.Text
        Else
            txt年月To.Text = Format(CInt(Mid(gintSTART_Date, 1, 6)), "0000/00")
            mclMCalenderTo.SelectionEnd = txt年月To.Text
        End If
        Call subタグ処理()

        mclMCalenderTo.Focus()

    End Sub

    ''' <summary>
    ''' Does nothing when mintToTxtFlag is 1.
    ''' </summary>
    Private Sub lbl年月_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbl年月.MouseClick
        If gudt項目Data(C_年月).mintToTxtFlag = 1 Then Exit Sub

        '#Bug.020501 日付が入っているときカレンダーを開いた時表示されない。
        If IsDate(txt年月From.Text) Then
            mclMCalenderFrom.SelectionEnd = txt年月From.Text
        Else
            ' The start date is passed as a 0000/00/00 date.
            mclMCalenderFrom.SelectionEnd = Format(gintSTART_Date, "0000/00/00")
        End If


        Call subタグ処理()
        mclMCalenderFrom.Focus()
    End Sub
#End Region

#Region "店舗"

    ''' <summary>
    ''' Finds a store name by code through DataRowCollection.Find, so gdtbTenpo must have a primary
    ''' key defined. An unknown code returns an empty string instead of Nothing.
    ''' </summary>
    Private Function fncTenpo_Nm_Get(ByVal intCd As Integer) As String
        Dim objData As DataRow
        Dim key(0) As Object
        Dim mstrReturn As String

        key(0) = intCd
        objData = gdtbTenpo.Rows.Find(key)

        If objData Is Nothing Then
            mstrReturn = ""
        Else
            mstrReturn = objData.Item("NM").ToString
        End If

        Return mstrReturn
    End Function

    Private Sub txt店舗From_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt店舗From.DoubleClick
        Call subタグ処理()
    End Sub

    ''' <summary>
    ''' When mintHomeFlag is 1, the field gets mstrCd and mstrNm back and the flag is cleared
    ''' without any check. When a previous check failed or the control reports an error, checking is
    ''' skipped.
    ''' </summary>
    Private Sub txt店舗From_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt店舗From.LostFocus
        mblnERR_On = False
        ' Stores the form's active control at the moment focus leaves this field.
        mconCONTROL = Me.ActiveControl
        If mintHomeFlag = 1 Then
            txt店舗From.Text = mstrCd
            lbl店舗NmFrom.Text = mstrNm
            mintHomeFlag = 0
        ElseIf mblnChk_Cancel = True Or txt店舗From.NnsErrValue = True Then
        Else
            If txt店舗From.Text = vbNullString Then
                ' An empty field is refilled with the item's initial From value. Focus returns
                ' here and the error flag is set, so the LostFocus that follows skips its checks.
                txt店舗From.Text = gudt項目Data(C_店舗).mlngInitFrom
                txt店舗From.Focus()
                mblnERR_On = True
            Else
                Dim intData As Integer
                ' Only the first five characters form the lookup key, e.g. "123" looks up 123.
                intData = Mid(txt店舗From.Text, 1, 5)
                lbl店舗NmFrom.Text = fncTenpo_Nm_Get(intData)
                ' Exactly "0" gives a blank name even if the table has a row for code 0.
                If txt店舗From.Text = "0" Then '20040602 000も0と0として扱う
                    lbl店舗NmFrom.Text = ""
                End If
            End If
        End If

        ' With a To field shown, the register and sale lists are rebuilt only when both texts
        ' match exactly, e.g. "5" and "5". "5" and "05" clear them. Without a To field they are
        ' always rebuilt.
        If gudt項目Data(C_店舗).mintToTxtFlag = 1 Then
            If txt店舗From.Text = txt店舗To.Text Then
                Call subレジ番号コンボボックス生成()
                Call sub特売名コンボボックス生成()
            Else
                Me.cboレジ番号From.DataSource = Nothing
                Me.cboレジ番号To.DataSource = Nothing
                Me.cbo特売From.DataSource = Nothing
                Me.cbo特売To.DataSource = Nothing
            End If

        Else
            Call subレジ番号コンボボックス生成()
            Call sub特売名コンボボックス生成()
        End If


        ' mblnChk_Cancel is cleared, then set again only if this pass failed, so a skip lasts for
        ' a single LostFocus.
        mblnChk_Cancel = False
        If mblnERR_On = True Then mblnChk_Cancel = True
        If txt店舗From.NnsErrValue = True Then mblnChk_Cancel = True
    End Sub

    Private Sub txt店舗To_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt店舗To.DoubleClick
        Call subタグ処理()
    End Sub
    Private Sub txt店舗To_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt店舗To.LostFocus
        mblnERR_On = False
        mconCONTROL = Me.ActiveControl
        If mintHomeFlag = 1 Then
            txt店舗To.Text = mstrCd
            lbl店舗NmTo.Text = mstrNm
            mintHomeFlag = 0
        ElseIf mblnChk_Cancel = True Or txt店舗To.NnsErrValue = True Then
        Else
            If txt店舗To.Text = vbNullString Then
                ' An empty field is refilled with the initial To value, and focus and the error
                ' flag are handled as in the From field.
                txt店舗To.Text = gudt項目Data(C_店舗).mlngInitTo
                txt店舗To.Focus()
                mblnERR_On = True
            Else
                Dim intData As Integer
                intData = Mid(txt店舗To.Text, 1, 5)
                lbl店舗NmTo.Text = fncTenpo_Nm_Get(intData)
                ' Exactly "99999" gives a blank name.
                If txt店舗To.Text = "99999" Then
                    lbl店舗NmTo.Text = ""
                End If
            End If
        End If

        If Not IsNumeric(txt店舗From.Text) Or Not IsNumeric(txt店舗To.Text) Then
            ' Text that is not a number is not compared.
        ElseIf CLng(txt店舗From.Text) > CLng(txt店舗To.Text) Then
            With gobjCommDB '2 大きい	
                If .FncGET_MSG(16, 16) Then CntFP.mcntFPstrMsg = .mstrMsg_1 Else
            End With
            CntFP.cntsubFP_Disp(5)

            txt店舗To.Focus()
            mblnERR_On = True
        Else
            CntFP.mcntFPstrMsg = ""
            CntFP.cntsubFP_Disp(5)
        End If

        ' Runs after the range check whether or not it failed, with the same exact-text match as
        ' in the From field.
        If txt店舗From.Text = txt店舗To.Text Then

            Call subレジ番号コンボボックス生成()
            Call sub特売名コンボボックス生成()
        Else
            Me.cboレジ番号From.DataSource = Nothing
            Me.cboレジ番号To.DataSource = Nothing
            Me.cbo特売From.DataSource = Nothing
            Me.cbo特売To.DataSource = Nothing

        End If


        mblnChk_Cancel = False
        If mblnERR_On = True Then mblnChk_Cancel = True
        If txt店舗To.NnsErrValue = True Then mblnChk_Cancel = True
    End Sub

    Private Sub txt店舗From_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt店舗From.KeyDown
        '      20040228 カーソルキーでは入力されないようにする。
        If gudt項目Data(C_店舗).mintCopyFlag = 1 Then
            ' Enter or Home copies the From code to the To field, unless From is empty or exactly
            ' "0".
            If e.KeyCode = System.Windows.Forms.Keys.Return Or e.KeyCode = System.Windows.Forms.Keys.Home Then
                If txt店舗From.Text = vbNullString Then Exit Sub

                If txt店舗From.Text = "0" Then '20040629 000も0と0として扱う
                    Exit Sub
                End If

                txt店舗To.Text = txt店舗From.Text
            End If
        End If
    End Sub

    Private Sub lbl店舗_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbl店舗.MouseClick
        If gudt項目Data(C_店舗).mintToTxtFlag = 1 Then Exit Sub
        Call subタグ処理()
    End Sub

    Private Sub cbo店舗From_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo店舗From.DropDown
        ' Widens the combo to C_ComboBoxWidth while its list is open, aligned with the item's row
        ' and showing ten items at a time.
        Me.cbo店舗From.SetBounds(C_ComboBoxX_From, gudt項目Data(C_店舗).mintPosY + 6, C_ComboBoxWidth, 20)
        Me.cbo店舗From.MaxDropDownItems = 10
    End Sub
    Private Sub cbo店舗To_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo店舗To.DropDown
        Me.cbo店舗To.SetBounds(C_ComboBoxX_To, gudt項目Data(C_店舗).mintPosY + 6, C_ComboBoxWidth, 20)
        Me.cbo店舗To.MaxDropDownItems = 10
    End Sub
    Private Sub cbo店舗From_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo店舗From.DropDownClosed
        ' Shrinks the combo back to a 20 by 20 button at its resting position.
        Me.cbo店舗From.SetBounds(C_ComboBoxX_From_Min, gudt項目Data(C_店舗).mintPosY + 6, 20, 20)
        Me.cbo店舗From.Refresh()
        ' Focus goes to txt店舗To even when the From list closes.
        Me.txt店舗To.Focus()
    End Sub

    Private Sub cbo店舗To_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo店舗To.DropDownClosed
        Me.cbo店舗To.SetBounds(C_ComboBoxX_To_Min, gudt項目Data(C_店舗).mintPosY + 6, 20, 20)
        Me.cbo店舗To.Refresh()
        Me.txt店舗To.Focus()
    End Sub

    Private Sub cbo店舗From_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo店舗From.SelectionChangeCommitted
        Dim intSelectedIndex As Integer
        Dim row As DataRow
        intSelectedIndex = cbo店舗From.SelectedIndex()
        ' The selected index is used directly as a row index into gdtbTenpo, so the combo items
        ' must be in the same order as the table rows.
        row = gdtbTenpo.Rows(intSelectedIndex)
        ' "####0" adds no leading zeros, e.g. code 7 is shown as "7".
        txt店舗From.Text = Format(CInt(row.Item("CD")), "####0")
        lbl店舗NmFrom.Text = row.Item("NM")
        txt店舗From.Focus()
    End Sub

    Private Sub cbo店舗To_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo店舗To.SelectionChangeCommitted
        Dim intSelectedIndex As Integer
        Dim row As DataRow
        intSelectedIndex = cbo店舗To.SelectedIndex()
        row = gdtbTenpo.Rows(intSelectedIndex)
        txt店舗To.Text = Format(CInt(row.Item("CD")), "####0")
        lbl店舗NmTo.Text = row.Item("NM")
        txt店舗To.Focus()
    End Sub

#End Region

#Region "担当"
    ''' <summary>
    ''' Looks up a staff name in the same way as fncTenpo_Nm_Get, using gdtbTanto, which must have a
    ''' primary key. A missing code gives an empty string.
    ''' </summary>
    Private Function fncTanto_Nm_Get(ByVal intCd As Integer) As String
        Dim objData As DataRow
        Dim key(0) As Object
        Dim mstrReturn As String

        key(0) = intCd
        objData = gdtbTanto.Rows.Find(key)

        If objData Is Nothing Then
            mstrReturn = ""
        Else
            mstrReturn = objData.Item("NM").ToString
        End If

        Return mstrReturn
    End Function

    ''' <summary>
    ''' Follows the same steps as the store From field but rebuilds no combo lists afterwards.
    ''' </summary>
    Private Sub txt担当From_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt担当From.LostFocus
        mblnERR_On = False
        mconCONTROL = Me.ActiveControl
        If mintHomeFlag = 1 Then
            txt担当From.Text = mstrCd
            lbl担当NmFrom.Text = mstrNm
            mintHomeFlag = 0
        ElseIf mblnChk_Cancel = True Or txt担当From.NnsErrValue = True Then
        Else
            If txt担当From.Text = vbNullString Then
                txt担当From.Text = gudt項目Data(C_担当).mlngInitFrom
                txt担当From.Focus()
                mblnERR_On = True
            Else
                Dim intData As Integer
                intData = Mid(txt担当From.Text, 1, 5)
                lbl担当NmFrom.Text = fncTanto_Nm_Get(intData)
                If txt担当From.Text = "0" Then
                    lbl担当NmFrom.Text = ""
                End If
            End If
        End If

        mblnChk_Cancel = False
        If mblnERR_On = True Then mblnChk_Cancel = True
        If txt担当From.NnsErrValue = True Then mblnChk_Cancel = True
    End Sub

    Private Sub txt担当To_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt担当To.LostFocus
        mblnERR_On = False
        mconCONTROL = Me.ActiveControl
        If mintHomeFlag = 1 Then
            txt担当To.Text = mstrCd
            lbl担当NmTo.Text = mstrNm
            mintHomeFlag = 0
        ElseIf mblnChk_Cancel = True Or txt担当To.NnsErrValue = True Then
        Else
            If txt担当To.Text = vbNullString Then
                txt担当To.Text = gudt項目Data(C_担当).mlngInitTo
                txt担当To.Focus()
                mblnERR_On = True
            Else
                Dim intData As Integer
                intData = Mid(txt担当To.Text, 1, 5)
                lbl担当NmTo.Text = fncTanto_Nm_Get(intData)
                If txt担当To.Text = "99999" Then
                    lbl担当NmTo.Text = ""
                End If
            End If
        End If

        ' The range check runs even after the empty-field refill or the Home restore, so a
        ' refilled default is checked against the From value at once.
        If Not IsNumeric(txt担当From.Text) Or Not IsNumeric(txt担当To.Text) Then
            ' Text that is not a number is not compared.
        ElseIf CLng(txt担当From.Text) > CLng(txt担当To.Text) Then
            With gobjCommDB '2 大きい	
                If .FncGET_MSG(16, 16) Then CntFP.mcntFPstrMsg = .mstrMsg_1 Else
            End With
            CntFP.cntsubFP_Disp(5)

            txt担当To.Focus()
            mblnERR_On = True
        Else
            CntFP.mcntFPstrMsg = ""
            CntFP.cntsubFP_Disp(5)
        End If


        mblnChk_Cancel = False
        If mblnERR_On = True Then mblnChk_Cancel = True
        If txt担当To.NnsErrValue = True Then mblnChk_Cancel = True
    End Sub


    Private Sub txt担当From_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt担当From.KeyDown
        '20040228 カーソルキーでは入力されないようにする。
        If gudt項目Data(C_担当).mintCopyFlag = 1 Then
            ' Enter or Home copies the From code to the To field, except when From is empty or
            ' exactly "0".
            If e.KeyCode = System.Windows.Forms.Keys.Return Or e.KeyCode = System.Windows.Forms.Keys.Home Then
                If txt担当From.Text = vbNullString Then Exit Sub

                If txt担当From.Text = "0" Then
                    Exit Sub
                End If

                txt担当To.Text = txt担当From.Text
            End If
        End If
    End Sub


    Private Sub txt担当From_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt担当From.DoubleClick
        Call subタグ処理()
    End Sub

    Private Sub txt担当To_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt担当To.DoubleClick
        Call subタグ処理()
    End Sub

    Private Sub lbl担当_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbl担当.MouseClick
        If gudt項目Data(C_担当).mintToTxtFlag = 1 Then Exit Sub
        Call subタグ処理()
    End Sub

    Private Sub cbo担当From_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo担当From.DropDown
        Me.cbo担当From.SetBounds(C_ComboBoxX_From, gudt項目Data(C_担当).mintPosY + 6, C_ComboBoxWidth, 20)
        Me.cbo担当From.MaxDropDownItems = 10
    End Sub

    Private Sub cbo担当To_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo担当To.DropDown
        Me.cbo担当To.SetBounds(C_ComboBoxX_To, gudt項目Data(C_担当).mintPosY + 6, C_ComboBoxWidth, 20)
        Me.cbo担当To.MaxDropDownItems = 10
    End Sub

    Private Sub cbo担当From_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo担当From.DropDownClosed
        Me.cbo担当From.SetBounds(C_ComboBoxX_From_Min, gudt項目Data(C_担当).mintPosY + 6, 20, 20)
        Me.cbo担当From.Refresh()
        Me.txt担当To.Focus()
    End Sub

    Private Sub cbo担当To_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo担当To.DropDownClosed
        Me.cbo担当To.SetBounds(C_ComboBoxX_To_Min, gudt項目Data(C_担当).mintPosY + 6, 20, 20)
        Me.cbo担当To.Refresh()
        Me.txt担当To.Focus()
    End Sub

    Private Sub cbo担当From_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo担当From.SelectionChangeCommitted
        Dim intSelectedIndex As Integer
        Dim row As DataRow
        intSelectedIndex = cbo担当From.SelectedIndex()
        ' The index into gdtbTanto assumes the combo and the table list staff in the same order.
        row = gdtbTanto.Rows(intSelectedIndex)
        txt担当From.Text = Format(CInt(row.Item("CD")), "####0")
        lbl担当NmFrom.Text = row.Item("NM")
        txt担当From.Focus()
    End Sub

    Private Sub cbo担当To_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo担当To.SelectionChangeCommitted
        Dim intSelectedIndex As Integer
        Dim row As DataRow
        intSelectedIndex = cbo担当To.SelectedIndex()
        row = gdtbTanto.Rows(intSelectedIndex)
        txt担当To.Text = Format(CInt(row.Item("CD")), "####0")
        lbl担当NmTo.Text = row.Item("NM")
        txt担当To.Focus()
    End Sub
#End Region

#Region "振替区分"

    ''' <summary>
    ''' Only an empty value is checked: it is refilled with the initial From value and focus
    ''' returns. There is no name lookup for this item.
    ''' </summary>
    Private Sub txt振替区分From_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt振替区分From.LostFocus
        mblnERR_On = False
        mconCONTROL = Me.ActiveControl
        If mblnChk_Cancel = True Or txt振替区分From.NnsErrValue = True Then
        Else
            If txt振替区分From.Text = vbNullString Then
                txt振替区分From.Text = gudt項目Data(C_振替区分).mlngInitFrom
                txt振替区分From.Focus()
                mblnERR_On = True
            End If
        End If

        mblnChk_Cancel = False
        If mblnERR_On = True Then mblnChk_Cancel = True
        If txt振替区分From.NnsErrValue = True Then mblnChk_Cancel = True

    End Sub

    Private Sub txt振替区分To_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt振替区分To.LostFocus
        mblnERR_On = False
        mconCONTROL = Me.ActiveControl
        If mblnChk_Cancel = True Or txt振替区分To.NnsErrValue = True Then
        Else
            If txt振替区分To.Text = vbNullString Then
                txt振替区分To.Text = gudt項目Data(C_振替区分).mlngInitTo
                txt振替区分To.Focus()
                mblnERR_On = True
            End If

            ' Unlike the store and staff To fields, the range check sits inside the else branch,
            ' so it is skipped when a previous check failed or the control reports an error.
            If Not IsNumeric(txt振替区分From.Text) Or Not IsNumeric(txt振替区分To.Text) Then
                ' Text that is not a number is not compared.
            ElseIf CLng(txt振替区分From.Text) > CLng(txt振替区分To.Text) Then
                With gobjCommDB '2 大きい	
                    If .FncGET_MSG(16, 16) Then CntFP.mcntFPstrMsg = .mstrMsg_1 Else
                End With
                CntFP.cntsubFP_Disp(5)

                txt振替区分To.Focus()
                mblnERR_On = True
            Else
                CntFP.mcntFPstrMsg = ""
                CntFP.cntsubFP_Disp(5)
            End If

        End If

        mblnChk_Cancel = False
        If mblnERR_On = True Then mblnChk_Cancel = True
        If txt振替区分To.NnsErrValue = True Then mblnChk_Cancel = True
    End Sub

    Private Sub txt振替区分From_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt振替区分From.KeyDown
        '20040228 カーソルキーでは入力されないようにする。
        If gudt項目Data(C_振替区分).mintCopyFlag = 1 Then
            ' Copies only on Enter, not on Home as the store and staff fields do.
            If e.KeyCode = System.Windows.Forms.Keys.Return Then

                If txt振替区分From.Text = vbNullString Then Exit Sub
                If txt振替区分From.Text = "0" Then '20041217 000も0と0として扱う
                    Exit Sub
                End If
                txt振替区分To.Text = txt振替区分From.Text
            End If
        End If
    End Sub

#End Region
End Class
