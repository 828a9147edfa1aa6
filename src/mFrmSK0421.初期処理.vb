' On form load, runs the startup steps in a fixed order: screen definition read, one lookup call,
' screen item setup, a run of further lookup calls, then combo box data.
Option Explicit On

Imports System.Data.OracleClient

Partial Public Class mFrmSK0421
    Inherits System.Windows.Forms.Form


#Region "フォーム項目"

#End Region

#Region "解放処理"

#End Region

#Region "初期処理(Form_Load)"

    Private Sub mFrmSK0421_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '画面項目定義XMLファイル読み込み
        subXml_画面定義_Read()
        ' This lookup runs before the screen item setup, unlike the others, which follow it.
        Call subGetTenpoNM()
        '画面項目の制御
        Call sub画面項目セット処理()
        Call subGetDbnriNM()
        Call subGetBunriNM()
        Call subGetBumonNM()
        Call subGetSiireNM()
        Call subGetMakerNM()
        Call subGetClassNM()
        Call subGetTantoNM()
        Call subGetRegmfNM()
        Call subGetSnameNM()
        ' Combo box data is set last, after every lookup call has run.
        subコンボボックスデータ設定()

    End Sub

#End Region


End Class
