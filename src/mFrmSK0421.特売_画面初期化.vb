' Handles the from/to range for 特売 codes on this form, and resets every range field on the form to
' its start values. The LostFocus handlers fill an empty box with its configured default and check
' that From is not above To. Any failure moves focus back to the box. They share mblnChk_Cancel
' and mblnERR_On, so the next LostFocus skips its check while focus is being pulled back. Each
' combo box widens while its list is open and shrinks when it closes; a chosen row copies its code
' and name from gdtbToknm. sub画面初期化 fills each From/To pair, clears the name labels, enables the
' function keys and sets the first focus.
Option Strict Off
Option Explicit On
Imports System.Data.OracleClient
Partial Public Class mFrmSK0421
	Inherits System.Windows.Forms.Form
#Region "特売"
	Private Sub txt特売From_LostFocus(ByVal sender As Object, ByVal eventArgs As System.EventArgs) Handles txt特売From.LostFocus
		
		' mblnERR_On is reset on each call and becomes True only if this handler pulls focus back
		' to the box.
		mblnERR_On = False
		' Records the form's active control at the moment this box loses focus.
		mconCONTROL = Me.ActiveControl
		
		' If an earlier handler left mblnChk_Cancel set, or the box reports its own error, the
		' check is skipped. This early exit never reaches the reset below, so the flag stays set.
		If mblnChk_Cancel Or txt特売From.NnsErrValue = True Then
			Exit Sub
		Else
			' An empty box gets the configured From default and keeps focus, and the call counts
			' as an error so the next LostFocus is skipped.
			If txt特売From.Text = Nothing Then
				txt特売From.Text = gudt項目Data(C_特売).mlngInitFrom
				txt特売From.Focus()
				mblnERR_On = True
			End If
		End If
		
		' The flag is recomputed here: it ends True when this handler refocused the box or the box
		' has an error, and False otherwise.
		mblnChk_Cancel = False
		If mblnERR_On = True Then
			mblnChk_Cancel = True
		End If
		
		If txt特売From.NnsErrValue = True Then
			mblnChk_Cancel = True
		End If
		
	End Sub
	
	Private Sub txt特売To_LostFocus(ByVal sender As Object, ByVal eventArgs As System.EventArgs) Handles txt特売To.LostFocus
		
		mblnERR_On = False
		mconCONTROL = Me.ActiveControl
		
		If mblnChk_Cancel Or txt特売To.NnsErrValue = True Then
			Exit Sub
		Else
			If txt特売To.Text = Nothing Then
				txt特売To.Text = gudt項目Data(C_特売).mlngInitTo
				txt特売To.Focus()
				mblnERR_On = True
			End If
			' CLng runs only after both texts pass IsNumeric. For example, From "12" and To "5"
			' shows the message and refocuses To, while From "5" and To "12" clears the message.
			If Not IsNumeric(txt特売From.Text) Or Not IsNumeric(txt特売To.Text) Then
				' Text that is not a number is not compared.
			ElseIf CLng(txt特売From.Text) > CLng(txt特売To.Text) Then
				With gobjCommDB
					' The text is copied only when FncGET_MSG returns True. Otherwise
					' cntsubFP_Disp shows whatever mcntFPstrMsg already held.
					If .FncGET_MSG(16, 16) = True Then
						CntFP.mcntFPstrMsg = .mstrMsg_1
					End If
					CntFP.cntsubFP_Disp(5)
					txt特売To.Focus()
					mblnERR_On = True
				End With
			Else
				' A valid or equal range clears the message area by displaying empty text.
				CntFP.mcntFPstrMsg = ""
				CntFP.cntsubFP_Disp(5)
			End If
		End If
		
		mblnChk_Cancel = False
		If mblnERR_On = True Then
			mblnChk_Cancel = True
		End If
		
		If txt特売To.NnsErrValue = True Then
			mblnChk_Cancel = True
		End If
		
	End Sub
	
	'+---------------------------------+
	'| Enter key押された時の処理       |
	'+---------------------------------+
	Private Sub txt特売From_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt特売From.KeyDown
		
		' When mintCopyFlag is 1, Enter copies a From value other than empty or "0" into To, so
		' one code becomes a one-value range. Empty or "0" leaves To as it is.
		If gudt項目Data(C_特売).mintCopyFlag = 1 Then
			If e.KeyCode = System.Windows.Forms.Keys.Enter Then
				If txt特売From.Text = Nothing Then
					Exit Sub
				ElseIf txt特売From.Text = "0" Then 
					Exit Sub
				Else
					txt特売To.Text = txt特売From.Text
				End If
			End If
		End If
		
	End Sub
	
	'+---------------------------------+
	'|  DoubleClick(Enterキー)         |
	'+---------------------------------+
	Private Sub txt特売From_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt特売From.DoubleClick
		' Double-clicking either box runs the same processing as clicking the label.
		subタグ処理()
	End Sub
	
	'+---------------------------------+
	'|  DoubleClick(Enterキー)         |
	'+---------------------------------+
	Private Sub txt特売To_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt特売To.DoubleClick
		subタグ処理()
	End Sub
	
	Private Sub lbl特売_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbl特売.MouseClick
		'項目別特殊処理
		If gudt項目Data(C_特売).mintToTxtFlag = 1 Then
			' When mintToTxtFlag is 1, the label click does nothing.
			Exit Sub
		End If
		
		'項目より続行
		subタグ処理()
	End Sub
	
	'+---------------------------------+
	'|  Dropdownime                   |
	'+---------------------------------+
	
	Private Sub cbo特売From_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo特売From.DropDown
		' While its list is open, the combo box is widened to C_ComboBoxWidth at the row's Y
		' position plus 6, with at most 10 items shown.
		cbo特売From.SetBounds(C_ComboBoxX_From, gudt項目Data(C_特売).mintPosY + 6, C_ComboBoxWidth, 20)
		cbo特売From.MaxDropDownItems = 10
	End Sub
	
	Private Sub cbo特売To_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo特売To.DropDown
		cbo特売To.SetBounds(C_ComboBoxX_To, gudt項目Data(C_特売).mintPosY + 6, C_ComboBoxWidth, 20)
		cbo特売To.MaxDropDownItems = 10
	End Sub
	
	Private Sub cbo特売From_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo特売From.DropDownClosed
		' On close, the combo box shrinks back to 20 by 20 at the _Min X position on the same row.
		cbo特売From.SetBounds(C_ComboBoxX_From_Min, gudt項目Data(C_特売).mintPosY + 6, 20, 20)
		cbo特売From.Refresh()
		txt特売To.Focus()
	End Sub
	
	Private Sub cbo特売To_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo特売To.DropDownClosed
		cbo特売To.SetBounds(C_ComboBoxX_To_Min, gudt項目Data(C_特売).mintPosY + 6, 20, 20)
		cbo特売To.Refresh()
		txt特売To.Focus()
	End Sub
	
	'+---------------------------------+
	'|  選択された際の処理            |
	'+---------------------------------+
	Private Sub cbo特売From_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo特売From.SelectionChangeCommitted
		Dim dr As DataRow
		
		' SelectedIndex is used directly as a row index into gdtbToknm, so the combo items must be
		' in the same order as the table rows. With the "##0" format, a CD of 7 gives "7" and 123
		' gives "123".
		dr = gdtbToknm.Rows(cbo特売From.SelectedIndex)
		txt特売From.Text = Format(CInt(dr("CD")), "##0")
		lbl特売NmFrom.Text = dr("NM")
		' Returning focus to the text box means the code is checked by its LostFocus handler when
		' the user leaves it.
		txt特売From.Focus()
	End Sub
	
	Private Sub cbo特売To_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo特売To.SelectionChangeCommitted
		Dim dr As DataRow
		
		dr = gdtbToknm.Rows(cbo特売To.SelectedIndex)
		txt特売To.Text = Format(CInt(dr("CD")), "##0")
		lbl特売NmTo.Text = dr("NM")
		txt特売To.Focus()
	End Sub
	
