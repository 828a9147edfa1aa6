Namespace CLS
    ''' <summary>
    ''' 画面制御用の共通定数
    ''' </summary>
    Public Module CMN_TBCtrl
        Public Const C_FLG_ON As Integer = 1        'フラグＯＮ
        Public Const C_LEN_CD_4 As Integer = 4      'コード長(レジ番号)
        Public Const C_LEN_CD_5 As Integer = 5      'コード長(店舗)
        Public Const C_LEN_CD_6 As Integer = 6      'コード長(仕入先)

        ''' <summary>
        ''' 帳票出力区分
        ''' </summary>
        Public Enum emRptPrtType As Integer
            即印刷 = 1      'プレビュー
            即印字 = 2      '即印字
            PDF = 3         'ＰＤＦ
        End Enum
    End Module
End Namespace
