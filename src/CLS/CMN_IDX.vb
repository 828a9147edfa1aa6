Namespace CLS
    ''' <summary>
    ''' 項目定義の共通定数
    ''' </summary>
    Public Module CMN_IDX
        Public Const CONCH_CD_99999 As Integer = 99999  '処理店舗：全店
    End Module
End Namespace
