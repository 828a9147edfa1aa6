' Holds the form's shared state: enable flags per item, the item limit, the path of the screen
' definition XML, a Shift_JIS encoding, an XmlSerializer bound to the nested XmlData type and
' record counters. The constructor builds the designer controls and Dispose releases them.
Imports SK0421.CLS.CMN_TBCtrl
' 項目定義
Imports SK0421.CLS.CMN_IDX
Imports CLS.cls共通処理
Imports System.Xml.Serialization

Partial Public Class mFrmSK0421
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナで必要です。

#Region "フォーム群共有変数"
    ''' <summary>
    ''' VB array bounds are upper indexes, so this holds 61 flags (0 to 60), matching mintMax_項目.
    ''' </summary>
    Public mbln有効(60) As Boolean ' 使用する項目を定義し、

#End Region

#Region " プログラム内共有変数 "
    ''' <summary>
    ''' Used as the upper bound of cntTextBox, so that array also has 61 slots.
    ''' </summary>
    Dim mintMax_項目 As Integer = 60 ' 項目定義の最大数を設定
    Dim mstr画面定義_File As String = "\INI\SK0421_移動モニター(入).xml"

    Dim Shift_JIS As System.Text.Encoding = System.Text.Encoding.GetEncoding("Shift_JIS")

    Public mXml画面定義 As New mFrmSK0421.XmlData
    ''' <summary>
    ''' Built once for XmlData, the type of mXml画面定義.
    ''' </summary>
    Dim serializer As New XmlSerializer(GetType(mFrmSK0421.XmlData))
#End Region

#Region " フォーム定義他 "

#Region "クラス定義"

#End Region

#Region " フォーム変数定義・初期処理 "
    ' 使用するコンポーネント
    ' コンポーネント配列
    Private cntTextBox(mintMax_項目) As TextBox

    '-----使用するコンポーネント-----
#End Region

#End Region

#Region " プログラム内共有変数 (続き) "
    ' const値定義
    ' 各コマンドボタン
    Dim Fkey(24) As Boolean

    ' 選択された項目Controlを保持 初期値は起動時の初項目に設定（マウスクリック対応）
    Private mconCONTROL As Control = New Control()

    ' レコード件数格納
    Dim mdecRec_Cnt As Decimal = 0
    Dim mdecRec_Cnt_M As Decimal = 0
    Dim mdecRec_Cnt_T As Decimal = 0
    Dim mintHomeFlag As Integer = 0
#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components stays Nothing when the designer added no components, so the check avoids a
        ' null call.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base form is disposed whether or not disposing is True.
        MyBase.Dispose(disposing)
    End Sub

End Class
