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

#End Region

End Class
