Partial Public Class mFrmSK0421
    Inherits System.Windows.Forms.Form

    Friend WithEvents lbl商品から As System.Windows.Forms.Label
    Friend WithEvents lblクラスから As System.Windows.Forms.Label
    Friend WithEvents lblメーカーから As System.Windows.Forms.Label
    Friend WithEvents lbl仕入から As System.Windows.Forms.Label
    Friend WithEvents lbl日付から As System.Windows.Forms.Label
    Friend WithEvents lbl部門から As System.Windows.Forms.Label
    Friend WithEvents lbl分類から As System.Windows.Forms.Label
    Friend WithEvents lbl大分類から As System.Windows.Forms.Label
    Friend WithEvents lbl店舗から As System.Windows.Forms.Label
    Friend WithEvents lbl時間から As System.Windows.Forms.Label
    Friend WithEvents lbl担当から As System.Windows.Forms.Label
    Private WithEvents txt担当To As NnsTextBox.NnsTextBox
    Private WithEvents txt担当From As NnsTextBox.NnsTextBox
    Friend WithEvents lbl顧客から As System.Windows.Forms.Label
    Private WithEvents txt顧客To As NnsTextBox.NnsTextBox
    Private WithEvents txt顧客From As NnsTextBox.NnsTextBox
    Friend WithEvents lbl客層から As System.Windows.Forms.Label
    Private WithEvents txt客層To As NnsTextBox.NnsTextBox
    Private WithEvents txt客層From As NnsTextBox.NnsTextBox
    Friend WithEvents lbl酒級から As System.Windows.Forms.Label
    Private WithEvents txt酒級To As NnsTextBox.NnsTextBox
    Private WithEvents txt酒級From As NnsTextBox.NnsTextBox
    Friend WithEvents lbl棚番号から As System.Windows.Forms.Label
    Private WithEvents txt棚番号To As NnsTextBox.NnsTextBox
    Private WithEvents txt棚番号From As NnsTextBox.NnsTextBox
    Friend WithEvents lbl端末番号から As System.Windows.Forms.Label
    Private WithEvents txt端末番号To As NnsTextBox.NnsTextBox
    Private WithEvents txt端末番号From As NnsTextBox.NnsTextBox
    Friend WithEvents lblレジ番号から As System.Windows.Forms.Label
    Private WithEvents txtレジ番号To As NnsTextBox.NnsTextBox
    Private WithEvents txtレジ番号From As NnsTextBox.NnsTextBox
    Friend WithEvents lblレジ番号 As System.Windows.Forms.Label
    Friend WithEvents lbl区分から As System.Windows.Forms.Label
    Private WithEvents txt区分To As NnsTextBox.NnsTextBox
    Private WithEvents txt区分From As NnsTextBox.NnsTextBox
    Friend WithEvents lbl区分 As System.Windows.Forms.Label
    Friend WithEvents lbl振替区分から As System.Windows.Forms.Label
    Private WithEvents txt振替区分To As NnsTextBox.NnsTextBox
    Private WithEvents txt振替区分From As NnsTextBox.NnsTextBox
    Friend WithEvents lbl振替区分 As System.Windows.Forms.Label
    Private WithEvents txt分類To As NnsTextBox.NnsTextBox
    Private WithEvents txt大分類To As NnsTextBox.NnsTextBox
    Private WithEvents txt店舗To As NnsTextBox.NnsTextBox
    Private WithEvents txt時間To As NnsTextBox.NnsTextBox
    Friend WithEvents lbl伝票番号から As System.Windows.Forms.Label

End Class