#End Region
#Region "画面初期化"
	'+------------------------------+
	' 画面初期化処理
	'+------------------------------+
	Private Sub sub画面初期化()
		
		'掃除
		txt日付From.Text = Format(gintSTART_Date, "0000/00/00")
		' The hours and minutes of the hhmmss start time become HH:MM, e.g. 93015 gives "09:30".
		txt時間From.Text = Format(CInt(Mid(Format(gintSTART_Time, "000000"), 1, 4)), "00:00")
		' Code fields take their From defaults from gudt項目Data; date fields take gintSTART_Date
		' with slashes inserted by "0000/00/00".
		txt店舗From.Text = CStr(gudt項目Data(C_店舗).mlngInitFrom)
		' When gintIni処理店舗 equals CONCH_CD_99999, the 移動先店舗 pair uses the 店舗 defaults. Otherwise
		' both its From and To are set to that single store code.
		If gintIni処理店舗 = CONCH_CD_99999 Then
			txt移動先店舗From.Text = CStr(gudt項目Data(C_店舗).mlngInitFrom)
		Else
			txt移動先店舗From.Text = CStr(gintIni処理店舗)
		End If
		txt大分類From.Text = CStr(gudt項目Data(C_大分).mlngInitFrom)
		txt分類From.Text = CStr(gudt項目Data(C_分類).mlngInitFrom)
		txt部門From.Text = CStr(gudt項目Data(C_部門).mlngInitFrom)
		txt仕入From.Text = CStr(gudt項目Data(C_仕入).mlngInitFrom)
		txtメーカーFrom.Text = CStr(gudt項目Data(C_メーカー).mlngInitFrom)
		txtクラスFrom.Text = CStr(gudt項目Data(C_クラス).mlngInitFrom)
		txt商品From.Text = CStr(gudt項目Data(C_商品).mlngInitFrom)
		txt担当From.Text = CStr(gudt項目Data(C_担当).mlngInitFrom)
		txt顧客From.Text = CStr(gudt項目Data(C_顧客).mlngInitFrom)
		txt客層From.Text = CStr(gudt項目Data(C_客層).mlngInitFrom)
		txt酒級From.Text = CStr(gudt項目Data(C_酒級).mlngInitFrom)
		txtレジ番号From.Text = CStr(gudt項目Data(C_レジ番号).mlngInitFrom)
		txt棚番号From.Text = CStr(gudt項目Data(C_棚番号).mlngInitFrom)
		txt端末番号From.Text = CStr(gudt項目Data(C_端末番号).mlngInitFrom)
		txt区分From.Text = CStr(gudt項目Data(C_区分).mlngInitFrom)
		txt振替区分From.Text = CStr(gudt項目Data(C_振替区分).mlngInitFrom)
		txt伝票番号From.Text = CStr(gudt項目Data(C_伝票番号).mlngInitFrom)
		txt特売From.Text = CStr(gudt項目Data(C_特売).mlngInitFrom)
		txt委託From.Text = CStr(gudt項目Data(C_委託).mlngInitFrom)
		' 年月 takes the first six characters of the start date number. For example, 123456
		' formatted with "0000/00" gives "1234/56".
		txt年月From.Text = Format(CInt(Mid(gintSTART_Date, 1, 6)), "0000/00")
		txt伝票日付From.Text = Format(gintSTART_Date, "0000/00/00")
		txt入荷日付From.Text = Format(gintSTART_Date, "0000/00/00")
		txt発注日付From.Text = Format(gintSTART_Date, "0000/00/00")
		txtダミー1From.Text = CStr(gudt項目Data(C_ダミー1).mlngInitFrom)
		txtダミー2From.Text = CStr(gudt項目Data(C_ダミー2).mlngInitFrom)
		txtダミー3From.Text = CStr(gudt項目Data(C_ダミー3).mlngInitFrom)
		
		' The To side repeats the From pattern with mlngInitTo, so the dates and time start as a
		' one-value range.
		txt日付To.Text = Format(gintSTART_Date, "0000/00/00")
		txt時間To.Text = Format(CInt(Mid(Format(gintSTART_Time, "000000"), 1, 4)), "00:00")
		txt店舗To.Text = CStr(gudt項目Data(C_店舗).mlngInitTo)
		If gintIni処理店舗 = CONCH_CD_99999 Then
			txt移動先店舗To.Text = CStr(gudt項目Data(C_店舗).mlngInitTo)
		Else
			txt移動先店舗To.Text = CStr(gintIni処理店舗)
		End If
		txt大分類To.Text = CStr(gudt項目Data(C_大分).mlngInitTo)
		txt分類To.Text = CStr(gudt項目Data(C_分類).mlngInitTo)
		txt部門To.Text = CStr(gudt項目Data(C_部門).mlngInitTo)
		txt仕入To.Text = CStr(gudt項目Data(C_仕入).mlngInitTo)
		txtメーカーTo.Text = CStr(gudt項目Data(C_メーカー).mlngInitTo)
		txtクラスTo.Text = CStr(gudt項目Data(C_クラス).mlngInitTo)
		txt商品To.Text = CStr(gudt項目Data(C_商品).mlngInitTo)
		txt担当To.Text = CStr(gudt項目Data(C_担当).mlngInitTo)
		txt顧客To.Text = CStr(gudt項目Data(C_顧客).mlngInitTo)
		txt客層To.Text = CStr(gudt項目Data(C_客層).mlngInitTo)
		txt酒級To.Text = CStr(gudt項目Data(C_酒級).mlngInitTo)
		txtレジ番号To.Text = CStr(gudt項目Data(C_レジ番号).mlngInitTo)
		txt棚番号To.Text = CStr(gudt項目Data(C_棚番号).mlngInitTo)
		txt端末番号To.Text = CStr(gudt項目Data(C_端末番号).mlngInitTo)
		txt区分To.Text = CStr(gudt項目Data(C_区分).mlngInitTo)
		txt振替区分To.Text = CStr(gudt項目Data(C_振替区分).mlngInitTo)
		txt伝票番号To.Text = CStr(gudt項目Data(C_伝票番号).mlngInitTo)
		txt特売To.Text = CStr(gudt項目Data(C_特売).mlngInitTo)
		txt委託To.Text = CStr(gudt項目Data(C_委託).mlngInitTo)
		txt年月To.Text = Format(CInt(Mid(gintSTART_Date, 1, 6)), "0000/00")
		txt伝票日付To.Text = Format(gintSTART_Date, "0000/00/00")
		txt入荷日付To.Text = Format(gintSTART_Date, "0000/00/00")
		txt発注日付To.Text = Format(gintSTART_Date, "0000/00/00")
		txtダミー1To.Text = CStr(gudt項目Data(C_ダミー1).mlngInitTo)
		txtダミー2To.Text = CStr(gudt項目Data(C_ダミー2).mlngInitTo)
		txtダミー3To.Text = CStr(gudt項目Data(C_ダミー3).mlngInitTo)
		
		' ラベルクリア
		lbl日付NmFrom.Text = ""
		lbl日付NmTo.Text = ""
		lbl時間NmFrom.Text = ""
		lbl時間NmTo.Text = ""
		lbl店舗NmFrom.Text = ""
		lbl店舗NmTo.Text = ""
		lbl大分類NmFrom.Text = ""
		lbl大分類NmTo.Text = ""
		lbl分類NmFrom.Text = ""
		lbl分類NmTo.Text = ""
		lbl部門NmFrom.Text = ""
		lbl部門NmTo.Text = ""
		lbl仕入NmFrom.Text = ""
		lbl仕入NmTo.Text = ""
		lblメーカーNmFrom.Text = ""
		lblメーカーNmTo.Text = ""
		lblクラスNmFrom.Text = ""
		lblクラスNmTo.Text = ""
		lbl商品NmFrom.Text = ""
		lbl商品NmTo.Text = ""
		lbl担当NmFrom.Text = ""
		lbl担当NmTo.Text = ""
		lbl顧客NmFrom.Text = ""
		lbl顧客NmTo.Text = ""
		lbl客層NmFrom.Text = ""
		lbl客層NmTo.Text = ""
		lbl酒級NmFrom.Text = ""
		lbl酒級NmTo.Text = ""
		lblレジ番号NmFrom.Text = ""
		lblレジ番号NmTo.Text = ""
		lbl棚番号NmFrom.Text = ""
		lbl棚番号NmTo.Text = ""
		lbl端末番号NmFrom.Text = ""
		lbl端末番号NmTo.Text = ""
		lbl区分NmFrom.Text = ""
		lbl区分NmTo.Text = ""
		lbl振替区分NmFrom.Text = ""
		lbl振替区分NmTo.Text = ""
		lbl伝票番号NmFrom.Text = ""
		lbl伝票番号NmTo.Text = ""
		lbl特売NmFrom.Text = ""
		lbl特売NmTo.Text = ""
		lbl委託NmFrom.Text = ""
		lbl委託NmTo.Text = ""
		lbl移動先店舗NmFrom.Text = ""
		' This is the only name label filled after clearing. It is looked up from the store code
		' just written, and CInt needs that text to be numeric.
		lbl移動先店舗NmFrom.Text = fncTenpo_Nm_Get(CInt(txt移動先店舗From.Text))
		lbl移動先店舗NmTo.Text = ""
		lbl年月NmFrom.Text = ""
		lbl年月NmTo.Text = ""
		lbl伝票日付NmFrom.Text = ""
		lbl伝票日付NmTo.Text = ""
		lbl入荷日付NmFrom.Text = ""
		lbl入荷日付NmTo.Text = ""
		lbl発注日付NmFrom.Text = ""
		lbl発注日付NmTo.Text = ""
		lblダミー1NmFrom.Text = ""
		lblダミー1NmTo.Text = ""
		lblダミー2NmFrom.Text = ""
		lblダミー2NmTo.Text = ""
		lblダミー3NmFrom.Text = ""
		lblダミー3NmTo.Text = ""
		
		
		'コントロールの編集(処理単位Fkeyコントロール)
		Fkey(F終了) = True
		Fkey(F中止) = True
		Fkey(F印刷) = True
		Fkey(F即印刷) = True
		Fkey(FＰＤＦ) = True
		Fkey(FＣＳＶ) = True
		Fkey(F担当) = True
		Fkey(F設定) = True
		' subFkey_Function runs after all the Fkey flags are set, so it applies the full set in
		' one pass.
		subFkey_Function()
		
		'初期フォーカス設定
		mblnChk_Cancel = False
		' mblnChk_Cancel is cleared before the focus moves, so the first LostFocus check on a
		' range box runs normally.
		mTxtBox.Focus()
		rbn1_1.Checked = True
		
		'メモの設定
		subメモ設定(CInt(mTxtBox.Tag))
		
		' Focus ends on txt日付From with its text selected, after the memo has been set from
		' mTxtBox's Tag.
		txt日付From.Focus()
		txt日付From.SelectAll()
		
	End Sub
	
#End Region
End Class
