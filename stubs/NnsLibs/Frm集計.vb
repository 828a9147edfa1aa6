' Stand-in for the maker's totalling dialogs Frm集計合計, Frm集計明細 and Frm特別集計. SK0421 only hands
' them the connection and declares arrays of their parameter structures (ModSK0421_Main.vb, 13.vb);
' none of them is ever shown, so they hold nothing else.

Namespace Frm集計合計
    Public Class mFrm集計合計
        Inherits Form

        Public Structure 基本項目
            Public blnWhereFlag As Boolean
            Public lngFrom As Long
            Public lngTo As Long
        End Structure

        Public Structure 明細項目
            Public blnGetFlag As Boolean
        End Structure

        Public Structure 取得項目
            Public blnGetFlag As Boolean
        End Structure

        Public Structure ソート項目
            Public intOrderBy As Integer
        End Structure

        Public gcnnMate As NpgsqlConnection
    End Class
End Namespace

Namespace Frm集計明細
    ' The same parameter structures and connection as the 合計 form.
    Public Class mFrm集計明細
        Inherits Frm集計合計.mFrm集計合計
    End Class
End Namespace

Namespace Frm特別集計
    Public Class mFrm特別集計
        Inherits Form

        Public gcnnMate As NpgsqlConnection
    End Class
End Namespace
