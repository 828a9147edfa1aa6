' Stand-in for the maker's shared class cls共通.mCls日付管理: turns a range of fiscal months
' (yyyymm) and the closing day into a date range (yyyymmdd). Written from mFrmSK0421's 年月 calls.
Namespace cls共通

    Public Class mCls日付管理

        Public mint期首 As Integer          '期首月(範囲計算には使わない)
        Public mint締日 As Integer          '締日(0 または 31以上 = 月末)
        Public mintStart年月度 As Integer   'yyyymm
        Public mintEnd年月度 As Integer     'yyyymm
        Public mintStart年日付 As Integer   'yyyymmdd
        Public mintEnd年日付 As Integer     'yyyymmdd

        ''' <summary>年月度の範囲から日付範囲を求める</summary>
        Public Function Fnc年月範囲取得() As Boolean
            Dim dtmStart, dtmEnd As Date
            If Not fnc締日(mintStart年月度, -1, dtmStart) Then Return False
            If Not fnc締日(mintEnd年月度, 0, dtmEnd) Then Return False
            dtmStart = dtmStart.AddDays(1)
            If dtmStart > dtmEnd Then Return False
            mintStart年日付 = CInt(dtmStart.ToString("yyyyMMdd"))
            mintEnd年日付 = CInt(dtmEnd.ToString("yyyyMMdd"))
            Return True
        End Function

        ''' <summary>年月度 yyyymm の intAdd ヶ月後の月の締日</summary>
        Private Function fnc締日(ByVal int年月 As Integer, ByVal intAdd As Integer, ByRef dtm As Date) As Boolean
            Dim intY As Integer = int年月 \ 100
            Dim intM As Integer = int年月 Mod 100
            If intY < 1000 OrElse intY > 9999 OrElse intM < 1 OrElse intM > 12 Then Return False
            Dim dtmMonth As Date = New Date(intY, intM, 1).AddMonths(intAdd)
            Dim intLast As Integer = Date.DaysInMonth(dtmMonth.Year, dtmMonth.Month)
            Dim intDay As Integer = mint締日
            If intDay <= 0 OrElse intDay > intLast Then intDay = intLast
            dtm = New Date(dtmMonth.Year, dtmMonth.Month, intDay)
            Return True
        End Function

    End Class

End Namespace
