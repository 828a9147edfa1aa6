Imports System.Environment
Imports system
Imports Microsoft.VisualBasic

Partial Public Class mFrmSK0421
    Inherits System.Windows.Forms.Form

#Region " Windows フォーム デザイナで生成されたコード "

    Friend WithEvents CntFP As cntFkeyPanel.cntFkeyPanel
    Private WithEvents txt時間From As NnsTextBox.NnsTextBox
    Friend WithEvents lbl時間 As System.Windows.Forms.Label
    Friend WithEvents lbl店舗 As System.Windows.Forms.Label
    Private WithEvents txt店舗From As NnsTextBox.NnsTextBox
    Friend WithEvents lbl大分類 As System.Windows.Forms.Label
    Private WithEvents txt大分類From As NnsTextBox.NnsTextBox
    Friend WithEvents lbl分類 As System.Windows.Forms.Label
    Private WithEvents txt分類From As NnsTextBox.NnsTextBox
    Friend WithEvents lblMemo1 As System.Windows.Forms.Label
    Friend WithEvents CntHP As cntHaedPanel.cntHeadPanel
    Friend WithEvents lbl処理区分 As System.Windows.Forms.Label
    Friend WithEvents lbl部門 As System.Windows.Forms.Label
    Private WithEvents txt部門From As NnsTextBox.NnsTextBox
    Private WithEvents txt日付From As NnsTextBox.NnsTextBox
    Friend WithEvents lbl日付 As System.Windows.Forms.Label
    Friend WithEvents lbl仕入 As System.Windows.Forms.Label
    Friend WithEvents lblメーカー As System.Windows.Forms.Label
    Friend WithEvents lblクラス As System.Windows.Forms.Label
    Friend WithEvents lbl商品 As System.Windows.Forms.Label
    Friend WithEvents lbl担当 As System.Windows.Forms.Label
    Friend WithEvents lbl顧客 As System.Windows.Forms.Label
    Friend WithEvents lbl客層 As System.Windows.Forms.Label
    Friend WithEvents lbl酒級 As System.Windows.Forms.Label
    Friend WithEvents lbl棚番号 As System.Windows.Forms.Label
    Friend WithEvents lbl端末番号 As System.Windows.Forms.Label
    Private WithEvents txt仕入From As NnsTextBox.NnsTextBox
    Private WithEvents txtメーカーFrom As NnsTextBox.NnsTextBox
    Private WithEvents txtクラスFrom As NnsTextBox.NnsTextBox
    Private WithEvents txt商品From As NnsTextBox.NnsTextBox
    Private WithEvents txt商品To As NnsTextBox.NnsTextBox
    Private WithEvents txtクラスTo As NnsTextBox.NnsTextBox
    Private WithEvents txtメーカーTo As NnsTextBox.NnsTextBox
    Private WithEvents txt仕入To As NnsTextBox.NnsTextBox
    Private WithEvents txt日付To As NnsTextBox.NnsTextBox
    Private WithEvents txt部門To As NnsTextBox.NnsTextBox

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.mclMCalenderFrom = New System.Windows.Forms.MonthCalendar
        Me.mclMCalenderTo = New System.Windows.Forms.MonthCalendar
        Me.lbl日付 = New System.Windows.Forms.Label
        Me.lbl日付から = New System.Windows.Forms.Label
        Me.txt日付From = New NnsTextBox.NnsTextBox
        Me.txt日付To = New NnsTextBox.NnsTextBox
        Me.lbl日付NmFrom = New System.Windows.Forms.Label
        Me.lbl日付NmTo = New System.Windows.Forms.Label
        Me.lbl日付Note = New System.Windows.Forms.Label
        Me.cbo日付From = New System.Windows.Forms.ComboBox
        Me.cbo日付To = New System.Windows.Forms.ComboBox
        Me.lbl時間 = New System.Windows.Forms.Label
        Me.lbl時間から = New System.Windows.Forms.Label
        Me.txt時間From = New NnsTextBox.NnsTextBox
        Me.txt時間To = New NnsTextBox.NnsTextBox
        Me.lbl時間NmFrom = New System.Windows.Forms.Label
        Me.lbl時間NmTo = New System.Windows.Forms.Label
        Me.lbl時間Note = New System.Windows.Forms.Label
        Me.cbo時間From = New System.Windows.Forms.ComboBox
        Me.cbo時間To = New System.Windows.Forms.ComboBox
        Me.lbl店舗 = New System.Windows.Forms.Label
        Me.lbl店舗から = New System.Windows.Forms.Label
        Me.txt店舗From = New NnsTextBox.NnsTextBox
        Me.txt店舗To = New NnsTextBox.NnsTextBox
        Me.lbl店舗NmFrom = New System.Windows.Forms.Label
        Me.lbl店舗NmTo = New System.Windows.Forms.Label
        Me.lbl店舗Note = New System.Windows.Forms.Label
        Me.cbo店舗From = New System.Windows.Forms.ComboBox
        Me.cbo店舗To = New System.Windows.Forms.ComboBox
        Me.lbl大分類 = New System.Windows.Forms.Label
        Me.lbl大分類から = New System.Windows.Forms.Label
        Me.txt大分類From = New NnsTextBox.NnsTextBox
        Me.txt大分類To = New NnsTextBox.NnsTextBox
        Me.lbl大分類NmFrom = New System.Windows.Forms.Label
        Me.lbl大分類NmTo = New System.Windows.Forms.Label
        Me.lbl大分類Note = New System.Windows.Forms.Label
        Me.cbo大分類From = New System.Windows.Forms.ComboBox
        Me.cbo大分類To = New System.Windows.Forms.ComboBox
        Me.lbl分類 = New System.Windows.Forms.Label
        Me.lbl分類から = New System.Windows.Forms.Label
        Me.txt分類From = New NnsTextBox.NnsTextBox
        Me.txt分類To = New NnsTextBox.NnsTextBox
        Me.lbl分類NmFrom = New System.Windows.Forms.Label
        Me.lbl分類NmTo = New System.Windows.Forms.Label
        Me.lbl分類Note = New System.Windows.Forms.Label
        Me.cbo分類From = New System.Windows.Forms.ComboBox
        Me.cbo分類To = New System.Windows.Forms.ComboBox
        Me.lbl部門 = New System.Windows.Forms.Label
        Me.lbl部門から = New System.Windows.Forms.Label
        Me.txt部門From = New NnsTextBox.NnsTextBox
        Me.txt部門To = New NnsTextBox.NnsTextBox
        Me.lbl部門NmFrom = New System.Windows.Forms.Label
        Me.lbl部門NmTo = New System.Windows.Forms.Label
        Me.lbl部門Note = New System.Windows.Forms.Label
        Me.cbo部門From = New System.Windows.Forms.ComboBox
        Me.cbo部門To = New System.Windows.Forms.ComboBox
        Me.lbl仕入 = New System.Windows.Forms.Label
        Me.lbl仕入から = New System.Windows.Forms.Label
        Me.txt仕入From = New NnsTextBox.NnsTextBox
        Me.txt仕入To = New NnsTextBox.NnsTextBox
        Me.lbl仕入NmFrom = New System.Windows.Forms.Label
        Me.lbl仕入NmTo = New System.Windows.Forms.Label
        Me.lbl仕入Note = New System.Windows.Forms.Label
        Me.cbo仕入From = New System.Windows.Forms.ComboBox
        Me.cbo仕入To = New System.Windows.Forms.ComboBox
        Me.lblメーカー = New System.Windows.Forms.Label
        Me.lblメーカーから = New System.Windows.Forms.Label
        Me.txtメーカーFrom = New NnsTextBox.NnsTextBox
        Me.txtメーカーTo = New NnsTextBox.NnsTextBox
        Me.lblメーカーNmFrom = New System.Windows.Forms.Label
        Me.lblメーカーNmTo = New System.Windows.Forms.Label
        Me.lblメーカーNote = New System.Windows.Forms.Label
        Me.cboメーカーFrom = New System.Windows.Forms.ComboBox
        Me.cboメーカーTo = New System.Windows.Forms.ComboBox
        Me.lblクラス = New System.Windows.Forms.Label
        Me.lblクラスから = New System.Windows.Forms.Label
        Me.txtクラスFrom = New NnsTextBox.NnsTextBox
        Me.txtクラスTo = New NnsTextBox.NnsTextBox
        Me.lblクラスNmFrom = New System.Windows.Forms.Label
        Me.lblクラスNmTo = New System.Windows.Forms.Label
        Me.lblクラスNote = New System.Windows.Forms.Label
        Me.cboクラスFrom = New System.Windows.Forms.ComboBox
        Me.cboクラスTo = New System.Windows.Forms.ComboBox
        Me.lbl商品 = New System.Windows.Forms.Label
        Me.lbl商品から = New System.Windows.Forms.Label
        Me.txt商品From = New NnsTextBox.NnsTextBox
        Me.txt商品To = New NnsTextBox.NnsTextBox
        Me.lbl商品NmFrom = New System.Windows.Forms.Label
        Me.lbl商品NmTo = New System.Windows.Forms.Label
        Me.lbl商品Note = New System.Windows.Forms.Label
        Me.cbo商品From = New System.Windows.Forms.ComboBox
        Me.cbo商品To = New System.Windows.Forms.ComboBox
        Me.lbl担当 = New System.Windows.Forms.Label
        Me.lbl担当から = New System.Windows.Forms.Label
        Me.txt担当From = New NnsTextBox.NnsTextBox
        Me.txt担当To = New NnsTextBox.NnsTextBox
        Me.lbl担当NmFrom = New System.Windows.Forms.Label
        Me.lbl担当NmTo = New System.Windows.Forms.Label
        Me.lbl担当Note = New System.Windows.Forms.Label
        Me.cbo担当From = New System.Windows.Forms.ComboBox
        Me.cbo担当To = New System.Windows.Forms.ComboBox
        Me.lbl顧客 = New System.Windows.Forms.Label
        Me.lbl顧客から = New System.Windows.Forms.Label
        Me.txt顧客From = New NnsTextBox.NnsTextBox
        Me.txt顧客To = New NnsTextBox.NnsTextBox
        Me.lbl顧客NmFrom = New System.Windows.Forms.Label
        Me.lbl顧客NmTo = New System.Windows.Forms.Label
        Me.lbl顧客Note = New System.Windows.Forms.Label
        Me.cbo顧客From = New System.Windows.Forms.ComboBox
        Me.cbo顧客To = New System.Windows.Forms.ComboBox
        Me.lbl客層 = New System.Windows.Forms.Label
        Me.lbl客層から = New System.Windows.Forms.Label
        Me.txt客層From = New NnsTextBox.NnsTextBox
        Me.txt客層To = New NnsTextBox.NnsTextBox
        Me.lbl客層NmFrom = New System.Windows.Forms.Label
        Me.lbl客層NmTo = New System.Windows.Forms.Label
        Me.lbl客層Note = New System.Windows.Forms.Label
        Me.cbo客層From = New System.Windows.Forms.ComboBox
        Me.cbo客層To = New System.Windows.Forms.ComboBox
        Me.lbl酒級 = New System.Windows.Forms.Label
        Me.lbl酒級から = New System.Windows.Forms.Label
        Me.txt酒級From = New NnsTextBox.NnsTextBox
        Me.txt酒級To = New NnsTextBox.NnsTextBox
        Me.lbl酒級NmFrom = New System.Windows.Forms.Label
        Me.lbl酒級NmTo = New System.Windows.Forms.Label
        Me.lbl酒級Note = New System.Windows.Forms.Label
        Me.cbo酒級From = New System.Windows.Forms.ComboBox
        Me.cbo酒級To = New System.Windows.Forms.ComboBox
        Me.lblレジ番号 = New System.Windows.Forms.Label
        Me.lblレジ番号から = New System.Windows.Forms.Label
        Me.txtレジ番号From = New NnsTextBox.NnsTextBox
        Me.txtレジ番号To = New NnsTextBox.NnsTextBox
        Me.lblレジ番号NmFrom = New System.Windows.Forms.Label
        Me.lblレジ番号NmTo = New System.Windows.Forms.Label
        Me.lblレジ番号Note = New System.Windows.Forms.Label
        Me.cboレジ番号From = New System.Windows.Forms.ComboBox
        Me.cboレジ番号To = New System.Windows.Forms.ComboBox
        Me.lbl棚番号 = New System.Windows.Forms.Label
        Me.lbl棚番号から = New System.Windows.Forms.Label
        Me.txt棚番号From = New NnsTextBox.NnsTextBox
        Me.txt棚番号To = New NnsTextBox.NnsTextBox
        Me.lbl棚番号NmFrom = New System.Windows.Forms.Label
        Me.lbl棚番号NmTo = New System.Windows.Forms.Label
        Me.lbl棚番号Note = New System.Windows.Forms.Label
        Me.cbo棚番号From = New System.Windows.Forms.ComboBox
        Me.cbo棚番号To = New System.Windows.Forms.ComboBox
        Me.lbl端末番号 = New System.Windows.Forms.Label
        Me.lbl端末番号から = New System.Windows.Forms.Label
        Me.txt端末番号From = New NnsTextBox.NnsTextBox
        Me.txt端末番号To = New NnsTextBox.NnsTextBox
        Me.lbl端末番号NmFrom = New System.Windows.Forms.Label
        Me.lbl端末番号NmTo = New System.Windows.Forms.Label
        Me.lbl端末番号Note = New System.Windows.Forms.Label
        Me.cbo端末番号From = New System.Windows.Forms.ComboBox
        Me.cbo端末番号To = New System.Windows.Forms.ComboBox
        Me.lbl区分 = New System.Windows.Forms.Label
        Me.lbl区分から = New System.Windows.Forms.Label
        Me.txt区分From = New NnsTextBox.NnsTextBox
        Me.txt区分To = New NnsTextBox.NnsTextBox
        Me.lbl区分NmFrom = New System.Windows.Forms.Label
        Me.lbl区分NmTo = New System.Windows.Forms.Label
        Me.lbl区分Note = New System.Windows.Forms.Label
        Me.cbo区分From = New System.Windows.Forms.ComboBox
        Me.cbo区分To = New System.Windows.Forms.ComboBox
        Me.lbl振替区分 = New System.Windows.Forms.Label
        Me.lbl振替区分から = New System.Windows.Forms.Label
        Me.txt振替区分From = New NnsTextBox.NnsTextBox
        Me.txt振替区分To = New NnsTextBox.NnsTextBox
        Me.lbl振替区分NmFrom = New System.Windows.Forms.Label
        Me.lbl振替区分NmTo = New System.Windows.Forms.Label
        Me.lbl振替区分Note = New System.Windows.Forms.Label
        Me.cbo振替区分From = New System.Windows.Forms.ComboBox
        Me.cbo振替区分To = New System.Windows.Forms.ComboBox
        Me.lbl伝票番号 = New System.Windows.Forms.Label
        Me.lbl伝票番号から = New System.Windows.Forms.Label
        Me.txt伝票番号From = New NnsTextBox.NnsTextBox
        Me.txt伝票番号To = New NnsTextBox.NnsTextBox
        Me.lbl伝票番号NmFrom = New System.Windows.Forms.Label
        Me.lbl伝票番号NmTo = New System.Windows.Forms.Label
        Me.lbl伝票番号Note = New System.Windows.Forms.Label
        Me.cbo伝票番号From = New System.Windows.Forms.ComboBox
        Me.cbo伝票番号To = New System.Windows.Forms.ComboBox
        Me.lbl特売 = New System.Windows.Forms.Label
        Me.lbl特売から = New System.Windows.Forms.Label
        Me.txt特売From = New NnsTextBox.NnsTextBox
        Me.txt特売To = New NnsTextBox.NnsTextBox
        Me.lbl特売NmFrom = New System.Windows.Forms.Label
        Me.lbl特売NmTo = New System.Windows.Forms.Label
        Me.lbl特売Note = New System.Windows.Forms.Label
        Me.cbo特売From = New System.Windows.Forms.ComboBox
        Me.cbo特売To = New System.Windows.Forms.ComboBox
        Me.lbl委託 = New System.Windows.Forms.Label
        Me.lbl委託から = New System.Windows.Forms.Label
        Me.txt委託From = New NnsTextBox.NnsTextBox
        Me.txt委託To = New NnsTextBox.NnsTextBox
        Me.lbl委託NmFrom = New System.Windows.Forms.Label
        Me.lbl委託NmTo = New System.Windows.Forms.Label
        Me.lbl委託Note = New System.Windows.Forms.Label
        Me.cbo委託From = New System.Windows.Forms.ComboBox
        Me.cbo委託To = New System.Windows.Forms.ComboBox
        Me.lbl移動先店舗 = New System.Windows.Forms.Label
        Me.lbl移動先店舗から = New System.Windows.Forms.Label
        Me.txt移動先店舗From = New NnsTextBox.NnsTextBox
        Me.txt移動先店舗To = New NnsTextBox.NnsTextBox
        Me.lbl移動先店舗NmFrom = New System.Windows.Forms.Label
        Me.lbl移動先店舗NmTo = New System.Windows.Forms.Label
        Me.lbl移動先店舗Note = New System.Windows.Forms.Label
        Me.cbo移動先店舗From = New System.Windows.Forms.ComboBox
        Me.cbo移動先店舗To = New System.Windows.Forms.ComboBox
        Me.lbl年月 = New System.Windows.Forms.Label
        Me.lbl年月から = New System.Windows.Forms.Label
        Me.txt年月From = New NnsTextBox.NnsTextBox
        Me.txt年月To = New NnsTextBox.NnsTextBox
        Me.lbl年月NmFrom = New System.Windows.Forms.Label
        Me.lbl年月NmTo = New System.Windows.Forms.Label
        Me.lbl年月Note = New System.Windows.Forms.Label
        Me.cbo年月From = New System.Windows.Forms.ComboBox
        Me.cbo年月To = New System.Windows.Forms.ComboBox
        Me.lbl伝票日付 = New System.Windows.Forms.Label
        Me.lbl伝票日付から = New System.Windows.Forms.Label
        Me.txt伝票日付From = New NnsTextBox.NnsTextBox
        Me.txt伝票日付To = New NnsTextBox.NnsTextBox
        Me.lbl伝票日付NmFrom = New System.Windows.Forms.Label
        Me.lbl伝票日付NmTo = New System.Windows.Forms.Label
        Me.lbl伝票日付Note = New System.Windows.Forms.Label
        Me.cbo伝票日付From = New System.Windows.Forms.ComboBox
        Me.cbo伝票日付To = New System.Windows.Forms.ComboBox
        Me.lbl入荷日付 = New System.Windows.Forms.Label
        Me.lbl入荷日付から = New System.Windows.Forms.Label
        Me.txt入荷日付From = New NnsTextBox.NnsTextBox
        Me.txt入荷日付To = New NnsTextBox.NnsTextBox
        Me.lbl入荷日付NmFrom = New System.Windows.Forms.Label
        Me.lbl入荷日付NmTo = New System.Windows.Forms.Label
        Me.lbl入荷日付Note = New System.Windows.Forms.Label
        Me.cbo入荷日付From = New System.Windows.Forms.ComboBox
        Me.cbo入荷日付To = New System.Windows.Forms.ComboBox
        Me.lbl発注日付 = New System.Windows.Forms.Label
        Me.lbl発注日付から = New System.Windows.Forms.Label
        Me.txt発注日付From = New NnsTextBox.NnsTextBox
        Me.txt発注日付To = New NnsTextBox.NnsTextBox
        Me.lbl発注日付NmFrom = New System.Windows.Forms.Label
        Me.lbl発注日付NmTo = New System.Windows.Forms.Label
        Me.lbl発注日付Note = New System.Windows.Forms.Label
        Me.cbo発注日付From = New System.Windows.Forms.ComboBox
        Me.cbo発注日付To = New System.Windows.Forms.ComboBox
        Me.lblダミー1 = New System.Windows.Forms.Label
        Me.lblダミー1から = New System.Windows.Forms.Label
        Me.txtダミー1From = New NnsTextBox.NnsTextBox
        Me.txtダミー1To = New NnsTextBox.NnsTextBox
        Me.lblダミー1NmFrom = New System.Windows.Forms.Label
        Me.lblダミー1NmTo = New System.Windows.Forms.Label
        Me.lblダミー1Note = New System.Windows.Forms.Label
        Me.cboダミー1From = New System.Windows.Forms.ComboBox
        Me.cboダミー1To = New System.Windows.Forms.ComboBox
        Me.lblダミー2 = New System.Windows.Forms.Label
        Me.lblダミー2から = New System.Windows.Forms.Label
        Me.txtダミー2From = New NnsTextBox.NnsTextBox
        Me.txtダミー2To = New NnsTextBox.NnsTextBox
        Me.lblダミー2NmFrom = New System.Windows.Forms.Label
        Me.lblダミー2NmTo = New System.Windows.Forms.Label
        Me.lblダミー2Note = New System.Windows.Forms.Label
        Me.cboダミー2From = New System.Windows.Forms.ComboBox
        Me.cboダミー2To = New System.Windows.Forms.ComboBox
        Me.lblダミー3 = New System.Windows.Forms.Label
        Me.lblダミー3から = New System.Windows.Forms.Label
        Me.txtダミー3From = New NnsTextBox.NnsTextBox
        Me.txtダミー3To = New NnsTextBox.NnsTextBox
        Me.lblダミー3NmFrom = New System.Windows.Forms.Label
        Me.lblダミー3NmTo = New System.Windows.Forms.Label
        Me.lblダミー3Note = New System.Windows.Forms.Label
        Me.cboダミー3From = New System.Windows.Forms.ComboBox
        Me.cboダミー3To = New System.Windows.Forms.ComboBox
        Me.CntHP = New cntHaedPanel.cntHeadPanel
        Me.CntFP = New cntFkeyPanel.cntFkeyPanel
        Me.lbl処理区分 = New System.Windows.Forms.Label
        Me.lblMemo1 = New System.Windows.Forms.Label
        Me.gbxMain1 = New System.Windows.Forms.GroupBox
        Me.gbxMain2 = New System.Windows.Forms.GroupBox
        Me.rbn1_1 = New System.Windows.Forms.RadioButton
        Me.rbn2_1 = New System.Windows.Forms.RadioButton
        Me.rbn3_1 = New System.Windows.Forms.RadioButton
        Me.rbn4_1 = New System.Windows.Forms.RadioButton
        Me.rbn1_2 = New System.Windows.Forms.RadioButton
        Me.rbn2_2 = New System.Windows.Forms.RadioButton
        Me.rbn3_2 = New System.Windows.Forms.RadioButton
        Me.rbn4_2 = New System.Windows.Forms.RadioButton
        Me.gbxMain1.SuspendLayout()
        Me.gbxMain2.SuspendLayout()
        Me.SuspendLayout()
        '
        '日付 (C_日付 = 1)
        '
        Me.lbl日付.Enabled = False
        Me.lbl日付.Location = New System.Drawing.Point(220, 156)
        Me.lbl日付.Name = "lbl日付"
        Me.lbl日付.Size = New System.Drawing.Size(145, 20)
        Me.lbl日付.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl日付.Visible = False
        Me.lbl日付から.Enabled = False
        Me.lbl日付から.Location = New System.Drawing.Point(575, 156)
        Me.lbl日付から.Name = "lbl日付から"
        Me.lbl日付から.Size = New System.Drawing.Size(30, 20)
        Me.lbl日付から.Text = "～"
        Me.lbl日付から.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl日付から.Visible = False
        Me.txt日付From.Enabled = False
        Me.txt日付From.Location = New System.Drawing.Point(372, 156)
        Me.txt日付From.Name = "txt日付From"
        Me.txt日付From.Size = New System.Drawing.Size(180, 19)
        Me.txt日付From.Tag = 1
        Me.txt日付From.Visible = False
        Me.txt日付To.Enabled = False
        Me.txt日付To.Location = New System.Drawing.Point(607, 156)
        Me.txt日付To.Name = "txt日付To"
        Me.txt日付To.Size = New System.Drawing.Size(180, 19)
        Me.txt日付To.Tag = 2
        Me.txt日付To.Visible = False
        Me.lbl日付NmFrom.Enabled = False
        Me.lbl日付NmFrom.Location = New System.Drawing.Point(372, 184)
        Me.lbl日付NmFrom.Name = "lbl日付NmFrom"
        Me.lbl日付NmFrom.Size = New System.Drawing.Size(230, 16)
        Me.lbl日付NmFrom.Visible = False
        Me.lbl日付NmTo.Enabled = False
        Me.lbl日付NmTo.Location = New System.Drawing.Point(607, 184)
        Me.lbl日付NmTo.Name = "lbl日付NmTo"
        Me.lbl日付NmTo.Size = New System.Drawing.Size(230, 16)
        Me.lbl日付NmTo.Visible = False
        Me.lbl日付Note.Enabled = False
        Me.lbl日付Note.Location = New System.Drawing.Point(372, 184)
        Me.lbl日付Note.Name = "lbl日付Note"
        Me.lbl日付Note.Size = New System.Drawing.Size(465, 16)
        Me.lbl日付Note.Visible = False
        Me.cbo日付From.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo日付From.Enabled = False
        Me.cbo日付From.Location = New System.Drawing.Point(555, 156)
        Me.cbo日付From.Name = "cbo日付From"
        Me.cbo日付From.Size = New System.Drawing.Size(20, 20)
        Me.cbo日付From.TabStop = False
        Me.cbo日付From.Visible = False
        Me.cbo日付To.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo日付To.Enabled = False
        Me.cbo日付To.Location = New System.Drawing.Point(790, 156)
        Me.cbo日付To.Name = "cbo日付To"
        Me.cbo日付To.Size = New System.Drawing.Size(20, 20)
        Me.cbo日付To.TabStop = False
        Me.cbo日付To.Visible = False
        '
        '時間 (C_時間 = 2)
        '
        Me.lbl時間.Enabled = False
        Me.lbl時間.Location = New System.Drawing.Point(220, 106)
        Me.lbl時間.Name = "lbl時間"
        Me.lbl時間.Size = New System.Drawing.Size(145, 20)
        Me.lbl時間.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl時間.Visible = False
        Me.lbl時間から.Enabled = False
        Me.lbl時間から.Location = New System.Drawing.Point(575, 106)
        Me.lbl時間から.Name = "lbl時間から"
        Me.lbl時間から.Size = New System.Drawing.Size(30, 20)
        Me.lbl時間から.Text = "～"
        Me.lbl時間から.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl時間から.Visible = False
        Me.txt時間From.Enabled = False
        Me.txt時間From.Location = New System.Drawing.Point(372, 106)
        Me.txt時間From.Name = "txt時間From"
        Me.txt時間From.Size = New System.Drawing.Size(180, 19)
        Me.txt時間From.Tag = 3
        Me.txt時間From.Visible = False
        Me.txt時間To.Enabled = False
        Me.txt時間To.Location = New System.Drawing.Point(607, 106)
        Me.txt時間To.Name = "txt時間To"
        Me.txt時間To.Size = New System.Drawing.Size(180, 19)
        Me.txt時間To.Tag = 4
        Me.txt時間To.Visible = False
        Me.lbl時間NmFrom.Enabled = False
        Me.lbl時間NmFrom.Location = New System.Drawing.Point(372, 134)
        Me.lbl時間NmFrom.Name = "lbl時間NmFrom"
        Me.lbl時間NmFrom.Size = New System.Drawing.Size(230, 16)
        Me.lbl時間NmFrom.Visible = False
        Me.lbl時間NmTo.Enabled = False
        Me.lbl時間NmTo.Location = New System.Drawing.Point(607, 134)
        Me.lbl時間NmTo.Name = "lbl時間NmTo"
        Me.lbl時間NmTo.Size = New System.Drawing.Size(230, 16)
        Me.lbl時間NmTo.Visible = False
        Me.lbl時間Note.Enabled = False
        Me.lbl時間Note.Location = New System.Drawing.Point(372, 134)
        Me.lbl時間Note.Name = "lbl時間Note"
        Me.lbl時間Note.Size = New System.Drawing.Size(465, 16)
        Me.lbl時間Note.Visible = False
        Me.cbo時間From.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo時間From.Enabled = False
        Me.cbo時間From.Location = New System.Drawing.Point(555, 106)
        Me.cbo時間From.Name = "cbo時間From"
        Me.cbo時間From.Size = New System.Drawing.Size(20, 20)
        Me.cbo時間From.TabStop = False
        Me.cbo時間From.Visible = False
        Me.cbo時間To.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo時間To.Enabled = False
        Me.cbo時間To.Location = New System.Drawing.Point(790, 106)
        Me.cbo時間To.Name = "cbo時間To"
        Me.cbo時間To.Size = New System.Drawing.Size(20, 20)
        Me.cbo時間To.TabStop = False
        Me.cbo時間To.Visible = False
        '
        '店舗 (C_店舗 = 3)
        '
        Me.lbl店舗.Enabled = False
        Me.lbl店舗.Location = New System.Drawing.Point(220, 206)
        Me.lbl店舗.Name = "lbl店舗"
        Me.lbl店舗.Size = New System.Drawing.Size(145, 20)
        Me.lbl店舗.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl店舗.Visible = False
        Me.lbl店舗から.Enabled = False
        Me.lbl店舗から.Location = New System.Drawing.Point(575, 206)
        Me.lbl店舗から.Name = "lbl店舗から"
        Me.lbl店舗から.Size = New System.Drawing.Size(30, 20)
        Me.lbl店舗から.Text = "～"
        Me.lbl店舗から.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl店舗から.Visible = False
        Me.txt店舗From.Enabled = False
        Me.txt店舗From.Location = New System.Drawing.Point(372, 206)
        Me.txt店舗From.Name = "txt店舗From"
        Me.txt店舗From.Size = New System.Drawing.Size(180, 19)
        Me.txt店舗From.Tag = 5
        Me.txt店舗From.Visible = False
        Me.txt店舗To.Enabled = False
        Me.txt店舗To.Location = New System.Drawing.Point(607, 206)
        Me.txt店舗To.Name = "txt店舗To"
        Me.txt店舗To.Size = New System.Drawing.Size(180, 19)
        Me.txt店舗To.Tag = 6
        Me.txt店舗To.Visible = False
        Me.lbl店舗NmFrom.Enabled = False
        Me.lbl店舗NmFrom.Location = New System.Drawing.Point(372, 234)
        Me.lbl店舗NmFrom.Name = "lbl店舗NmFrom"
        Me.lbl店舗NmFrom.Size = New System.Drawing.Size(230, 16)
        Me.lbl店舗NmFrom.Visible = False
        Me.lbl店舗NmTo.Enabled = False
        Me.lbl店舗NmTo.Location = New System.Drawing.Point(607, 234)
        Me.lbl店舗NmTo.Name = "lbl店舗NmTo"
        Me.lbl店舗NmTo.Size = New System.Drawing.Size(230, 16)
        Me.lbl店舗NmTo.Visible = False
        Me.lbl店舗Note.Enabled = False
        Me.lbl店舗Note.Location = New System.Drawing.Point(372, 234)
        Me.lbl店舗Note.Name = "lbl店舗Note"
        Me.lbl店舗Note.Size = New System.Drawing.Size(465, 16)
        Me.lbl店舗Note.Visible = False
        Me.cbo店舗From.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo店舗From.Enabled = False
        Me.cbo店舗From.Location = New System.Drawing.Point(555, 206)
        Me.cbo店舗From.Name = "cbo店舗From"
        Me.cbo店舗From.Size = New System.Drawing.Size(20, 20)
        Me.cbo店舗From.TabStop = False
        Me.cbo店舗From.Visible = False
        Me.cbo店舗To.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo店舗To.Enabled = False
        Me.cbo店舗To.Location = New System.Drawing.Point(790, 206)
        Me.cbo店舗To.Name = "cbo店舗To"
        Me.cbo店舗To.Size = New System.Drawing.Size(20, 20)
        Me.cbo店舗To.TabStop = False
        Me.cbo店舗To.Visible = False
        '
        '大分類 (C_大分 = 4)
        '
        Me.lbl大分類.Enabled = False
        Me.lbl大分類.Location = New System.Drawing.Point(220, 106)
        Me.lbl大分類.Name = "lbl大分類"
        Me.lbl大分類.Size = New System.Drawing.Size(145, 20)
        Me.lbl大分類.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl大分類.Visible = False
        Me.lbl大分類から.Enabled = False
        Me.lbl大分類から.Location = New System.Drawing.Point(575, 106)
        Me.lbl大分類から.Name = "lbl大分類から"
        Me.lbl大分類から.Size = New System.Drawing.Size(30, 20)
        Me.lbl大分類から.Text = "～"
        Me.lbl大分類から.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl大分類から.Visible = False
        Me.txt大分類From.Enabled = False
        Me.txt大分類From.Location = New System.Drawing.Point(372, 106)
        Me.txt大分類From.Name = "txt大分類From"
        Me.txt大分類From.Size = New System.Drawing.Size(180, 19)
        Me.txt大分類From.Tag = 7
        Me.txt大分類From.Visible = False
        Me.txt大分類To.Enabled = False
        Me.txt大分類To.Location = New System.Drawing.Point(607, 106)
        Me.txt大分類To.Name = "txt大分類To"
        Me.txt大分類To.Size = New System.Drawing.Size(180, 19)
        Me.txt大分類To.Tag = 8
        Me.txt大分類To.Visible = False
        Me.lbl大分類NmFrom.Enabled = False
        Me.lbl大分類NmFrom.Location = New System.Drawing.Point(372, 134)
        Me.lbl大分類NmFrom.Name = "lbl大分類NmFrom"
        Me.lbl大分類NmFrom.Size = New System.Drawing.Size(230, 16)
        Me.lbl大分類NmFrom.Visible = False
        Me.lbl大分類NmTo.Enabled = False
        Me.lbl大分類NmTo.Location = New System.Drawing.Point(607, 134)
        Me.lbl大分類NmTo.Name = "lbl大分類NmTo"
        Me.lbl大分類NmTo.Size = New System.Drawing.Size(230, 16)
        Me.lbl大分類NmTo.Visible = False
        Me.lbl大分類Note.Enabled = False
        Me.lbl大分類Note.Location = New System.Drawing.Point(372, 134)
        Me.lbl大分類Note.Name = "lbl大分類Note"
        Me.lbl大分類Note.Size = New System.Drawing.Size(465, 16)
        Me.lbl大分類Note.Visible = False
        Me.cbo大分類From.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo大分類From.Enabled = False
        Me.cbo大分類From.Location = New System.Drawing.Point(555, 106)
        Me.cbo大分類From.Name = "cbo大分類From"
        Me.cbo大分類From.Size = New System.Drawing.Size(20, 20)
        Me.cbo大分類From.TabStop = False
        Me.cbo大分類From.Visible = False
        Me.cbo大分類To.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo大分類To.Enabled = False
        Me.cbo大分類To.Location = New System.Drawing.Point(790, 106)
        Me.cbo大分類To.Name = "cbo大分類To"
        Me.cbo大分類To.Size = New System.Drawing.Size(20, 20)
        Me.cbo大分類To.TabStop = False
        Me.cbo大分類To.Visible = False
        '
        '分類 (C_分類 = 5)
        '
        Me.lbl分類.Enabled = False
        Me.lbl分類.Location = New System.Drawing.Point(220, 106)
        Me.lbl分類.Name = "lbl分類"
        Me.lbl分類.Size = New System.Drawing.Size(145, 20)
        Me.lbl分類.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl分類.Visible = False
        Me.lbl分類から.Enabled = False
        Me.lbl分類から.Location = New System.Drawing.Point(575, 106)
        Me.lbl分類から.Name = "lbl分類から"
        Me.lbl分類から.Size = New System.Drawing.Size(30, 20)
        Me.lbl分類から.Text = "～"
        Me.lbl分類から.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl分類から.Visible = False
        Me.txt分類From.Enabled = False
        Me.txt分類From.Location = New System.Drawing.Point(372, 106)
        Me.txt分類From.Name = "txt分類From"
        Me.txt分類From.Size = New System.Drawing.Size(180, 19)
        Me.txt分類From.Tag = 9
        Me.txt分類From.Visible = False
        Me.txt分類To.Enabled = False
        Me.txt分類To.Location = New System.Drawing.Point(607, 106)
        Me.txt分類To.Name = "txt分類To"
        Me.txt分類To.Size = New System.Drawing.Size(180, 19)
        Me.txt分類To.Tag = 10
        Me.txt分類To.Visible = False
        Me.lbl分類NmFrom.Enabled = False
        Me.lbl分類NmFrom.Location = New System.Drawing.Point(372, 134)
        Me.lbl分類NmFrom.Name = "lbl分類NmFrom"
        Me.lbl分類NmFrom.Size = New System.Drawing.Size(230, 16)
        Me.lbl分類NmFrom.Visible = False
        Me.lbl分類NmTo.Enabled = False
        Me.lbl分類NmTo.Location = New System.Drawing.Point(607, 134)
        Me.lbl分類NmTo.Name = "lbl分類NmTo"
        Me.lbl分類NmTo.Size = New System.Drawing.Size(230, 16)
        Me.lbl分類NmTo.Visible = False
        Me.lbl分類Note.Enabled = False
        Me.lbl分類Note.Location = New System.Drawing.Point(372, 134)
        Me.lbl分類Note.Name = "lbl分類Note"
        Me.lbl分類Note.Size = New System.Drawing.Size(465, 16)
        Me.lbl分類Note.Visible = False
        Me.cbo分類From.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo分類From.Enabled = False
        Me.cbo分類From.Location = New System.Drawing.Point(555, 106)
        Me.cbo分類From.Name = "cbo分類From"
        Me.cbo分類From.Size = New System.Drawing.Size(20, 20)
        Me.cbo分類From.TabStop = False
        Me.cbo分類From.Visible = False
        Me.cbo分類To.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo分類To.Enabled = False
        Me.cbo分類To.Location = New System.Drawing.Point(790, 106)
        Me.cbo分類To.Name = "cbo分類To"
        Me.cbo分類To.Size = New System.Drawing.Size(20, 20)
        Me.cbo分類To.TabStop = False
        Me.cbo分類To.Visible = False
        '
        '部門 (C_部門 = 6)
        '
        Me.lbl部門.Enabled = False
        Me.lbl部門.Location = New System.Drawing.Point(220, 256)
        Me.lbl部門.Name = "lbl部門"
        Me.lbl部門.Size = New System.Drawing.Size(145, 20)
        Me.lbl部門.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl部門.Visible = False
        Me.lbl部門から.Enabled = False
        Me.lbl部門から.Location = New System.Drawing.Point(575, 256)
        Me.lbl部門から.Name = "lbl部門から"
        Me.lbl部門から.Size = New System.Drawing.Size(30, 20)
        Me.lbl部門から.Text = "～"
        Me.lbl部門から.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl部門から.Visible = False
        Me.txt部門From.Enabled = False
        Me.txt部門From.Location = New System.Drawing.Point(372, 256)
        Me.txt部門From.Name = "txt部門From"
        Me.txt部門From.Size = New System.Drawing.Size(180, 19)
        Me.txt部門From.Tag = 11
        Me.txt部門From.Visible = False
        Me.txt部門To.Enabled = False
        Me.txt部門To.Location = New System.Drawing.Point(607, 256)
        Me.txt部門To.Name = "txt部門To"
        Me.txt部門To.Size = New System.Drawing.Size(180, 19)
        Me.txt部門To.Tag = 12
        Me.txt部門To.Visible = False
        Me.lbl部門NmFrom.Enabled = False
        Me.lbl部門NmFrom.Location = New System.Drawing.Point(372, 284)
        Me.lbl部門NmFrom.Name = "lbl部門NmFrom"
        Me.lbl部門NmFrom.Size = New System.Drawing.Size(230, 16)
        Me.lbl部門NmFrom.Visible = False
        Me.lbl部門NmTo.Enabled = False
        Me.lbl部門NmTo.Location = New System.Drawing.Point(607, 284)
        Me.lbl部門NmTo.Name = "lbl部門NmTo"
        Me.lbl部門NmTo.Size = New System.Drawing.Size(230, 16)
        Me.lbl部門NmTo.Visible = False
        Me.lbl部門Note.Enabled = False
        Me.lbl部門Note.Location = New System.Drawing.Point(372, 284)
        Me.lbl部門Note.Name = "lbl部門Note"
        Me.lbl部門Note.Size = New System.Drawing.Size(465, 16)
        Me.lbl部門Note.Visible = False
        Me.cbo部門From.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo部門From.Enabled = False
        Me.cbo部門From.Location = New System.Drawing.Point(555, 256)
        Me.cbo部門From.Name = "cbo部門From"
        Me.cbo部門From.Size = New System.Drawing.Size(20, 20)
        Me.cbo部門From.TabStop = False
        Me.cbo部門From.Visible = False
        Me.cbo部門To.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo部門To.Enabled = False
        Me.cbo部門To.Location = New System.Drawing.Point(790, 256)
        Me.cbo部門To.Name = "cbo部門To"
        Me.cbo部門To.Size = New System.Drawing.Size(20, 20)
        Me.cbo部門To.TabStop = False
        Me.cbo部門To.Visible = False
        '
        '仕入 (C_仕入 = 7)
        '
        Me.lbl仕入.Enabled = False
        Me.lbl仕入.Location = New System.Drawing.Point(220, 106)
        Me.lbl仕入.Name = "lbl仕入"
        Me.lbl仕入.Size = New System.Drawing.Size(145, 20)
        Me.lbl仕入.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl仕入.Visible = False
        Me.lbl仕入から.Enabled = False
        Me.lbl仕入から.Location = New System.Drawing.Point(575, 106)
        Me.lbl仕入から.Name = "lbl仕入から"
        Me.lbl仕入から.Size = New System.Drawing.Size(30, 20)
        Me.lbl仕入から.Text = "～"
        Me.lbl仕入から.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl仕入から.Visible = False
        Me.txt仕入From.Enabled = False
        Me.txt仕入From.Location = New System.Drawing.Point(372, 106)
        Me.txt仕入From.Name = "txt仕入From"
        Me.txt仕入From.Size = New System.Drawing.Size(180, 19)
        Me.txt仕入From.Tag = 13
        Me.txt仕入From.Visible = False
        Me.txt仕入To.Enabled = False
        Me.txt仕入To.Location = New System.Drawing.Point(607, 106)
        Me.txt仕入To.Name = "txt仕入To"
        Me.txt仕入To.Size = New System.Drawing.Size(180, 19)
        Me.txt仕入To.Tag = 14
        Me.txt仕入To.Visible = False
        Me.lbl仕入NmFrom.Enabled = False
        Me.lbl仕入NmFrom.Location = New System.Drawing.Point(372, 134)
        Me.lbl仕入NmFrom.Name = "lbl仕入NmFrom"
        Me.lbl仕入NmFrom.Size = New System.Drawing.Size(230, 16)
        Me.lbl仕入NmFrom.Visible = False
        Me.lbl仕入NmTo.Enabled = False
        Me.lbl仕入NmTo.Location = New System.Drawing.Point(607, 134)
        Me.lbl仕入NmTo.Name = "lbl仕入NmTo"
        Me.lbl仕入NmTo.Size = New System.Drawing.Size(230, 16)
        Me.lbl仕入NmTo.Visible = False
        Me.lbl仕入Note.Enabled = False
        Me.lbl仕入Note.Location = New System.Drawing.Point(372, 134)
        Me.lbl仕入Note.Name = "lbl仕入Note"
        Me.lbl仕入Note.Size = New System.Drawing.Size(465, 16)
        Me.lbl仕入Note.Visible = False
        Me.cbo仕入From.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo仕入From.Enabled = False
        Me.cbo仕入From.Location = New System.Drawing.Point(555, 106)
        Me.cbo仕入From.Name = "cbo仕入From"
        Me.cbo仕入From.Size = New System.Drawing.Size(20, 20)
        Me.cbo仕入From.TabStop = False
        Me.cbo仕入From.Visible = False
        Me.cbo仕入To.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo仕入To.Enabled = False
        Me.cbo仕入To.Location = New System.Drawing.Point(790, 106)
        Me.cbo仕入To.Name = "cbo仕入To"
        Me.cbo仕入To.Size = New System.Drawing.Size(20, 20)
        Me.cbo仕入To.TabStop = False
        Me.cbo仕入To.Visible = False
        '
        'メーカー (C_メーカー = 8)
        '
        Me.lblメーカー.Enabled = False
        Me.lblメーカー.Location = New System.Drawing.Point(220, 106)
        Me.lblメーカー.Name = "lblメーカー"
        Me.lblメーカー.Size = New System.Drawing.Size(145, 20)
        Me.lblメーカー.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblメーカー.Visible = False
        Me.lblメーカーから.Enabled = False
        Me.lblメーカーから.Location = New System.Drawing.Point(575, 106)
        Me.lblメーカーから.Name = "lblメーカーから"
        Me.lblメーカーから.Size = New System.Drawing.Size(30, 20)
        Me.lblメーカーから.Text = "～"
        Me.lblメーカーから.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblメーカーから.Visible = False
        Me.txtメーカーFrom.Enabled = False
        Me.txtメーカーFrom.Location = New System.Drawing.Point(372, 106)
        Me.txtメーカーFrom.Name = "txtメーカーFrom"
        Me.txtメーカーFrom.Size = New System.Drawing.Size(180, 19)
        Me.txtメーカーFrom.Tag = 15
        Me.txtメーカーFrom.Visible = False
        Me.txtメーカーTo.Enabled = False
        Me.txtメーカーTo.Location = New System.Drawing.Point(607, 106)
        Me.txtメーカーTo.Name = "txtメーカーTo"
        Me.txtメーカーTo.Size = New System.Drawing.Size(180, 19)
        Me.txtメーカーTo.Tag = 16
        Me.txtメーカーTo.Visible = False
        Me.lblメーカーNmFrom.Enabled = False
        Me.lblメーカーNmFrom.Location = New System.Drawing.Point(372, 134)
        Me.lblメーカーNmFrom.Name = "lblメーカーNmFrom"
        Me.lblメーカーNmFrom.Size = New System.Drawing.Size(230, 16)
        Me.lblメーカーNmFrom.Visible = False
        Me.lblメーカーNmTo.Enabled = False
        Me.lblメーカーNmTo.Location = New System.Drawing.Point(607, 134)
        Me.lblメーカーNmTo.Name = "lblメーカーNmTo"
        Me.lblメーカーNmTo.Size = New System.Drawing.Size(230, 16)
        Me.lblメーカーNmTo.Visible = False
        Me.lblメーカーNote.Enabled = False
        Me.lblメーカーNote.Location = New System.Drawing.Point(372, 134)
        Me.lblメーカーNote.Name = "lblメーカーNote"
        Me.lblメーカーNote.Size = New System.Drawing.Size(465, 16)
        Me.lblメーカーNote.Visible = False
        Me.cboメーカーFrom.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboメーカーFrom.Enabled = False
        Me.cboメーカーFrom.Location = New System.Drawing.Point(555, 106)
        Me.cboメーカーFrom.Name = "cboメーカーFrom"
        Me.cboメーカーFrom.Size = New System.Drawing.Size(20, 20)
        Me.cboメーカーFrom.TabStop = False
        Me.cboメーカーFrom.Visible = False
        Me.cboメーカーTo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboメーカーTo.Enabled = False
        Me.cboメーカーTo.Location = New System.Drawing.Point(790, 106)
        Me.cboメーカーTo.Name = "cboメーカーTo"
        Me.cboメーカーTo.Size = New System.Drawing.Size(20, 20)
        Me.cboメーカーTo.TabStop = False
        Me.cboメーカーTo.Visible = False
        '
        'クラス (C_クラス = 9)
        '
        Me.lblクラス.Enabled = False
        Me.lblクラス.Location = New System.Drawing.Point(220, 106)
        Me.lblクラス.Name = "lblクラス"
        Me.lblクラス.Size = New System.Drawing.Size(145, 20)
        Me.lblクラス.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblクラス.Visible = False
        Me.lblクラスから.Enabled = False
        Me.lblクラスから.Location = New System.Drawing.Point(575, 106)
        Me.lblクラスから.Name = "lblクラスから"
        Me.lblクラスから.Size = New System.Drawing.Size(30, 20)
        Me.lblクラスから.Text = "～"
        Me.lblクラスから.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblクラスから.Visible = False
        Me.txtクラスFrom.Enabled = False
        Me.txtクラスFrom.Location = New System.Drawing.Point(372, 106)
        Me.txtクラスFrom.Name = "txtクラスFrom"
        Me.txtクラスFrom.Size = New System.Drawing.Size(180, 19)
        Me.txtクラスFrom.Tag = 17
        Me.txtクラスFrom.Visible = False
        Me.txtクラスTo.Enabled = False
        Me.txtクラスTo.Location = New System.Drawing.Point(607, 106)
        Me.txtクラスTo.Name = "txtクラスTo"
        Me.txtクラスTo.Size = New System.Drawing.Size(180, 19)
        Me.txtクラスTo.Tag = 18
        Me.txtクラスTo.Visible = False
        Me.lblクラスNmFrom.Enabled = False
        Me.lblクラスNmFrom.Location = New System.Drawing.Point(372, 134)
        Me.lblクラスNmFrom.Name = "lblクラスNmFrom"
        Me.lblクラスNmFrom.Size = New System.Drawing.Size(230, 16)
        Me.lblクラスNmFrom.Visible = False
        Me.lblクラスNmTo.Enabled = False
        Me.lblクラスNmTo.Location = New System.Drawing.Point(607, 134)
        Me.lblクラスNmTo.Name = "lblクラスNmTo"
        Me.lblクラスNmTo.Size = New System.Drawing.Size(230, 16)
        Me.lblクラスNmTo.Visible = False
        Me.lblクラスNote.Enabled = False
        Me.lblクラスNote.Location = New System.Drawing.Point(372, 134)
        Me.lblクラスNote.Name = "lblクラスNote"
        Me.lblクラスNote.Size = New System.Drawing.Size(465, 16)
        Me.lblクラスNote.Visible = False
        Me.cboクラスFrom.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboクラスFrom.Enabled = False
        Me.cboクラスFrom.Location = New System.Drawing.Point(555, 106)
        Me.cboクラスFrom.Name = "cboクラスFrom"
        Me.cboクラスFrom.Size = New System.Drawing.Size(20, 20)
        Me.cboクラスFrom.TabStop = False
        Me.cboクラスFrom.Visible = False
        Me.cboクラスTo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboクラスTo.Enabled = False
        Me.cboクラスTo.Location = New System.Drawing.Point(790, 106)
        Me.cboクラスTo.Name = "cboクラスTo"
        Me.cboクラスTo.Size = New System.Drawing.Size(20, 20)
        Me.cboクラスTo.TabStop = False
        Me.cboクラスTo.Visible = False
        '
        '商品 (C_商品 = 10)
        '
        Me.lbl商品.Enabled = False
        Me.lbl商品.Location = New System.Drawing.Point(220, 306)
        Me.lbl商品.Name = "lbl商品"
        Me.lbl商品.Size = New System.Drawing.Size(145, 20)
        Me.lbl商品.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl商品.Visible = False
        Me.lbl商品から.Enabled = False
        Me.lbl商品から.Location = New System.Drawing.Point(575, 306)
        Me.lbl商品から.Name = "lbl商品から"
        Me.lbl商品から.Size = New System.Drawing.Size(30, 20)
        Me.lbl商品から.Text = "～"
        Me.lbl商品から.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl商品から.Visible = False
        Me.txt商品From.Enabled = False
        Me.txt商品From.Location = New System.Drawing.Point(372, 306)
        Me.txt商品From.Name = "txt商品From"
        Me.txt商品From.Size = New System.Drawing.Size(180, 19)
        Me.txt商品From.Tag = 19
        Me.txt商品From.Visible = False
        Me.txt商品To.Enabled = False
        Me.txt商品To.Location = New System.Drawing.Point(607, 306)
        Me.txt商品To.Name = "txt商品To"
        Me.txt商品To.Size = New System.Drawing.Size(180, 19)
        Me.txt商品To.Tag = 20
        Me.txt商品To.Visible = False
        Me.lbl商品NmFrom.Enabled = False
        Me.lbl商品NmFrom.Location = New System.Drawing.Point(372, 334)
        Me.lbl商品NmFrom.Name = "lbl商品NmFrom"
        Me.lbl商品NmFrom.Size = New System.Drawing.Size(230, 16)
        Me.lbl商品NmFrom.Visible = False
        Me.lbl商品NmTo.Enabled = False
        Me.lbl商品NmTo.Location = New System.Drawing.Point(607, 334)
        Me.lbl商品NmTo.Name = "lbl商品NmTo"
        Me.lbl商品NmTo.Size = New System.Drawing.Size(230, 16)
        Me.lbl商品NmTo.Visible = False
        Me.lbl商品Note.Enabled = False
        Me.lbl商品Note.Location = New System.Drawing.Point(372, 334)
        Me.lbl商品Note.Name = "lbl商品Note"
        Me.lbl商品Note.Size = New System.Drawing.Size(465, 16)
        Me.lbl商品Note.Visible = False
        Me.cbo商品From.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo商品From.Enabled = False
        Me.cbo商品From.Location = New System.Drawing.Point(555, 306)
        Me.cbo商品From.Name = "cbo商品From"
        Me.cbo商品From.Size = New System.Drawing.Size(20, 20)
        Me.cbo商品From.TabStop = False
        Me.cbo商品From.Visible = False
        Me.cbo商品To.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo商品To.Enabled = False
        Me.cbo商品To.Location = New System.Drawing.Point(790, 306)
        Me.cbo商品To.Name = "cbo商品To"
        Me.cbo商品To.Size = New System.Drawing.Size(20, 20)
        Me.cbo商品To.TabStop = False
        Me.cbo商品To.Visible = False
        '
        '担当 (C_担当 = 11)
        '
        Me.lbl担当.Enabled = False
        Me.lbl担当.Location = New System.Drawing.Point(220, 106)
        Me.lbl担当.Name = "lbl担当"
        Me.lbl担当.Size = New System.Drawing.Size(145, 20)
        Me.lbl担当.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl担当.Visible = False
        Me.lbl担当から.Enabled = False
        Me.lbl担当から.Location = New System.Drawing.Point(575, 106)
        Me.lbl担当から.Name = "lbl担当から"
        Me.lbl担当から.Size = New System.Drawing.Size(30, 20)
        Me.lbl担当から.Text = "～"
        Me.lbl担当から.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl担当から.Visible = False
        Me.txt担当From.Enabled = False
        Me.txt担当From.Location = New System.Drawing.Point(372, 106)
        Me.txt担当From.Name = "txt担当From"
        Me.txt担当From.Size = New System.Drawing.Size(180, 19)
        Me.txt担当From.Tag = 21
        Me.txt担当From.Visible = False
        Me.txt担当To.Enabled = False
        Me.txt担当To.Location = New System.Drawing.Point(607, 106)
        Me.txt担当To.Name = "txt担当To"
        Me.txt担当To.Size = New System.Drawing.Size(180, 19)
        Me.txt担当To.Tag = 22
        Me.txt担当To.Visible = False
        Me.lbl担当NmFrom.Enabled = False
        Me.lbl担当NmFrom.Location = New System.Drawing.Point(372, 134)
        Me.lbl担当NmFrom.Name = "lbl担当NmFrom"
        Me.lbl担当NmFrom.Size = New System.Drawing.Size(230, 16)
        Me.lbl担当NmFrom.Visible = False
        Me.lbl担当NmTo.Enabled = False
        Me.lbl担当NmTo.Location = New System.Drawing.Point(607, 134)
        Me.lbl担当NmTo.Name = "lbl担当NmTo"
        Me.lbl担当NmTo.Size = New System.Drawing.Size(230, 16)
        Me.lbl担当NmTo.Visible = False
        Me.lbl担当Note.Enabled = False
        Me.lbl担当Note.Location = New System.Drawing.Point(372, 134)
        Me.lbl担当Note.Name = "lbl担当Note"
        Me.lbl担当Note.Size = New System.Drawing.Size(465, 16)
        Me.lbl担当Note.Visible = False
        Me.cbo担当From.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo担当From.Enabled = False
        Me.cbo担当From.Location = New System.Drawing.Point(555, 106)
        Me.cbo担当From.Name = "cbo担当From"
        Me.cbo担当From.Size = New System.Drawing.Size(20, 20)
        Me.cbo担当From.TabStop = False
        Me.cbo担当From.Visible = False
        Me.cbo担当To.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo担当To.Enabled = False
        Me.cbo担当To.Location = New System.Drawing.Point(790, 106)
        Me.cbo担当To.Name = "cbo担当To"
        Me.cbo担当To.Size = New System.Drawing.Size(20, 20)
        Me.cbo担当To.TabStop = False
        Me.cbo担当To.Visible = False
        '
        '顧客 (C_顧客 = 12)
        '
        Me.lbl顧客.Enabled = False
        Me.lbl顧客.Location = New System.Drawing.Point(220, 106)
        Me.lbl顧客.Name = "lbl顧客"
        Me.lbl顧客.Size = New System.Drawing.Size(145, 20)
        Me.lbl顧客.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl顧客.Visible = False
        Me.lbl顧客から.Enabled = False
        Me.lbl顧客から.Location = New System.Drawing.Point(575, 106)
        Me.lbl顧客から.Name = "lbl顧客から"
        Me.lbl顧客から.Size = New System.Drawing.Size(30, 20)
        Me.lbl顧客から.Text = "～"
        Me.lbl顧客から.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl顧客から.Visible = False
        Me.txt顧客From.Enabled = False
        Me.txt顧客From.Location = New System.Drawing.Point(372, 106)
        Me.txt顧客From.Name = "txt顧客From"
        Me.txt顧客From.Size = New System.Drawing.Size(180, 19)
        Me.txt顧客From.Tag = 23
        Me.txt顧客From.Visible = False
        Me.txt顧客To.Enabled = False
        Me.txt顧客To.Location = New System.Drawing.Point(607, 106)
        Me.txt顧客To.Name = "txt顧客To"
        Me.txt顧客To.Size = New System.Drawing.Size(180, 19)
        Me.txt顧客To.Tag = 24
        Me.txt顧客To.Visible = False
        Me.lbl顧客NmFrom.Enabled = False
        Me.lbl顧客NmFrom.Location = New System.Drawing.Point(372, 134)
        Me.lbl顧客NmFrom.Name = "lbl顧客NmFrom"
        Me.lbl顧客NmFrom.Size = New System.Drawing.Size(230, 16)
        Me.lbl顧客NmFrom.Visible = False
        Me.lbl顧客NmTo.Enabled = False
        Me.lbl顧客NmTo.Location = New System.Drawing.Point(607, 134)
        Me.lbl顧客NmTo.Name = "lbl顧客NmTo"
        Me.lbl顧客NmTo.Size = New System.Drawing.Size(230, 16)
        Me.lbl顧客NmTo.Visible = False
        Me.lbl顧客Note.Enabled = False
        Me.lbl顧客Note.Location = New System.Drawing.Point(372, 134)
        Me.lbl顧客Note.Name = "lbl顧客Note"
        Me.lbl顧客Note.Size = New System.Drawing.Size(465, 16)
        Me.lbl顧客Note.Visible = False
        Me.cbo顧客From.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo顧客From.Enabled = False
        Me.cbo顧客From.Location = New System.Drawing.Point(555, 106)
        Me.cbo顧客From.Name = "cbo顧客From"
        Me.cbo顧客From.Size = New System.Drawing.Size(20, 20)
        Me.cbo顧客From.TabStop = False
        Me.cbo顧客From.Visible = False
        Me.cbo顧客To.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo顧客To.Enabled = False
        Me.cbo顧客To.Location = New System.Drawing.Point(790, 106)
        Me.cbo顧客To.Name = "cbo顧客To"
        Me.cbo顧客To.Size = New System.Drawing.Size(20, 20)
        Me.cbo顧客To.TabStop = False
        Me.cbo顧客To.Visible = False
        '
        '客層 (C_客層 = 13)
        '
        Me.lbl客層.Enabled = False
        Me.lbl客層.Location = New System.Drawing.Point(220, 106)
        Me.lbl客層.Name = "lbl客層"
        Me.lbl客層.Size = New System.Drawing.Size(145, 20)
        Me.lbl客層.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl客層.Visible = False
        Me.lbl客層から.Enabled = False
        Me.lbl客層から.Location = New System.Drawing.Point(575, 106)
        Me.lbl客層から.Name = "lbl客層から"
        Me.lbl客層から.Size = New System.Drawing.Size(30, 20)
        Me.lbl客層から.Text = "～"
        Me.lbl客層から.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl客層から.Visible = False
        Me.txt客層From.Enabled = False
        Me.txt客層From.Location = New System.Drawing.Point(372, 106)
        Me.txt客層From.Name = "txt客層From"
        Me.txt客層From.Size = New System.Drawing.Size(180, 19)
        Me.txt客層From.Tag = 25
        Me.txt客層From.Visible = False
        Me.txt客層To.Enabled = False
        Me.txt客層To.Location = New System.Drawing.Point(607, 106)
        Me.txt客層To.Name = "txt客層To"
        Me.txt客層To.Size = New System.Drawing.Size(180, 19)
        Me.txt客層To.Tag = 26
        Me.txt客層To.Visible = False
        Me.lbl客層NmFrom.Enabled = False
        Me.lbl客層NmFrom.Location = New System.Drawing.Point(372, 134)
        Me.lbl客層NmFrom.Name = "lbl客層NmFrom"
        Me.lbl客層NmFrom.Size = New System.Drawing.Size(230, 16)
        Me.lbl客層NmFrom.Visible = False
        Me.lbl客層NmTo.Enabled = False
        Me.lbl客層NmTo.Location = New System.Drawing.Point(607, 134)
        Me.lbl客層NmTo.Name = "lbl客層NmTo"
        Me.lbl客層NmTo.Size = New System.Drawing.Size(230, 16)
        Me.lbl客層NmTo.Visible = False
        Me.lbl客層Note.Enabled = False
        Me.lbl客層Note.Location = New System.Drawing.Point(372, 134)
        Me.lbl客層Note.Name = "lbl客層Note"
        Me.lbl客層Note.Size = New System.Drawing.Size(465, 16)
        Me.lbl客層Note.Visible = False
        Me.cbo客層From.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo客層From.Enabled = False
        Me.cbo客層From.Location = New System.Drawing.Point(555, 106)
        Me.cbo客層From.Name = "cbo客層From"
        Me.cbo客層From.Size = New System.Drawing.Size(20, 20)
        Me.cbo客層From.TabStop = False
        Me.cbo客層From.Visible = False
        Me.cbo客層To.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo客層To.Enabled = False
        Me.cbo客層To.Location = New System.Drawing.Point(790, 106)
        Me.cbo客層To.Name = "cbo客層To"
        Me.cbo客層To.Size = New System.Drawing.Size(20, 20)
        Me.cbo客層To.TabStop = False
        Me.cbo客層To.Visible = False
        '
        '酒級 (C_酒級 = 14)
        '
        Me.lbl酒級.Enabled = False
        Me.lbl酒級.Location = New System.Drawing.Point(220, 106)
        Me.lbl酒級.Name = "lbl酒級"
        Me.lbl酒級.Size = New System.Drawing.Size(145, 20)
        Me.lbl酒級.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl酒級.Visible = False
        Me.lbl酒級から.Enabled = False
        Me.lbl酒級から.Location = New System.Drawing.Point(575, 106)
        Me.lbl酒級から.Name = "lbl酒級から"
        Me.lbl酒級から.Size = New System.Drawing.Size(30, 20)
        Me.lbl酒級から.Text = "～"
        Me.lbl酒級から.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl酒級から.Visible = False
        Me.txt酒級From.Enabled = False
        Me.txt酒級From.Location = New System.Drawing.Point(372, 106)
        Me.txt酒級From.Name = "txt酒級From"
        Me.txt酒級From.Size = New System.Drawing.Size(180, 19)
        Me.txt酒級From.Tag = 27
        Me.txt酒級From.Visible = False
        Me.txt酒級To.Enabled = False
        Me.txt酒級To.Location = New System.Drawing.Point(607, 106)
        Me.txt酒級To.Name = "txt酒級To"
        Me.txt酒級To.Size = New System.Drawing.Size(180, 19)
        Me.txt酒級To.Tag = 28
        Me.txt酒級To.Visible = False
        Me.lbl酒級NmFrom.Enabled = False
        Me.lbl酒級NmFrom.Location = New System.Drawing.Point(372, 134)
        Me.lbl酒級NmFrom.Name = "lbl酒級NmFrom"
        Me.lbl酒級NmFrom.Size = New System.Drawing.Size(230, 16)
        Me.lbl酒級NmFrom.Visible = False
        Me.lbl酒級NmTo.Enabled = False
        Me.lbl酒級NmTo.Location = New System.Drawing.Point(607, 134)
        Me.lbl酒級NmTo.Name = "lbl酒級NmTo"
        Me.lbl酒級NmTo.Size = New System.Drawing.Size(230, 16)
        Me.lbl酒級NmTo.Visible = False
        Me.lbl酒級Note.Enabled = False
        Me.lbl酒級Note.Location = New System.Drawing.Point(372, 134)
        Me.lbl酒級Note.Name = "lbl酒級Note"
        Me.lbl酒級Note.Size = New System.Drawing.Size(465, 16)
        Me.lbl酒級Note.Visible = False
        Me.cbo酒級From.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo酒級From.Enabled = False
        Me.cbo酒級From.Location = New System.Drawing.Point(555, 106)
        Me.cbo酒級From.Name = "cbo酒級From"
        Me.cbo酒級From.Size = New System.Drawing.Size(20, 20)
        Me.cbo酒級From.TabStop = False
        Me.cbo酒級From.Visible = False
        Me.cbo酒級To.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo酒級To.Enabled = False
        Me.cbo酒級To.Location = New System.Drawing.Point(790, 106)
        Me.cbo酒級To.Name = "cbo酒級To"
        Me.cbo酒級To.Size = New System.Drawing.Size(20, 20)
        Me.cbo酒級To.TabStop = False
        Me.cbo酒級To.Visible = False
        '
        'レジ番号 (C_レジ番号 = 15)
        '
        Me.lblレジ番号.Enabled = False
        Me.lblレジ番号.Location = New System.Drawing.Point(220, 106)
        Me.lblレジ番号.Name = "lblレジ番号"
        Me.lblレジ番号.Size = New System.Drawing.Size(145, 20)
        Me.lblレジ番号.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblレジ番号.Visible = False
        Me.lblレジ番号から.Enabled = False
        Me.lblレジ番号から.Location = New System.Drawing.Point(575, 106)
        Me.lblレジ番号から.Name = "lblレジ番号から"
        Me.lblレジ番号から.Size = New System.Drawing.Size(30, 20)
        Me.lblレジ番号から.Text = "～"
        Me.lblレジ番号から.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblレジ番号から.Visible = False
        Me.txtレジ番号From.Enabled = False
        Me.txtレジ番号From.Location = New System.Drawing.Point(372, 106)
        Me.txtレジ番号From.Name = "txtレジ番号From"
        Me.txtレジ番号From.Size = New System.Drawing.Size(180, 19)
        Me.txtレジ番号From.Tag = 29
        Me.txtレジ番号From.Visible = False
        Me.txtレジ番号To.Enabled = False
        Me.txtレジ番号To.Location = New System.Drawing.Point(607, 106)
        Me.txtレジ番号To.Name = "txtレジ番号To"
        Me.txtレジ番号To.Size = New System.Drawing.Size(180, 19)
        Me.txtレジ番号To.Tag = 30
        Me.txtレジ番号To.Visible = False
        Me.lblレジ番号NmFrom.Enabled = False
        Me.lblレジ番号NmFrom.Location = New System.Drawing.Point(372, 134)
        Me.lblレジ番号NmFrom.Name = "lblレジ番号NmFrom"
        Me.lblレジ番号NmFrom.Size = New System.Drawing.Size(230, 16)
        Me.lblレジ番号NmFrom.Visible = False
        Me.lblレジ番号NmTo.Enabled = False
        Me.lblレジ番号NmTo.Location = New System.Drawing.Point(607, 134)
        Me.lblレジ番号NmTo.Name = "lblレジ番号NmTo"
        Me.lblレジ番号NmTo.Size = New System.Drawing.Size(230, 16)
        Me.lblレジ番号NmTo.Visible = False
        Me.lblレジ番号Note.Enabled = False
        Me.lblレジ番号Note.Location = New System.Drawing.Point(372, 134)
        Me.lblレジ番号Note.Name = "lblレジ番号Note"
        Me.lblレジ番号Note.Size = New System.Drawing.Size(465, 16)
        Me.lblレジ番号Note.Visible = False
        Me.cboレジ番号From.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboレジ番号From.Enabled = False
        Me.cboレジ番号From.Location = New System.Drawing.Point(555, 106)
        Me.cboレジ番号From.Name = "cboレジ番号From"
        Me.cboレジ番号From.Size = New System.Drawing.Size(20, 20)
        Me.cboレジ番号From.TabStop = False
        Me.cboレジ番号From.Visible = False
        Me.cboレジ番号To.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboレジ番号To.Enabled = False
        Me.cboレジ番号To.Location = New System.Drawing.Point(790, 106)
        Me.cboレジ番号To.Name = "cboレジ番号To"
        Me.cboレジ番号To.Size = New System.Drawing.Size(20, 20)
        Me.cboレジ番号To.TabStop = False
        Me.cboレジ番号To.Visible = False
        '
        '棚番号 (C_棚番号 = 16)
        '
        Me.lbl棚番号.Enabled = False
        Me.lbl棚番号.Location = New System.Drawing.Point(220, 106)
        Me.lbl棚番号.Name = "lbl棚番号"
        Me.lbl棚番号.Size = New System.Drawing.Size(145, 20)
        Me.lbl棚番号.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl棚番号.Visible = False
        Me.lbl棚番号から.Enabled = False
        Me.lbl棚番号から.Location = New System.Drawing.Point(575, 106)
        Me.lbl棚番号から.Name = "lbl棚番号から"
        Me.lbl棚番号から.Size = New System.Drawing.Size(30, 20)
        Me.lbl棚番号から.Text = "～"
        Me.lbl棚番号から.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl棚番号から.Visible = False
        Me.txt棚番号From.Enabled = False
        Me.txt棚番号From.Location = New System.Drawing.Point(372, 106)
        Me.txt棚番号From.Name = "txt棚番号From"
        Me.txt棚番号From.Size = New System.Drawing.Size(180, 19)
        Me.txt棚番号From.Tag = 31
        Me.txt棚番号From.Visible = False
        Me.txt棚番号To.Enabled = False
        Me.txt棚番号To.Location = New System.Drawing.Point(607, 106)
        Me.txt棚番号To.Name = "txt棚番号To"
        Me.txt棚番号To.Size = New System.Drawing.Size(180, 19)
        Me.txt棚番号To.Tag = 32
        Me.txt棚番号To.Visible = False
        Me.lbl棚番号NmFrom.Enabled = False
        Me.lbl棚番号NmFrom.Location = New System.Drawing.Point(372, 134)
        Me.lbl棚番号NmFrom.Name = "lbl棚番号NmFrom"
        Me.lbl棚番号NmFrom.Size = New System.Drawing.Size(230, 16)
        Me.lbl棚番号NmFrom.Visible = False
        Me.lbl棚番号NmTo.Enabled = False
        Me.lbl棚番号NmTo.Location = New System.Drawing.Point(607, 134)
        Me.lbl棚番号NmTo.Name = "lbl棚番号NmTo"
        Me.lbl棚番号NmTo.Size = New System.Drawing.Size(230, 16)
        Me.lbl棚番号NmTo.Visible = False
        Me.lbl棚番号Note.Enabled = False
        Me.lbl棚番号Note.Location = New System.Drawing.Point(372, 134)
        Me.lbl棚番号Note.Name = "lbl棚番号Note"
        Me.lbl棚番号Note.Size = New System.Drawing.Size(465, 16)
        Me.lbl棚番号Note.Visible = False
        Me.cbo棚番号From.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo棚番号From.Enabled = False
        Me.cbo棚番号From.Location = New System.Drawing.Point(555, 106)
        Me.cbo棚番号From.Name = "cbo棚番号From"
        Me.cbo棚番号From.Size = New System.Drawing.Size(20, 20)
        Me.cbo棚番号From.TabStop = False
        Me.cbo棚番号From.Visible = False
        Me.cbo棚番号To.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo棚番号To.Enabled = False
        Me.cbo棚番号To.Location = New System.Drawing.Point(790, 106)
        Me.cbo棚番号To.Name = "cbo棚番号To"
        Me.cbo棚番号To.Size = New System.Drawing.Size(20, 20)
        Me.cbo棚番号To.TabStop = False
        Me.cbo棚番号To.Visible = False
        '
        '端末番号 (C_端末番号 = 17)
        '
        Me.lbl端末番号.Enabled = False
        Me.lbl端末番号.Location = New System.Drawing.Point(220, 106)
        Me.lbl端末番号.Name = "lbl端末番号"
        Me.lbl端末番号.Size = New System.Drawing.Size(145, 20)
        Me.lbl端末番号.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl端末番号.Visible = False
        Me.lbl端末番号から.Enabled = False
        Me.lbl端末番号から.Location = New System.Drawing.Point(575, 106)
        Me.lbl端末番号から.Name = "lbl端末番号から"
        Me.lbl端末番号から.Size = New System.Drawing.Size(30, 20)
        Me.lbl端末番号から.Text = "～"
        Me.lbl端末番号から.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl端末番号から.Visible = False
        Me.txt端末番号From.Enabled = False
        Me.txt端末番号From.Location = New System.Drawing.Point(372, 106)
        Me.txt端末番号From.Name = "txt端末番号From"
        Me.txt端末番号From.Size = New System.Drawing.Size(180, 19)
        Me.txt端末番号From.Tag = 33
        Me.txt端末番号From.Visible = False
        Me.txt端末番号To.Enabled = False
        Me.txt端末番号To.Location = New System.Drawing.Point(607, 106)
        Me.txt端末番号To.Name = "txt端末番号To"
        Me.txt端末番号To.Size = New System.Drawing.Size(180, 19)
        Me.txt端末番号To.Tag = 34
        Me.txt端末番号To.Visible = False
        Me.lbl端末番号NmFrom.Enabled = False
        Me.lbl端末番号NmFrom.Location = New System.Drawing.Point(372, 134)
        Me.lbl端末番号NmFrom.Name = "lbl端末番号NmFrom"
        Me.lbl端末番号NmFrom.Size = New System.Drawing.Size(230, 16)
        Me.lbl端末番号NmFrom.Visible = False
        Me.lbl端末番号NmTo.Enabled = False
        Me.lbl端末番号NmTo.Location = New System.Drawing.Point(607, 134)
        Me.lbl端末番号NmTo.Name = "lbl端末番号NmTo"
        Me.lbl端末番号NmTo.Size = New System.Drawing.Size(230, 16)
        Me.lbl端末番号NmTo.Visible = False
        Me.lbl端末番号Note.Enabled = False
        Me.lbl端末番号Note.Location = New System.Drawing.Point(372, 134)
        Me.lbl端末番号Note.Name = "lbl端末番号Note"
        Me.lbl端末番号Note.Size = New System.Drawing.Size(465, 16)
        Me.lbl端末番号Note.Visible = False
        Me.cbo端末番号From.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo端末番号From.Enabled = False
        Me.cbo端末番号From.Location = New System.Drawing.Point(555, 106)
        Me.cbo端末番号From.Name = "cbo端末番号From"
        Me.cbo端末番号From.Size = New System.Drawing.Size(20, 20)
        Me.cbo端末番号From.TabStop = False
        Me.cbo端末番号From.Visible = False
        Me.cbo端末番号To.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo端末番号To.Enabled = False
        Me.cbo端末番号To.Location = New System.Drawing.Point(790, 106)
        Me.cbo端末番号To.Name = "cbo端末番号To"
        Me.cbo端末番号To.Size = New System.Drawing.Size(20, 20)
        Me.cbo端末番号To.TabStop = False
        Me.cbo端末番号To.Visible = False
        '
        '区分 (C_区分 = 18)
        '
        Me.lbl区分.Enabled = False
        Me.lbl区分.Location = New System.Drawing.Point(220, 106)
        Me.lbl区分.Name = "lbl区分"
        Me.lbl区分.Size = New System.Drawing.Size(145, 20)
        Me.lbl区分.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl区分.Visible = False
        Me.lbl区分から.Enabled = False
        Me.lbl区分から.Location = New System.Drawing.Point(575, 106)
        Me.lbl区分から.Name = "lbl区分から"
        Me.lbl区分から.Size = New System.Drawing.Size(30, 20)
        Me.lbl区分から.Text = "～"
        Me.lbl区分から.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl区分から.Visible = False
        Me.txt区分From.Enabled = False
        Me.txt区分From.Location = New System.Drawing.Point(372, 106)
        Me.txt区分From.Name = "txt区分From"
        Me.txt区分From.Size = New System.Drawing.Size(180, 19)
        Me.txt区分From.Tag = 35
        Me.txt区分From.Visible = False
        Me.txt区分To.Enabled = False
        Me.txt区分To.Location = New System.Drawing.Point(607, 106)
        Me.txt区分To.Name = "txt区分To"
        Me.txt区分To.Size = New System.Drawing.Size(180, 19)
        Me.txt区分To.Tag = 36
        Me.txt区分To.Visible = False
        Me.lbl区分NmFrom.Enabled = False
        Me.lbl区分NmFrom.Location = New System.Drawing.Point(372, 134)
        Me.lbl区分NmFrom.Name = "lbl区分NmFrom"
        Me.lbl区分NmFrom.Size = New System.Drawing.Size(230, 16)
        Me.lbl区分NmFrom.Visible = False
        Me.lbl区分NmTo.Enabled = False
        Me.lbl区分NmTo.Location = New System.Drawing.Point(607, 134)
        Me.lbl区分NmTo.Name = "lbl区分NmTo"
        Me.lbl区分NmTo.Size = New System.Drawing.Size(230, 16)
        Me.lbl区分NmTo.Visible = False
        Me.lbl区分Note.Enabled = False
        Me.lbl区分Note.Location = New System.Drawing.Point(372, 134)
        Me.lbl区分Note.Name = "lbl区分Note"
        Me.lbl区分Note.Size = New System.Drawing.Size(465, 16)
        Me.lbl区分Note.Visible = False
        Me.cbo区分From.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo区分From.Enabled = False
        Me.cbo区分From.Location = New System.Drawing.Point(555, 106)
        Me.cbo区分From.Name = "cbo区分From"
        Me.cbo区分From.Size = New System.Drawing.Size(20, 20)
        Me.cbo区分From.TabStop = False
        Me.cbo区分From.Visible = False
        Me.cbo区分To.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo区分To.Enabled = False
        Me.cbo区分To.Location = New System.Drawing.Point(790, 106)
        Me.cbo区分To.Name = "cbo区分To"
        Me.cbo区分To.Size = New System.Drawing.Size(20, 20)
        Me.cbo区分To.TabStop = False
        Me.cbo区分To.Visible = False
        '
        '振替区分 (C_振替区分 = 19)
        '
        Me.lbl振替区分.Enabled = False
        Me.lbl振替区分.Location = New System.Drawing.Point(220, 106)
        Me.lbl振替区分.Name = "lbl振替区分"
        Me.lbl振替区分.Size = New System.Drawing.Size(145, 20)
        Me.lbl振替区分.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl振替区分.Visible = False
        Me.lbl振替区分から.Enabled = False
        Me.lbl振替区分から.Location = New System.Drawing.Point(575, 106)
        Me.lbl振替区分から.Name = "lbl振替区分から"
        Me.lbl振替区分から.Size = New System.Drawing.Size(30, 20)
        Me.lbl振替区分から.Text = "～"
        Me.lbl振替区分から.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl振替区分から.Visible = False
        Me.txt振替区分From.Enabled = False
        Me.txt振替区分From.Location = New System.Drawing.Point(372, 106)
        Me.txt振替区分From.Name = "txt振替区分From"
        Me.txt振替区分From.Size = New System.Drawing.Size(180, 19)
        Me.txt振替区分From.Tag = 37
        Me.txt振替区分From.Visible = False
        Me.txt振替区分To.Enabled = False
        Me.txt振替区分To.Location = New System.Drawing.Point(607, 106)
        Me.txt振替区分To.Name = "txt振替区分To"
        Me.txt振替区分To.Size = New System.Drawing.Size(180, 19)
        Me.txt振替区分To.Tag = 38
        Me.txt振替区分To.Visible = False
        Me.lbl振替区分NmFrom.Enabled = False
        Me.lbl振替区分NmFrom.Location = New System.Drawing.Point(372, 134)
        Me.lbl振替区分NmFrom.Name = "lbl振替区分NmFrom"
        Me.lbl振替区分NmFrom.Size = New System.Drawing.Size(230, 16)
        Me.lbl振替区分NmFrom.Visible = False
        Me.lbl振替区分NmTo.Enabled = False
        Me.lbl振替区分NmTo.Location = New System.Drawing.Point(607, 134)
        Me.lbl振替区分NmTo.Name = "lbl振替区分NmTo"
        Me.lbl振替区分NmTo.Size = New System.Drawing.Size(230, 16)
        Me.lbl振替区分NmTo.Visible = False
        Me.lbl振替区分Note.Enabled = False
        Me.lbl振替区分Note.Location = New System.Drawing.Point(372, 134)
        Me.lbl振替区分Note.Name = "lbl振替区分Note"
        Me.lbl振替区分Note.Size = New System.Drawing.Size(465, 16)
        Me.lbl振替区分Note.Visible = False
        Me.cbo振替区分From.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo振替区分From.Enabled = False
        Me.cbo振替区分From.Location = New System.Drawing.Point(555, 106)
        Me.cbo振替区分From.Name = "cbo振替区分From"
        Me.cbo振替区分From.Size = New System.Drawing.Size(20, 20)
        Me.cbo振替区分From.TabStop = False
        Me.cbo振替区分From.Visible = False
        Me.cbo振替区分To.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo振替区分To.Enabled = False
        Me.cbo振替区分To.Location = New System.Drawing.Point(790, 106)
        Me.cbo振替区分To.Name = "cbo振替区分To"
        Me.cbo振替区分To.Size = New System.Drawing.Size(20, 20)
        Me.cbo振替区分To.TabStop = False
        Me.cbo振替区分To.Visible = False
        '
        '伝票番号 (C_伝票番号 = 20)
        '
        Me.lbl伝票番号.Enabled = False
        Me.lbl伝票番号.Location = New System.Drawing.Point(220, 356)
        Me.lbl伝票番号.Name = "lbl伝票番号"
        Me.lbl伝票番号.Size = New System.Drawing.Size(145, 20)
        Me.lbl伝票番号.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl伝票番号.Visible = False
        Me.lbl伝票番号から.Enabled = False
        Me.lbl伝票番号から.Location = New System.Drawing.Point(575, 356)
        Me.lbl伝票番号から.Name = "lbl伝票番号から"
        Me.lbl伝票番号から.Size = New System.Drawing.Size(30, 20)
        Me.lbl伝票番号から.Text = "～"
        Me.lbl伝票番号から.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl伝票番号から.Visible = False
        Me.txt伝票番号From.Enabled = False
        Me.txt伝票番号From.Location = New System.Drawing.Point(372, 356)
        Me.txt伝票番号From.Name = "txt伝票番号From"
        Me.txt伝票番号From.Size = New System.Drawing.Size(180, 19)
        Me.txt伝票番号From.Tag = 39
        Me.txt伝票番号From.Visible = False
        Me.txt伝票番号To.Enabled = False
        Me.txt伝票番号To.Location = New System.Drawing.Point(607, 356)
        Me.txt伝票番号To.Name = "txt伝票番号To"
        Me.txt伝票番号To.Size = New System.Drawing.Size(180, 19)
        Me.txt伝票番号To.Tag = 40
        Me.txt伝票番号To.Visible = False
        Me.lbl伝票番号NmFrom.Enabled = False
        Me.lbl伝票番号NmFrom.Location = New System.Drawing.Point(372, 384)
        Me.lbl伝票番号NmFrom.Name = "lbl伝票番号NmFrom"
        Me.lbl伝票番号NmFrom.Size = New System.Drawing.Size(230, 16)
        Me.lbl伝票番号NmFrom.Visible = False
        Me.lbl伝票番号NmTo.Enabled = False
        Me.lbl伝票番号NmTo.Location = New System.Drawing.Point(607, 384)
        Me.lbl伝票番号NmTo.Name = "lbl伝票番号NmTo"
        Me.lbl伝票番号NmTo.Size = New System.Drawing.Size(230, 16)
        Me.lbl伝票番号NmTo.Visible = False
        Me.lbl伝票番号Note.Enabled = False
        Me.lbl伝票番号Note.Location = New System.Drawing.Point(372, 384)
        Me.lbl伝票番号Note.Name = "lbl伝票番号Note"
        Me.lbl伝票番号Note.Size = New System.Drawing.Size(465, 16)
        Me.lbl伝票番号Note.Visible = False
        Me.cbo伝票番号From.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo伝票番号From.Enabled = False
        Me.cbo伝票番号From.Location = New System.Drawing.Point(555, 356)
        Me.cbo伝票番号From.Name = "cbo伝票番号From"
        Me.cbo伝票番号From.Size = New System.Drawing.Size(20, 20)
        Me.cbo伝票番号From.TabStop = False
        Me.cbo伝票番号From.Visible = False
        Me.cbo伝票番号To.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo伝票番号To.Enabled = False
        Me.cbo伝票番号To.Location = New System.Drawing.Point(790, 356)
        Me.cbo伝票番号To.Name = "cbo伝票番号To"
        Me.cbo伝票番号To.Size = New System.Drawing.Size(20, 20)
        Me.cbo伝票番号To.TabStop = False
        Me.cbo伝票番号To.Visible = False
        '
        '特売 (C_特売 = 21)
        '
        Me.lbl特売.Enabled = False
        Me.lbl特売.Location = New System.Drawing.Point(220, 106)
        Me.lbl特売.Name = "lbl特売"
        Me.lbl特売.Size = New System.Drawing.Size(145, 20)
        Me.lbl特売.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl特売.Visible = False
        Me.lbl特売から.Enabled = False
        Me.lbl特売から.Location = New System.Drawing.Point(575, 106)
        Me.lbl特売から.Name = "lbl特売から"
        Me.lbl特売から.Size = New System.Drawing.Size(30, 20)
        Me.lbl特売から.Text = "～"
        Me.lbl特売から.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl特売から.Visible = False
        Me.txt特売From.Enabled = False
        Me.txt特売From.Location = New System.Drawing.Point(372, 106)
        Me.txt特売From.Name = "txt特売From"
        Me.txt特売From.Size = New System.Drawing.Size(180, 19)
        Me.txt特売From.Tag = 41
        Me.txt特売From.Visible = False
        Me.txt特売To.Enabled = False
        Me.txt特売To.Location = New System.Drawing.Point(607, 106)
        Me.txt特売To.Name = "txt特売To"
        Me.txt特売To.Size = New System.Drawing.Size(180, 19)
        Me.txt特売To.Tag = 42
        Me.txt特売To.Visible = False
        Me.lbl特売NmFrom.Enabled = False
        Me.lbl特売NmFrom.Location = New System.Drawing.Point(372, 134)
        Me.lbl特売NmFrom.Name = "lbl特売NmFrom"
        Me.lbl特売NmFrom.Size = New System.Drawing.Size(230, 16)
        Me.lbl特売NmFrom.Visible = False
        Me.lbl特売NmTo.Enabled = False
        Me.lbl特売NmTo.Location = New System.Drawing.Point(607, 134)
        Me.lbl特売NmTo.Name = "lbl特売NmTo"
        Me.lbl特売NmTo.Size = New System.Drawing.Size(230, 16)
        Me.lbl特売NmTo.Visible = False
        Me.lbl特売Note.Enabled = False
        Me.lbl特売Note.Location = New System.Drawing.Point(372, 134)
        Me.lbl特売Note.Name = "lbl特売Note"
        Me.lbl特売Note.Size = New System.Drawing.Size(465, 16)
        Me.lbl特売Note.Visible = False
        Me.cbo特売From.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo特売From.Enabled = False
        Me.cbo特売From.Location = New System.Drawing.Point(555, 106)
        Me.cbo特売From.Name = "cbo特売From"
        Me.cbo特売From.Size = New System.Drawing.Size(20, 20)
        Me.cbo特売From.TabStop = False
        Me.cbo特売From.Visible = False
        Me.cbo特売To.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo特売To.Enabled = False
        Me.cbo特売To.Location = New System.Drawing.Point(790, 106)
        Me.cbo特売To.Name = "cbo特売To"
        Me.cbo特売To.Size = New System.Drawing.Size(20, 20)
        Me.cbo特売To.TabStop = False
        Me.cbo特売To.Visible = False
        '
        '委託 (C_委託 = 22)
        '
        Me.lbl委託.Enabled = False
        Me.lbl委託.Location = New System.Drawing.Point(220, 106)
        Me.lbl委託.Name = "lbl委託"
        Me.lbl委託.Size = New System.Drawing.Size(145, 20)
        Me.lbl委託.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl委託.Visible = False
        Me.lbl委託から.Enabled = False
        Me.lbl委託から.Location = New System.Drawing.Point(575, 106)
        Me.lbl委託から.Name = "lbl委託から"
        Me.lbl委託から.Size = New System.Drawing.Size(30, 20)
        Me.lbl委託から.Text = "～"
        Me.lbl委託から.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl委託から.Visible = False
        Me.txt委託From.Enabled = False
        Me.txt委託From.Location = New System.Drawing.Point(372, 106)
        Me.txt委託From.Name = "txt委託From"
        Me.txt委託From.Size = New System.Drawing.Size(180, 19)
        Me.txt委託From.Tag = 43
        Me.txt委託From.Visible = False
        Me.txt委託To.Enabled = False
        Me.txt委託To.Location = New System.Drawing.Point(607, 106)
        Me.txt委託To.Name = "txt委託To"
        Me.txt委託To.Size = New System.Drawing.Size(180, 19)
        Me.txt委託To.Tag = 44
        Me.txt委託To.Visible = False
        Me.lbl委託NmFrom.Enabled = False
        Me.lbl委託NmFrom.Location = New System.Drawing.Point(372, 134)
        Me.lbl委託NmFrom.Name = "lbl委託NmFrom"
        Me.lbl委託NmFrom.Size = New System.Drawing.Size(230, 16)
        Me.lbl委託NmFrom.Visible = False
        Me.lbl委託NmTo.Enabled = False
        Me.lbl委託NmTo.Location = New System.Drawing.Point(607, 134)
        Me.lbl委託NmTo.Name = "lbl委託NmTo"
        Me.lbl委託NmTo.Size = New System.Drawing.Size(230, 16)
        Me.lbl委託NmTo.Visible = False
        Me.lbl委託Note.Enabled = False
        Me.lbl委託Note.Location = New System.Drawing.Point(372, 134)
        Me.lbl委託Note.Name = "lbl委託Note"
        Me.lbl委託Note.Size = New System.Drawing.Size(465, 16)
        Me.lbl委託Note.Visible = False
        Me.cbo委託From.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo委託From.Enabled = False
        Me.cbo委託From.Location = New System.Drawing.Point(555, 106)
        Me.cbo委託From.Name = "cbo委託From"
        Me.cbo委託From.Size = New System.Drawing.Size(20, 20)
        Me.cbo委託From.TabStop = False
        Me.cbo委託From.Visible = False
        Me.cbo委託To.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo委託To.Enabled = False
        Me.cbo委託To.Location = New System.Drawing.Point(790, 106)
        Me.cbo委託To.Name = "cbo委託To"
        Me.cbo委託To.Size = New System.Drawing.Size(20, 20)
        Me.cbo委託To.TabStop = False
        Me.cbo委託To.Visible = False
        '
        '移動先店舗 (C_移動先店舗 = 23)
        '
        Me.lbl移動先店舗.Enabled = False
        Me.lbl移動先店舗.Location = New System.Drawing.Point(220, 106)
        Me.lbl移動先店舗.Name = "lbl移動先店舗"
        Me.lbl移動先店舗.Size = New System.Drawing.Size(145, 20)
        Me.lbl移動先店舗.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl移動先店舗.Visible = False
        Me.lbl移動先店舗から.Enabled = False
        Me.lbl移動先店舗から.Location = New System.Drawing.Point(575, 106)
        Me.lbl移動先店舗から.Name = "lbl移動先店舗から"
        Me.lbl移動先店舗から.Size = New System.Drawing.Size(30, 20)
        Me.lbl移動先店舗から.Text = "～"
        Me.lbl移動先店舗から.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl移動先店舗から.Visible = False
        Me.txt移動先店舗From.Enabled = False
        Me.txt移動先店舗From.Location = New System.Drawing.Point(372, 106)
        Me.txt移動先店舗From.Name = "txt移動先店舗From"
        Me.txt移動先店舗From.Size = New System.Drawing.Size(180, 19)
        Me.txt移動先店舗From.Tag = 45
        Me.txt移動先店舗From.Visible = False
        Me.txt移動先店舗To.Enabled = False
        Me.txt移動先店舗To.Location = New System.Drawing.Point(607, 106)
        Me.txt移動先店舗To.Name = "txt移動先店舗To"
        Me.txt移動先店舗To.Size = New System.Drawing.Size(180, 19)
        Me.txt移動先店舗To.Tag = 46
        Me.txt移動先店舗To.Visible = False
        Me.lbl移動先店舗NmFrom.Enabled = False
        Me.lbl移動先店舗NmFrom.Location = New System.Drawing.Point(372, 134)
        Me.lbl移動先店舗NmFrom.Name = "lbl移動先店舗NmFrom"
        Me.lbl移動先店舗NmFrom.Size = New System.Drawing.Size(230, 16)
        Me.lbl移動先店舗NmFrom.Visible = False
        Me.lbl移動先店舗NmTo.Enabled = False
        Me.lbl移動先店舗NmTo.Location = New System.Drawing.Point(607, 134)
        Me.lbl移動先店舗NmTo.Name = "lbl移動先店舗NmTo"
        Me.lbl移動先店舗NmTo.Size = New System.Drawing.Size(230, 16)
        Me.lbl移動先店舗NmTo.Visible = False
        Me.lbl移動先店舗Note.Enabled = False
        Me.lbl移動先店舗Note.Location = New System.Drawing.Point(372, 134)
        Me.lbl移動先店舗Note.Name = "lbl移動先店舗Note"
        Me.lbl移動先店舗Note.Size = New System.Drawing.Size(465, 16)
        Me.lbl移動先店舗Note.Visible = False
        Me.cbo移動先店舗From.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo移動先店舗From.Enabled = False
        Me.cbo移動先店舗From.Location = New System.Drawing.Point(555, 106)
        Me.cbo移動先店舗From.Name = "cbo移動先店舗From"
        Me.cbo移動先店舗From.Size = New System.Drawing.Size(20, 20)
        Me.cbo移動先店舗From.TabStop = False
        Me.cbo移動先店舗From.Visible = False
        Me.cbo移動先店舗To.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo移動先店舗To.Enabled = False
        Me.cbo移動先店舗To.Location = New System.Drawing.Point(790, 106)
        Me.cbo移動先店舗To.Name = "cbo移動先店舗To"
        Me.cbo移動先店舗To.Size = New System.Drawing.Size(20, 20)
        Me.cbo移動先店舗To.TabStop = False
        Me.cbo移動先店舗To.Visible = False
        '
        '年月 (C_年月 = 24)
        '
        Me.lbl年月.Enabled = False
        Me.lbl年月.Location = New System.Drawing.Point(220, 106)
        Me.lbl年月.Name = "lbl年月"
        Me.lbl年月.Size = New System.Drawing.Size(145, 20)
        Me.lbl年月.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl年月.Visible = False
        Me.lbl年月から.Enabled = False
        Me.lbl年月から.Location = New System.Drawing.Point(575, 106)
        Me.lbl年月から.Name = "lbl年月から"
        Me.lbl年月から.Size = New System.Drawing.Size(30, 20)
        Me.lbl年月から.Text = "～"
        Me.lbl年月から.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl年月から.Visible = False
        Me.txt年月From.Enabled = False
        Me.txt年月From.Location = New System.Drawing.Point(372, 106)
        Me.txt年月From.Name = "txt年月From"
        Me.txt年月From.Size = New System.Drawing.Size(180, 19)
        Me.txt年月From.Tag = 47
        Me.txt年月From.Visible = False
        Me.txt年月To.Enabled = False
        Me.txt年月To.Location = New System.Drawing.Point(607, 106)
        Me.txt年月To.Name = "txt年月To"
        Me.txt年月To.Size = New System.Drawing.Size(180, 19)
        Me.txt年月To.Tag = 48
        Me.txt年月To.Visible = False
        Me.lbl年月NmFrom.Enabled = False
        Me.lbl年月NmFrom.Location = New System.Drawing.Point(372, 134)
        Me.lbl年月NmFrom.Name = "lbl年月NmFrom"
        Me.lbl年月NmFrom.Size = New System.Drawing.Size(230, 16)
        Me.lbl年月NmFrom.Visible = False
        Me.lbl年月NmTo.Enabled = False
        Me.lbl年月NmTo.Location = New System.Drawing.Point(607, 134)
        Me.lbl年月NmTo.Name = "lbl年月NmTo"
        Me.lbl年月NmTo.Size = New System.Drawing.Size(230, 16)
        Me.lbl年月NmTo.Visible = False
        Me.lbl年月Note.Enabled = False
        Me.lbl年月Note.Location = New System.Drawing.Point(372, 134)
        Me.lbl年月Note.Name = "lbl年月Note"
        Me.lbl年月Note.Size = New System.Drawing.Size(465, 16)
        Me.lbl年月Note.Visible = False
        Me.cbo年月From.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo年月From.Enabled = False
        Me.cbo年月From.Location = New System.Drawing.Point(555, 106)
        Me.cbo年月From.Name = "cbo年月From"
        Me.cbo年月From.Size = New System.Drawing.Size(20, 20)
        Me.cbo年月From.TabStop = False
        Me.cbo年月From.Visible = False
        Me.cbo年月To.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo年月To.Enabled = False
        Me.cbo年月To.Location = New System.Drawing.Point(790, 106)
        Me.cbo年月To.Name = "cbo年月To"
        Me.cbo年月To.Size = New System.Drawing.Size(20, 20)
        Me.cbo年月To.TabStop = False
        Me.cbo年月To.Visible = False
        '
        '伝票日付 (C_伝票日付 = 25)
        '
        Me.lbl伝票日付.Enabled = False
        Me.lbl伝票日付.Location = New System.Drawing.Point(220, 106)
        Me.lbl伝票日付.Name = "lbl伝票日付"
        Me.lbl伝票日付.Size = New System.Drawing.Size(145, 20)
        Me.lbl伝票日付.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl伝票日付.Visible = False
        Me.lbl伝票日付から.Enabled = False
        Me.lbl伝票日付から.Location = New System.Drawing.Point(575, 106)
        Me.lbl伝票日付から.Name = "lbl伝票日付から"
        Me.lbl伝票日付から.Size = New System.Drawing.Size(30, 20)
        Me.lbl伝票日付から.Text = "～"
        Me.lbl伝票日付から.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl伝票日付から.Visible = False
        Me.txt伝票日付From.Enabled = False
        Me.txt伝票日付From.Location = New System.Drawing.Point(372, 106)
        Me.txt伝票日付From.Name = "txt伝票日付From"
        Me.txt伝票日付From.Size = New System.Drawing.Size(180, 19)
        Me.txt伝票日付From.Tag = 49
        Me.txt伝票日付From.Visible = False
        Me.txt伝票日付To.Enabled = False
        Me.txt伝票日付To.Location = New System.Drawing.Point(607, 106)
        Me.txt伝票日付To.Name = "txt伝票日付To"
        Me.txt伝票日付To.Size = New System.Drawing.Size(180, 19)
        Me.txt伝票日付To.Tag = 50
        Me.txt伝票日付To.Visible = False
        Me.lbl伝票日付NmFrom.Enabled = False
        Me.lbl伝票日付NmFrom.Location = New System.Drawing.Point(372, 134)
        Me.lbl伝票日付NmFrom.Name = "lbl伝票日付NmFrom"
        Me.lbl伝票日付NmFrom.Size = New System.Drawing.Size(230, 16)
        Me.lbl伝票日付NmFrom.Visible = False
        Me.lbl伝票日付NmTo.Enabled = False
        Me.lbl伝票日付NmTo.Location = New System.Drawing.Point(607, 134)
        Me.lbl伝票日付NmTo.Name = "lbl伝票日付NmTo"
        Me.lbl伝票日付NmTo.Size = New System.Drawing.Size(230, 16)
        Me.lbl伝票日付NmTo.Visible = False
        Me.lbl伝票日付Note.Enabled = False
        Me.lbl伝票日付Note.Location = New System.Drawing.Point(372, 134)
        Me.lbl伝票日付Note.Name = "lbl伝票日付Note"
        Me.lbl伝票日付Note.Size = New System.Drawing.Size(465, 16)
        Me.lbl伝票日付Note.Visible = False
        Me.cbo伝票日付From.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo伝票日付From.Enabled = False
        Me.cbo伝票日付From.Location = New System.Drawing.Point(555, 106)
        Me.cbo伝票日付From.Name = "cbo伝票日付From"
        Me.cbo伝票日付From.Size = New System.Drawing.Size(20, 20)
        Me.cbo伝票日付From.TabStop = False
        Me.cbo伝票日付From.Visible = False
        Me.cbo伝票日付To.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo伝票日付To.Enabled = False
        Me.cbo伝票日付To.Location = New System.Drawing.Point(790, 106)
        Me.cbo伝票日付To.Name = "cbo伝票日付To"
        Me.cbo伝票日付To.Size = New System.Drawing.Size(20, 20)
        Me.cbo伝票日付To.TabStop = False
        Me.cbo伝票日付To.Visible = False
        '
        '入荷日付 (C_入荷日付 = 26)
        '
        Me.lbl入荷日付.Enabled = False
        Me.lbl入荷日付.Location = New System.Drawing.Point(220, 106)
        Me.lbl入荷日付.Name = "lbl入荷日付"
        Me.lbl入荷日付.Size = New System.Drawing.Size(145, 20)
        Me.lbl入荷日付.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl入荷日付.Visible = False
        Me.lbl入荷日付から.Enabled = False
        Me.lbl入荷日付から.Location = New System.Drawing.Point(575, 106)
        Me.lbl入荷日付から.Name = "lbl入荷日付から"
        Me.lbl入荷日付から.Size = New System.Drawing.Size(30, 20)
        Me.lbl入荷日付から.Text = "～"
        Me.lbl入荷日付から.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl入荷日付から.Visible = False
        Me.txt入荷日付From.Enabled = False
        Me.txt入荷日付From.Location = New System.Drawing.Point(372, 106)
        Me.txt入荷日付From.Name = "txt入荷日付From"
        Me.txt入荷日付From.Size = New System.Drawing.Size(180, 19)
        Me.txt入荷日付From.Tag = 51
        Me.txt入荷日付From.Visible = False
        Me.txt入荷日付To.Enabled = False
        Me.txt入荷日付To.Location = New System.Drawing.Point(607, 106)
        Me.txt入荷日付To.Name = "txt入荷日付To"
        Me.txt入荷日付To.Size = New System.Drawing.Size(180, 19)
        Me.txt入荷日付To.Tag = 52
        Me.txt入荷日付To.Visible = False
        Me.lbl入荷日付NmFrom.Enabled = False
        Me.lbl入荷日付NmFrom.Location = New System.Drawing.Point(372, 134)
        Me.lbl入荷日付NmFrom.Name = "lbl入荷日付NmFrom"
        Me.lbl入荷日付NmFrom.Size = New System.Drawing.Size(230, 16)
        Me.lbl入荷日付NmFrom.Visible = False
        Me.lbl入荷日付NmTo.Enabled = False
        Me.lbl入荷日付NmTo.Location = New System.Drawing.Point(607, 134)
        Me.lbl入荷日付NmTo.Name = "lbl入荷日付NmTo"
        Me.lbl入荷日付NmTo.Size = New System.Drawing.Size(230, 16)
        Me.lbl入荷日付NmTo.Visible = False
        Me.lbl入荷日付Note.Enabled = False
        Me.lbl入荷日付Note.Location = New System.Drawing.Point(372, 134)
        Me.lbl入荷日付Note.Name = "lbl入荷日付Note"
        Me.lbl入荷日付Note.Size = New System.Drawing.Size(465, 16)
        Me.lbl入荷日付Note.Visible = False
        Me.cbo入荷日付From.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo入荷日付From.Enabled = False
        Me.cbo入荷日付From.Location = New System.Drawing.Point(555, 106)
        Me.cbo入荷日付From.Name = "cbo入荷日付From"
        Me.cbo入荷日付From.Size = New System.Drawing.Size(20, 20)
        Me.cbo入荷日付From.TabStop = False
        Me.cbo入荷日付From.Visible = False
        Me.cbo入荷日付To.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo入荷日付To.Enabled = False
        Me.cbo入荷日付To.Location = New System.Drawing.Point(790, 106)
        Me.cbo入荷日付To.Name = "cbo入荷日付To"
        Me.cbo入荷日付To.Size = New System.Drawing.Size(20, 20)
        Me.cbo入荷日付To.TabStop = False
        Me.cbo入荷日付To.Visible = False
        '
        '発注日付 (C_発注日付 = 27)
        '
        Me.lbl発注日付.Enabled = False
        Me.lbl発注日付.Location = New System.Drawing.Point(220, 106)
        Me.lbl発注日付.Name = "lbl発注日付"
        Me.lbl発注日付.Size = New System.Drawing.Size(145, 20)
        Me.lbl発注日付.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl発注日付.Visible = False
        Me.lbl発注日付から.Enabled = False
        Me.lbl発注日付から.Location = New System.Drawing.Point(575, 106)
        Me.lbl発注日付から.Name = "lbl発注日付から"
        Me.lbl発注日付から.Size = New System.Drawing.Size(30, 20)
        Me.lbl発注日付から.Text = "～"
        Me.lbl発注日付から.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl発注日付から.Visible = False
        Me.txt発注日付From.Enabled = False
        Me.txt発注日付From.Location = New System.Drawing.Point(372, 106)
        Me.txt発注日付From.Name = "txt発注日付From"
        Me.txt発注日付From.Size = New System.Drawing.Size(180, 19)
        Me.txt発注日付From.Tag = 53
        Me.txt発注日付From.Visible = False
        Me.txt発注日付To.Enabled = False
        Me.txt発注日付To.Location = New System.Drawing.Point(607, 106)
        Me.txt発注日付To.Name = "txt発注日付To"
        Me.txt発注日付To.Size = New System.Drawing.Size(180, 19)
        Me.txt発注日付To.Tag = 54
        Me.txt発注日付To.Visible = False
        Me.lbl発注日付NmFrom.Enabled = False
        Me.lbl発注日付NmFrom.Location = New System.Drawing.Point(372, 134)
        Me.lbl発注日付NmFrom.Name = "lbl発注日付NmFrom"
        Me.lbl発注日付NmFrom.Size = New System.Drawing.Size(230, 16)
        Me.lbl発注日付NmFrom.Visible = False
        Me.lbl発注日付NmTo.Enabled = False
        Me.lbl発注日付NmTo.Location = New System.Drawing.Point(607, 134)
        Me.lbl発注日付NmTo.Name = "lbl発注日付NmTo"
        Me.lbl発注日付NmTo.Size = New System.Drawing.Size(230, 16)
        Me.lbl発注日付NmTo.Visible = False
        Me.lbl発注日付Note.Enabled = False
        Me.lbl発注日付Note.Location = New System.Drawing.Point(372, 134)
        Me.lbl発注日付Note.Name = "lbl発注日付Note"
        Me.lbl発注日付Note.Size = New System.Drawing.Size(465, 16)
        Me.lbl発注日付Note.Visible = False
        Me.cbo発注日付From.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo発注日付From.Enabled = False
        Me.cbo発注日付From.Location = New System.Drawing.Point(555, 106)
        Me.cbo発注日付From.Name = "cbo発注日付From"
        Me.cbo発注日付From.Size = New System.Drawing.Size(20, 20)
        Me.cbo発注日付From.TabStop = False
        Me.cbo発注日付From.Visible = False
        Me.cbo発注日付To.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo発注日付To.Enabled = False
        Me.cbo発注日付To.Location = New System.Drawing.Point(790, 106)
        Me.cbo発注日付To.Name = "cbo発注日付To"
        Me.cbo発注日付To.Size = New System.Drawing.Size(20, 20)
        Me.cbo発注日付To.TabStop = False
        Me.cbo発注日付To.Visible = False
        '
        'ダミー1 (C_ダミー1 = 28)
        '
        Me.lblダミー1.Enabled = False
        Me.lblダミー1.Location = New System.Drawing.Point(220, 106)
        Me.lblダミー1.Name = "lblダミー1"
        Me.lblダミー1.Size = New System.Drawing.Size(145, 20)
        Me.lblダミー1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblダミー1.Visible = False
        Me.lblダミー1から.Enabled = False
        Me.lblダミー1から.Location = New System.Drawing.Point(575, 106)
        Me.lblダミー1から.Name = "lblダミー1から"
        Me.lblダミー1から.Size = New System.Drawing.Size(30, 20)
        Me.lblダミー1から.Text = "～"
        Me.lblダミー1から.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblダミー1から.Visible = False
        Me.txtダミー1From.Enabled = False
        Me.txtダミー1From.Location = New System.Drawing.Point(372, 106)
        Me.txtダミー1From.Name = "txtダミー1From"
        Me.txtダミー1From.Size = New System.Drawing.Size(180, 19)
        Me.txtダミー1From.Tag = 55
        Me.txtダミー1From.Visible = False
        Me.txtダミー1To.Enabled = False
        Me.txtダミー1To.Location = New System.Drawing.Point(607, 106)
        Me.txtダミー1To.Name = "txtダミー1To"
        Me.txtダミー1To.Size = New System.Drawing.Size(180, 19)
        Me.txtダミー1To.Tag = 56
        Me.txtダミー1To.Visible = False
        Me.lblダミー1NmFrom.Enabled = False
        Me.lblダミー1NmFrom.Location = New System.Drawing.Point(372, 134)
        Me.lblダミー1NmFrom.Name = "lblダミー1NmFrom"
        Me.lblダミー1NmFrom.Size = New System.Drawing.Size(230, 16)
        Me.lblダミー1NmFrom.Visible = False
        Me.lblダミー1NmTo.Enabled = False
        Me.lblダミー1NmTo.Location = New System.Drawing.Point(607, 134)
        Me.lblダミー1NmTo.Name = "lblダミー1NmTo"
        Me.lblダミー1NmTo.Size = New System.Drawing.Size(230, 16)
        Me.lblダミー1NmTo.Visible = False
        Me.lblダミー1Note.Enabled = False
        Me.lblダミー1Note.Location = New System.Drawing.Point(372, 134)
        Me.lblダミー1Note.Name = "lblダミー1Note"
        Me.lblダミー1Note.Size = New System.Drawing.Size(465, 16)
        Me.lblダミー1Note.Visible = False
        Me.cboダミー1From.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboダミー1From.Enabled = False
        Me.cboダミー1From.Location = New System.Drawing.Point(555, 106)
        Me.cboダミー1From.Name = "cboダミー1From"
        Me.cboダミー1From.Size = New System.Drawing.Size(20, 20)
        Me.cboダミー1From.TabStop = False
        Me.cboダミー1From.Visible = False
        Me.cboダミー1To.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboダミー1To.Enabled = False
        Me.cboダミー1To.Location = New System.Drawing.Point(790, 106)
        Me.cboダミー1To.Name = "cboダミー1To"
        Me.cboダミー1To.Size = New System.Drawing.Size(20, 20)
        Me.cboダミー1To.TabStop = False
        Me.cboダミー1To.Visible = False
        '
        'ダミー2 (C_ダミー2 = 29)
        '
        Me.lblダミー2.Enabled = False
        Me.lblダミー2.Location = New System.Drawing.Point(220, 106)
        Me.lblダミー2.Name = "lblダミー2"
        Me.lblダミー2.Size = New System.Drawing.Size(145, 20)
        Me.lblダミー2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblダミー2.Visible = False
        Me.lblダミー2から.Enabled = False
        Me.lblダミー2から.Location = New System.Drawing.Point(575, 106)
        Me.lblダミー2から.Name = "lblダミー2から"
        Me.lblダミー2から.Size = New System.Drawing.Size(30, 20)
        Me.lblダミー2から.Text = "～"
        Me.lblダミー2から.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblダミー2から.Visible = False
        Me.txtダミー2From.Enabled = False
        Me.txtダミー2From.Location = New System.Drawing.Point(372, 106)
        Me.txtダミー2From.Name = "txtダミー2From"
        Me.txtダミー2From.Size = New System.Drawing.Size(180, 19)
        Me.txtダミー2From.Tag = 57
        Me.txtダミー2From.Visible = False
        Me.txtダミー2To.Enabled = False
        Me.txtダミー2To.Location = New System.Drawing.Point(607, 106)
        Me.txtダミー2To.Name = "txtダミー2To"
        Me.txtダミー2To.Size = New System.Drawing.Size(180, 19)
        Me.txtダミー2To.Tag = 58
        Me.txtダミー2To.Visible = False
        Me.lblダミー2NmFrom.Enabled = False
        Me.lblダミー2NmFrom.Location = New System.Drawing.Point(372, 134)
        Me.lblダミー2NmFrom.Name = "lblダミー2NmFrom"
        Me.lblダミー2NmFrom.Size = New System.Drawing.Size(230, 16)
        Me.lblダミー2NmFrom.Visible = False
        Me.lblダミー2NmTo.Enabled = False
        Me.lblダミー2NmTo.Location = New System.Drawing.Point(607, 134)
        Me.lblダミー2NmTo.Name = "lblダミー2NmTo"
        Me.lblダミー2NmTo.Size = New System.Drawing.Size(230, 16)
        Me.lblダミー2NmTo.Visible = False
        Me.lblダミー2Note.Enabled = False
        Me.lblダミー2Note.Location = New System.Drawing.Point(372, 134)
        Me.lblダミー2Note.Name = "lblダミー2Note"
        Me.lblダミー2Note.Size = New System.Drawing.Size(465, 16)
        Me.lblダミー2Note.Visible = False
        Me.cboダミー2From.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboダミー2From.Enabled = False
        Me.cboダミー2From.Location = New System.Drawing.Point(555, 106)
        Me.cboダミー2From.Name = "cboダミー2From"
        Me.cboダミー2From.Size = New System.Drawing.Size(20, 20)
        Me.cboダミー2From.TabStop = False
        Me.cboダミー2From.Visible = False
        Me.cboダミー2To.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboダミー2To.Enabled = False
        Me.cboダミー2To.Location = New System.Drawing.Point(790, 106)
        Me.cboダミー2To.Name = "cboダミー2To"
        Me.cboダミー2To.Size = New System.Drawing.Size(20, 20)
        Me.cboダミー2To.TabStop = False
        Me.cboダミー2To.Visible = False
        '
        'ダミー3 (C_ダミー3 = 30)
        '
        Me.lblダミー3.Enabled = False
        Me.lblダミー3.Location = New System.Drawing.Point(220, 106)
        Me.lblダミー3.Name = "lblダミー3"
        Me.lblダミー3.Size = New System.Drawing.Size(145, 20)
        Me.lblダミー3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblダミー3.Visible = False
        Me.lblダミー3から.Enabled = False
        Me.lblダミー3から.Location = New System.Drawing.Point(575, 106)
        Me.lblダミー3から.Name = "lblダミー3から"
        Me.lblダミー3から.Size = New System.Drawing.Size(30, 20)
        Me.lblダミー3から.Text = "～"
        Me.lblダミー3から.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblダミー3から.Visible = False
        Me.txtダミー3From.Enabled = False
        Me.txtダミー3From.Location = New System.Drawing.Point(372, 106)
        Me.txtダミー3From.Name = "txtダミー3From"
        Me.txtダミー3From.Size = New System.Drawing.Size(180, 19)
        Me.txtダミー3From.Tag = 59
        Me.txtダミー3From.Visible = False
        Me.txtダミー3To.Enabled = False
        Me.txtダミー3To.Location = New System.Drawing.Point(607, 106)
        Me.txtダミー3To.Name = "txtダミー3To"
        Me.txtダミー3To.Size = New System.Drawing.Size(180, 19)
        Me.txtダミー3To.Tag = 60
        Me.txtダミー3To.Visible = False
        Me.lblダミー3NmFrom.Enabled = False
        Me.lblダミー3NmFrom.Location = New System.Drawing.Point(372, 134)
        Me.lblダミー3NmFrom.Name = "lblダミー3NmFrom"
        Me.lblダミー3NmFrom.Size = New System.Drawing.Size(230, 16)
        Me.lblダミー3NmFrom.Visible = False
        Me.lblダミー3NmTo.Enabled = False
        Me.lblダミー3NmTo.Location = New System.Drawing.Point(607, 134)
        Me.lblダミー3NmTo.Name = "lblダミー3NmTo"
        Me.lblダミー3NmTo.Size = New System.Drawing.Size(230, 16)
        Me.lblダミー3NmTo.Visible = False
        Me.lblダミー3Note.Enabled = False
        Me.lblダミー3Note.Location = New System.Drawing.Point(372, 134)
        Me.lblダミー3Note.Name = "lblダミー3Note"
        Me.lblダミー3Note.Size = New System.Drawing.Size(465, 16)
        Me.lblダミー3Note.Visible = False
        Me.cboダミー3From.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboダミー3From.Enabled = False
        Me.cboダミー3From.Location = New System.Drawing.Point(555, 106)
        Me.cboダミー3From.Name = "cboダミー3From"
        Me.cboダミー3From.Size = New System.Drawing.Size(20, 20)
        Me.cboダミー3From.TabStop = False
        Me.cboダミー3From.Visible = False
        Me.cboダミー3To.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboダミー3To.Enabled = False
        Me.cboダミー3To.Location = New System.Drawing.Point(790, 106)
        Me.cboダミー3To.Name = "cboダミー3To"
        Me.cboダミー3To.Size = New System.Drawing.Size(20, 20)
        Me.cboダミー3To.TabStop = False
        Me.cboダミー3To.Visible = False
        '
        'mclMCalenderFrom
        '
        Me.mclMCalenderFrom.Enabled = False
        Me.mclMCalenderFrom.Font = New System.Drawing.Font("MS UI Gothic", 5.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.mclMCalenderFrom.Location = New System.Drawing.Point(575, 156)
        Me.mclMCalenderFrom.Name = "mclMCalenderFrom"
        Me.mclMCalenderFrom.TabStop = False
        Me.mclMCalenderFrom.Visible = False
        '
        'mclMCalenderTo
        '
        Me.mclMCalenderTo.Enabled = False
        Me.mclMCalenderTo.Font = New System.Drawing.Font("MS UI Gothic", 5.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.mclMCalenderTo.Location = New System.Drawing.Point(808, 156)
        Me.mclMCalenderTo.Name = "mclMCalenderTo"
        Me.mclMCalenderTo.TabStop = False
        Me.mclMCalenderTo.Visible = False
        '
        'gbxMain1
        '
        Me.gbxMain1.Controls.Add(Me.rbn1_1)
        Me.gbxMain1.Controls.Add(Me.rbn2_1)
        Me.gbxMain1.Controls.Add(Me.rbn3_1)
        Me.gbxMain1.Controls.Add(Me.rbn4_1)
        Me.gbxMain1.Enabled = False
        Me.gbxMain1.Location = New System.Drawing.Point(850, 100)
        Me.gbxMain1.Name = "gbxMain1"
        Me.gbxMain1.Size = New System.Drawing.Size(140, 120)
        Me.gbxMain1.Visible = False
        '
        'rbn1_1
        '
        Me.rbn1_1.Enabled = False
        Me.rbn1_1.Location = New System.Drawing.Point(12, 20)
        Me.rbn1_1.Name = "rbn1_1"
        Me.rbn1_1.Size = New System.Drawing.Size(120, 18)
        Me.rbn1_1.Visible = False
        '
        'rbn2_1
        '
        Me.rbn2_1.Enabled = False
        Me.rbn2_1.Location = New System.Drawing.Point(12, 44)
        Me.rbn2_1.Name = "rbn2_1"
        Me.rbn2_1.Size = New System.Drawing.Size(120, 18)
        Me.rbn2_1.Visible = False
        '
        'rbn3_1
        '
        Me.rbn3_1.Enabled = False
        Me.rbn3_1.Location = New System.Drawing.Point(12, 68)
        Me.rbn3_1.Name = "rbn3_1"
        Me.rbn3_1.Size = New System.Drawing.Size(120, 18)
        Me.rbn3_1.Visible = False
        '
        'rbn4_1
        '
        Me.rbn4_1.Enabled = False
        Me.rbn4_1.Location = New System.Drawing.Point(12, 92)
        Me.rbn4_1.Name = "rbn4_1"
        Me.rbn4_1.Size = New System.Drawing.Size(120, 18)
        Me.rbn4_1.Visible = False
        '
        'gbxMain2
        '
        Me.gbxMain2.Controls.Add(Me.rbn1_2)
        Me.gbxMain2.Controls.Add(Me.rbn2_2)
        Me.gbxMain2.Controls.Add(Me.rbn3_2)
        Me.gbxMain2.Controls.Add(Me.rbn4_2)
        Me.gbxMain2.Enabled = False
        Me.gbxMain2.Location = New System.Drawing.Point(850, 230)
        Me.gbxMain2.Name = "gbxMain2"
        Me.gbxMain2.Size = New System.Drawing.Size(140, 120)
        Me.gbxMain2.Visible = False
        '
        'rbn1_2
        '
        Me.rbn1_2.Enabled = False
        Me.rbn1_2.Location = New System.Drawing.Point(12, 20)
        Me.rbn1_2.Name = "rbn1_2"
        Me.rbn1_2.Size = New System.Drawing.Size(120, 18)
        Me.rbn1_2.Visible = False
        '
        'rbn2_2
        '
        Me.rbn2_2.Enabled = False
        Me.rbn2_2.Location = New System.Drawing.Point(12, 44)
        Me.rbn2_2.Name = "rbn2_2"
        Me.rbn2_2.Size = New System.Drawing.Size(120, 18)
        Me.rbn2_2.Visible = False
        '
        'rbn3_2
        '
        Me.rbn3_2.Enabled = False
        Me.rbn3_2.Location = New System.Drawing.Point(12, 68)
        Me.rbn3_2.Name = "rbn3_2"
        Me.rbn3_2.Size = New System.Drawing.Size(120, 18)
        Me.rbn3_2.Visible = False
        '
        'rbn4_2
        '
        Me.rbn4_2.Enabled = False
        Me.rbn4_2.Location = New System.Drawing.Point(12, 92)
        Me.rbn4_2.Name = "rbn4_2"
        Me.rbn4_2.Size = New System.Drawing.Size(120, 18)
        Me.rbn4_2.Visible = False
        '
        'CntHP
        '
        Me.CntHP.Location = New System.Drawing.Point(0, 0)
        Me.CntHP.Name = "CntHP"
        Me.CntHP.Size = New System.Drawing.Size(1000, 80)
        Me.CntHP.TabStop = False
        '
        'CntFP
        '
        Me.CntFP.Location = New System.Drawing.Point(0, 446)
        Me.CntFP.Name = "CntFP"
        Me.CntFP.Size = New System.Drawing.Size(1000, 99)
        Me.CntFP.TabStop = False
        '
        'lbl処理区分
        '
        Me.lbl処理区分.Location = New System.Drawing.Point(12, 86)
        Me.lbl処理区分.Name = "lbl処理区分"
        Me.lbl処理区分.Size = New System.Drawing.Size(190, 16)
        Me.lbl処理区分.Visible = False
        '
        'lblMemo1
        '
        Me.lblMemo1.ForeColor = System.Drawing.Color.Blue
        Me.lblMemo1.Location = New System.Drawing.Point(220, 410)
        Me.lblMemo1.Name = "lblMemo1"
        Me.lblMemo1.Size = New System.Drawing.Size(760, 20)
        Me.lblMemo1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'mFrmSK0421
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1000, 545)
        Me.Controls.Add(Me.mclMCalenderFrom)
        Me.Controls.Add(Me.mclMCalenderTo)
        Me.Controls.Add(Me.lbl日付)
        Me.Controls.Add(Me.lbl日付から)
        Me.Controls.Add(Me.txt日付From)
        Me.Controls.Add(Me.txt日付To)
        Me.Controls.Add(Me.lbl日付NmFrom)
        Me.Controls.Add(Me.lbl日付NmTo)
        Me.Controls.Add(Me.lbl日付Note)
        Me.Controls.Add(Me.cbo日付From)
        Me.Controls.Add(Me.cbo日付To)
        Me.Controls.Add(Me.lbl時間)
        Me.Controls.Add(Me.lbl時間から)
        Me.Controls.Add(Me.txt時間From)
        Me.Controls.Add(Me.txt時間To)
        Me.Controls.Add(Me.lbl時間NmFrom)
        Me.Controls.Add(Me.lbl時間NmTo)
        Me.Controls.Add(Me.lbl時間Note)
        Me.Controls.Add(Me.cbo時間From)
        Me.Controls.Add(Me.cbo時間To)
        Me.Controls.Add(Me.lbl店舗)
        Me.Controls.Add(Me.lbl店舗から)
        Me.Controls.Add(Me.txt店舗From)
        Me.Controls.Add(Me.txt店舗To)
        Me.Controls.Add(Me.lbl店舗NmFrom)
        Me.Controls.Add(Me.lbl店舗NmTo)
        Me.Controls.Add(Me.lbl店舗Note)
        Me.Controls.Add(Me.cbo店舗From)
        Me.Controls.Add(Me.cbo店舗To)
        Me.Controls.Add(Me.lbl大分類)
        Me.Controls.Add(Me.lbl大分類から)
        Me.Controls.Add(Me.txt大分類From)
        Me.Controls.Add(Me.txt大分類To)
        Me.Controls.Add(Me.lbl大分類NmFrom)
        Me.Controls.Add(Me.lbl大分類NmTo)
        Me.Controls.Add(Me.lbl大分類Note)
        Me.Controls.Add(Me.cbo大分類From)
        Me.Controls.Add(Me.cbo大分類To)
        Me.Controls.Add(Me.lbl分類)
        Me.Controls.Add(Me.lbl分類から)
        Me.Controls.Add(Me.txt分類From)
        Me.Controls.Add(Me.txt分類To)
        Me.Controls.Add(Me.lbl分類NmFrom)
        Me.Controls.Add(Me.lbl分類NmTo)
        Me.Controls.Add(Me.lbl分類Note)
        Me.Controls.Add(Me.cbo分類From)
        Me.Controls.Add(Me.cbo分類To)
        Me.Controls.Add(Me.lbl部門)
        Me.Controls.Add(Me.lbl部門から)
        Me.Controls.Add(Me.txt部門From)
        Me.Controls.Add(Me.txt部門To)
        Me.Controls.Add(Me.lbl部門NmFrom)
        Me.Controls.Add(Me.lbl部門NmTo)
        Me.Controls.Add(Me.lbl部門Note)
        Me.Controls.Add(Me.cbo部門From)
        Me.Controls.Add(Me.cbo部門To)
        Me.Controls.Add(Me.lbl仕入)
        Me.Controls.Add(Me.lbl仕入から)
        Me.Controls.Add(Me.txt仕入From)
        Me.Controls.Add(Me.txt仕入To)
        Me.Controls.Add(Me.lbl仕入NmFrom)
        Me.Controls.Add(Me.lbl仕入NmTo)
        Me.Controls.Add(Me.lbl仕入Note)
        Me.Controls.Add(Me.cbo仕入From)
        Me.Controls.Add(Me.cbo仕入To)
        Me.Controls.Add(Me.lblメーカー)
        Me.Controls.Add(Me.lblメーカーから)
        Me.Controls.Add(Me.txtメーカーFrom)
        Me.Controls.Add(Me.txtメーカーTo)
        Me.Controls.Add(Me.lblメーカーNmFrom)
        Me.Controls.Add(Me.lblメーカーNmTo)
        Me.Controls.Add(Me.lblメーカーNote)
        Me.Controls.Add(Me.cboメーカーFrom)
        Me.Controls.Add(Me.cboメーカーTo)
        Me.Controls.Add(Me.lblクラス)
        Me.Controls.Add(Me.lblクラスから)
        Me.Controls.Add(Me.txtクラスFrom)
        Me.Controls.Add(Me.txtクラスTo)
        Me.Controls.Add(Me.lblクラスNmFrom)
        Me.Controls.Add(Me.lblクラスNmTo)
        Me.Controls.Add(Me.lblクラスNote)
        Me.Controls.Add(Me.cboクラスFrom)
        Me.Controls.Add(Me.cboクラスTo)
        Me.Controls.Add(Me.lbl商品)
        Me.Controls.Add(Me.lbl商品から)
        Me.Controls.Add(Me.txt商品From)
        Me.Controls.Add(Me.txt商品To)
        Me.Controls.Add(Me.lbl商品NmFrom)
        Me.Controls.Add(Me.lbl商品NmTo)
        Me.Controls.Add(Me.lbl商品Note)
        Me.Controls.Add(Me.cbo商品From)
        Me.Controls.Add(Me.cbo商品To)
        Me.Controls.Add(Me.lbl担当)
        Me.Controls.Add(Me.lbl担当から)
        Me.Controls.Add(Me.txt担当From)
        Me.Controls.Add(Me.txt担当To)
        Me.Controls.Add(Me.lbl担当NmFrom)
        Me.Controls.Add(Me.lbl担当NmTo)
        Me.Controls.Add(Me.lbl担当Note)
        Me.Controls.Add(Me.cbo担当From)
        Me.Controls.Add(Me.cbo担当To)
        Me.Controls.Add(Me.lbl顧客)
        Me.Controls.Add(Me.lbl顧客から)
        Me.Controls.Add(Me.txt顧客From)
        Me.Controls.Add(Me.txt顧客To)
        Me.Controls.Add(Me.lbl顧客NmFrom)
        Me.Controls.Add(Me.lbl顧客NmTo)
        Me.Controls.Add(Me.lbl顧客Note)
        Me.Controls.Add(Me.cbo顧客From)
        Me.Controls.Add(Me.cbo顧客To)
        Me.Controls.Add(Me.lbl客層)
        Me.Controls.Add(Me.lbl客層から)
        Me.Controls.Add(Me.txt客層From)
        Me.Controls.Add(Me.txt客層To)
        Me.Controls.Add(Me.lbl客層NmFrom)
        Me.Controls.Add(Me.lbl客層NmTo)
        Me.Controls.Add(Me.lbl客層Note)
        Me.Controls.Add(Me.cbo客層From)
        Me.Controls.Add(Me.cbo客層To)
        Me.Controls.Add(Me.lbl酒級)
        Me.Controls.Add(Me.lbl酒級から)
        Me.Controls.Add(Me.txt酒級From)
        Me.Controls.Add(Me.txt酒級To)
        Me.Controls.Add(Me.lbl酒級NmFrom)
        Me.Controls.Add(Me.lbl酒級NmTo)
        Me.Controls.Add(Me.lbl酒級Note)
        Me.Controls.Add(Me.cbo酒級From)
        Me.Controls.Add(Me.cbo酒級To)
        Me.Controls.Add(Me.lblレジ番号)
        Me.Controls.Add(Me.lblレジ番号から)
        Me.Controls.Add(Me.txtレジ番号From)
        Me.Controls.Add(Me.txtレジ番号To)
        Me.Controls.Add(Me.lblレジ番号NmFrom)
        Me.Controls.Add(Me.lblレジ番号NmTo)
        Me.Controls.Add(Me.lblレジ番号Note)
        Me.Controls.Add(Me.cboレジ番号From)
        Me.Controls.Add(Me.cboレジ番号To)
        Me.Controls.Add(Me.lbl棚番号)
        Me.Controls.Add(Me.lbl棚番号から)
        Me.Controls.Add(Me.txt棚番号From)
        Me.Controls.Add(Me.txt棚番号To)
        Me.Controls.Add(Me.lbl棚番号NmFrom)
        Me.Controls.Add(Me.lbl棚番号NmTo)
        Me.Controls.Add(Me.lbl棚番号Note)
        Me.Controls.Add(Me.cbo棚番号From)
        Me.Controls.Add(Me.cbo棚番号To)
        Me.Controls.Add(Me.lbl端末番号)
        Me.Controls.Add(Me.lbl端末番号から)
        Me.Controls.Add(Me.txt端末番号From)
        Me.Controls.Add(Me.txt端末番号To)
        Me.Controls.Add(Me.lbl端末番号NmFrom)
        Me.Controls.Add(Me.lbl端末番号NmTo)
        Me.Controls.Add(Me.lbl端末番号Note)
        Me.Controls.Add(Me.cbo端末番号From)
        Me.Controls.Add(Me.cbo端末番号To)
        Me.Controls.Add(Me.lbl区分)
        Me.Controls.Add(Me.lbl区分から)
        Me.Controls.Add(Me.txt区分From)
        Me.Controls.Add(Me.txt区分To)
        Me.Controls.Add(Me.lbl区分NmFrom)
        Me.Controls.Add(Me.lbl区分NmTo)
        Me.Controls.Add(Me.lbl区分Note)
        Me.Controls.Add(Me.cbo区分From)
        Me.Controls.Add(Me.cbo区分To)
        Me.Controls.Add(Me.lbl振替区分)
        Me.Controls.Add(Me.lbl振替区分から)
        Me.Controls.Add(Me.txt振替区分From)
        Me.Controls.Add(Me.txt振替区分To)
        Me.Controls.Add(Me.lbl振替区分NmFrom)
        Me.Controls.Add(Me.lbl振替区分NmTo)
        Me.Controls.Add(Me.lbl振替区分Note)
        Me.Controls.Add(Me.cbo振替区分From)
        Me.Controls.Add(Me.cbo振替区分To)
        Me.Controls.Add(Me.lbl伝票番号)
        Me.Controls.Add(Me.lbl伝票番号から)
        Me.Controls.Add(Me.txt伝票番号From)
        Me.Controls.Add(Me.txt伝票番号To)
        Me.Controls.Add(Me.lbl伝票番号NmFrom)
        Me.Controls.Add(Me.lbl伝票番号NmTo)
        Me.Controls.Add(Me.lbl伝票番号Note)
        Me.Controls.Add(Me.cbo伝票番号From)
        Me.Controls.Add(Me.cbo伝票番号To)
        Me.Controls.Add(Me.lbl特売)
        Me.Controls.Add(Me.lbl特売から)
        Me.Controls.Add(Me.txt特売From)
        Me.Controls.Add(Me.txt特売To)
        Me.Controls.Add(Me.lbl特売NmFrom)
        Me.Controls.Add(Me.lbl特売NmTo)
        Me.Controls.Add(Me.lbl特売Note)
        Me.Controls.Add(Me.cbo特売From)
        Me.Controls.Add(Me.cbo特売To)
        Me.Controls.Add(Me.lbl委託)
        Me.Controls.Add(Me.lbl委託から)
        Me.Controls.Add(Me.txt委託From)
        Me.Controls.Add(Me.txt委託To)
        Me.Controls.Add(Me.lbl委託NmFrom)
        Me.Controls.Add(Me.lbl委託NmTo)
        Me.Controls.Add(Me.lbl委託Note)
        Me.Controls.Add(Me.cbo委託From)
        Me.Controls.Add(Me.cbo委託To)
        Me.Controls.Add(Me.lbl移動先店舗)
        Me.Controls.Add(Me.lbl移動先店舗から)
        Me.Controls.Add(Me.txt移動先店舗From)
        Me.Controls.Add(Me.txt移動先店舗To)
        Me.Controls.Add(Me.lbl移動先店舗NmFrom)
        Me.Controls.Add(Me.lbl移動先店舗NmTo)
        Me.Controls.Add(Me.lbl移動先店舗Note)
        Me.Controls.Add(Me.cbo移動先店舗From)
        Me.Controls.Add(Me.cbo移動先店舗To)
        Me.Controls.Add(Me.lbl年月)
        Me.Controls.Add(Me.lbl年月から)
        Me.Controls.Add(Me.txt年月From)
        Me.Controls.Add(Me.txt年月To)
        Me.Controls.Add(Me.lbl年月NmFrom)
        Me.Controls.Add(Me.lbl年月NmTo)
        Me.Controls.Add(Me.lbl年月Note)
        Me.Controls.Add(Me.cbo年月From)
        Me.Controls.Add(Me.cbo年月To)
        Me.Controls.Add(Me.lbl伝票日付)
        Me.Controls.Add(Me.lbl伝票日付から)
        Me.Controls.Add(Me.txt伝票日付From)
        Me.Controls.Add(Me.txt伝票日付To)
        Me.Controls.Add(Me.lbl伝票日付NmFrom)
        Me.Controls.Add(Me.lbl伝票日付NmTo)
        Me.Controls.Add(Me.lbl伝票日付Note)
        Me.Controls.Add(Me.cbo伝票日付From)
        Me.Controls.Add(Me.cbo伝票日付To)
        Me.Controls.Add(Me.lbl入荷日付)
        Me.Controls.Add(Me.lbl入荷日付から)
        Me.Controls.Add(Me.txt入荷日付From)
        Me.Controls.Add(Me.txt入荷日付To)
        Me.Controls.Add(Me.lbl入荷日付NmFrom)
        Me.Controls.Add(Me.lbl入荷日付NmTo)
        Me.Controls.Add(Me.lbl入荷日付Note)
        Me.Controls.Add(Me.cbo入荷日付From)
        Me.Controls.Add(Me.cbo入荷日付To)
        Me.Controls.Add(Me.lbl発注日付)
        Me.Controls.Add(Me.lbl発注日付から)
        Me.Controls.Add(Me.txt発注日付From)
        Me.Controls.Add(Me.txt発注日付To)
        Me.Controls.Add(Me.lbl発注日付NmFrom)
        Me.Controls.Add(Me.lbl発注日付NmTo)
        Me.Controls.Add(Me.lbl発注日付Note)
        Me.Controls.Add(Me.cbo発注日付From)
        Me.Controls.Add(Me.cbo発注日付To)
        Me.Controls.Add(Me.lblダミー1)
        Me.Controls.Add(Me.lblダミー1から)
        Me.Controls.Add(Me.txtダミー1From)
        Me.Controls.Add(Me.txtダミー1To)
        Me.Controls.Add(Me.lblダミー1NmFrom)
        Me.Controls.Add(Me.lblダミー1NmTo)
        Me.Controls.Add(Me.lblダミー1Note)
        Me.Controls.Add(Me.cboダミー1From)
        Me.Controls.Add(Me.cboダミー1To)
        Me.Controls.Add(Me.lblダミー2)
        Me.Controls.Add(Me.lblダミー2から)
        Me.Controls.Add(Me.txtダミー2From)
        Me.Controls.Add(Me.txtダミー2To)
        Me.Controls.Add(Me.lblダミー2NmFrom)
        Me.Controls.Add(Me.lblダミー2NmTo)
        Me.Controls.Add(Me.lblダミー2Note)
        Me.Controls.Add(Me.cboダミー2From)
        Me.Controls.Add(Me.cboダミー2To)
        Me.Controls.Add(Me.lblダミー3)
        Me.Controls.Add(Me.lblダミー3から)
        Me.Controls.Add(Me.txtダミー3From)
        Me.Controls.Add(Me.txtダミー3To)
        Me.Controls.Add(Me.lblダミー3NmFrom)
        Me.Controls.Add(Me.lblダミー3NmTo)
        Me.Controls.Add(Me.lblダミー3Note)
        Me.Controls.Add(Me.cboダミー3From)
        Me.Controls.Add(Me.cboダミー3To)
        Me.Controls.Add(Me.CntHP)
        Me.Controls.Add(Me.CntFP)
        Me.Controls.Add(Me.lbl処理区分)
        Me.Controls.Add(Me.lblMemo1)
        Me.Controls.Add(Me.gbxMain1)
        Me.Controls.Add(Me.gbxMain2)
        Me.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.KeyPreview = True
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Name = "mFrmSK0421"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.gbxMain1.ResumeLayout(False)
        Me.gbxMain2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
