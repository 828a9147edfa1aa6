' Stand-in for the maker's master reader classes clsTENPO .. clsMIXMT: each reads its master table
' (company first, store-scoped masters also by store) into the caller's DataTable, and a few read one
' record. Written from how SK0421 calls them (ModSK0421_Main.vb, mFrmSK0421 name lookups).

Namespace clsMaster

    ''' <summary>マスタクラス共通部分</summary>
    Public MustInherit Class mclsMasterBase
        Public mcnnMate As NpgsqlConnection
        Public mobjcommDB As New clsCommDB.mclsCommDB
        Public mintKAISYA As Integer
        Public mintTENPO As Integer

        Private ReadOnly mstrTable As String
        Private ReadOnly mblnTenpo As Boolean

        Protected Sub New(ByVal strTable As String, ByVal blnTenpo As Boolean)
            mstrTable = strTable
            mblnTenpo = blnTenpo
        End Sub

        ''' <summary>呼出し側のDataTable(列・主キー定義済み)にマスタを読み込む</summary>
        Public Function fncSQL_DataTable_Index_Get(ByVal tbl As DataTable) As Boolean
            Dim cols As New List(Of String)
            For Each col As DataColumn In tbl.Columns
                cols.Add(col.ColumnName)
            Next
            Dim keys As New List(Of String)
            For Each col As DataColumn In tbl.PrimaryKey
                keys.Add(col.ColumnName)
            Next
            If keys.Count = 0 Then keys.Add("CD")

            Dim strSQL As String = "SELECT " & String.Join(", ", cols) & " FROM " & mstrTable & " WHERE KAISYA = @kaisya"
            If mblnTenpo AndAlso mintTENPO > 0 Then strSQL &= " AND TENPO = @tenpo"
            strSQL &= " ORDER BY " & String.Join(", ", keys)

            Try
                tbl.Rows.Clear()
                Using cmd As New NpgsqlCommand(strSQL, mcnnMate)
                    cmd.Parameters.AddWithValue("kaisya", mintKAISYA)
                    cmd.Parameters.AddWithValue("tenpo", mintTENPO)
                    Using rd As NpgsqlDataReader = cmd.ExecuteReader()
                        While rd.Read()
                            Dim row As DataRow = tbl.NewRow()
                            For i As Integer = 0 To cols.Count - 1
                                If Not rd.IsDBNull(i) Then
                                    row(i) = Convert.ChangeType(rd.GetValue(i), tbl.Columns(i).DataType)
                                End If
                            Next
                            tbl.Rows.Add(row)
                        End While
                    End Using
                End Using
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function

        ''' <summary>1件読み(見つからない・エラーは Nothing)</summary>
        Protected Function fncRead1(ByVal strSQL As String, ParamArray prms() As Object) As Object()
            Try
                Using cmd As New NpgsqlCommand(strSQL, mcnnMate)
                    For i As Integer = 0 To prms.Length - 1
                        cmd.Parameters.AddWithValue("p" & i, prms(i))
                    Next
                    Using rd As NpgsqlDataReader = cmd.ExecuteReader()
                        If Not rd.Read() Then Return Nothing
                        Dim vals(rd.FieldCount - 1) As Object
                        rd.GetValues(vals)
                        Return vals
                    End Using
                End Using
            Catch ex As Exception
                Return Nothing
            End Try
        End Function
    End Class

End Namespace

Namespace clsTENPO
    Public Class mclsTENPO
        Inherits clsMaster.mclsMasterBase
        Public Sub New()
            MyBase.New("TENPO", False)
        End Sub
    End Class
End Namespace

Namespace clsDBNRI
    Public Class mclsDBNRI
        Inherits clsMaster.mclsMasterBase
        Public Sub New()
            MyBase.New("DBNRI", False)
        End Sub
    End Class
End Namespace

Namespace clsBUNRI
    Public Class mclsBUNRI
        Inherits clsMaster.mclsMasterBase
        Public Sub New()
            MyBase.New("BUNRI", False)
        End Sub
    End Class
End Namespace

Namespace clsBUMON
    Public Class mclsBUMON
        Inherits clsMaster.mclsMasterBase
        Public Sub New()
            MyBase.New("BUMON", False)
        End Sub
    End Class
End Namespace

Namespace clsSIIRE
    Public Class mclsSIIRE
        Inherits clsMaster.mclsMasterBase
        Public Sub New()
            MyBase.New("SIIRE", False)
        End Sub
    End Class
End Namespace

Namespace clsMAKER
    Public Class mclsMAKER
        Inherits clsMaster.mclsMasterBase
        Public Sub New()
            MyBase.New("MAKER", False)
        End Sub
    End Class
End Namespace

Namespace clsCLASS
    Public Class mclsCLASS
        Inherits clsMaster.mclsMasterBase
        Public Sub New()
            MyBase.New("CLASS", False)
        End Sub
    End Class
End Namespace

Namespace clsSYOHN
    Public Class mclsSYOHN
        Inherits clsMaster.mclsMasterBase

        Public Structure udtSYOHN
            Public mintKAISYA As Integer
            Public mintTENPO As Integer
            Public mlngCD As Long
            Public mstrNM As String
        End Structure

        Public mudtSYOHN() As udtSYOHN
        Public mintSyohnTenpoLock As Integer

        Public Sub New()
            MyBase.New("SYOHN", True)
        End Sub

        ''' <summary>商品1件取得(会社・店舗・コード)。店舗ロックが無ければ他店舗の同じコードも使う</summary>
        Public Function fnc商品_get() As Boolean
            Dim vals() As Object = fncRead1("SELECT NM FROM SYOHN WHERE KAISYA = @p0 AND CD = @p2 AND (TENPO = @p1 OR @p3 = 0) " &
                                            "ORDER BY TENPO <> @p1 LIMIT 1",
                                            mudtSYOHN(0).mintKAISYA, mudtSYOHN(0).mintTENPO, mudtSYOHN(0).mlngCD, mintSyohnTenpoLock)
            If vals Is Nothing Then Return False
            mudtSYOHN(0).mstrNM = CStr(vals(0))
            Return True
        End Function
    End Class
End Namespace

Namespace clsTANTO
    Public Class mclsTANTO
        Inherits clsMaster.mclsMasterBase

        Public mlngCD As Long
        Public mstrTANTO_Name As String
        Public mintLevel As Integer
        Public mintPassWord As Integer

        Public Sub New()
            MyBase.New("TANTO", False)
        End Sub

        ''' <summary>担当者チェック(名称・レベル・パスワード取得)</summary>
        Public Function fncTANTO_Check() As Boolean
            Dim vals() As Object = fncRead1("SELECT NM, LEVEL, PASSWORD FROM TANTO WHERE KAISYA = @p0 AND CD = @p1",
                                            mintKAISYA, mlngCD)
            If vals Is Nothing Then Return False
            mstrTANTO_Name = CStr(vals(0))
            mintLevel = CInt(vals(1))
            mintPassWord = CInt(vals(2))
            Return True
        End Function
    End Class
End Namespace

Namespace clsREGMF
    Public Class mclsREGMF
        Inherits clsMaster.mclsMasterBase
        Public Sub New()
            MyBase.New("REGMF", True)
        End Sub
    End Class
End Namespace

Namespace clsKMF
    Public Class mclsKMF
        Inherits clsMaster.mclsMasterBase

        Public Structure udtKMF
            Public mintKAISYA As Integer
            Public mlngCD As Long
            Public mstrNM As String
        End Structure

        Public mudtKMF() As udtKMF

        Public Sub New()
            MyBase.New("KMF", False)
        End Sub

        ''' <summary>顧客1件取得</summary>
        Public Function fnc顧客_get() As Boolean
            Dim vals() As Object = fncRead1("SELECT NM FROM KMF WHERE KAISYA = @p0 AND CD = @p1",
                                            mudtKMF(0).mintKAISYA, mudtKMF(0).mlngCD)
            If vals Is Nothing Then Return False
            mudtKMF(0).mstrNM = CStr(vals(0))
            Return True
        End Function
    End Class
End Namespace

Namespace clsSNAME
    Public Class mclsSNAME
        Inherits clsMaster.mclsMasterBase

        Public Structure udtSNAME
            Public mintKAISYA As Integer
            Public mintMAIN As Integer
            Public mlngSUB As Long
            Public mstrNM As String
            Public mdecVALUE1 As Decimal
        End Structure

        Public mudtSNAME(0) As udtSNAME

        Public Sub New()
            MyBase.New("SNAME", False)
        End Sub

        ''' <summary>その他名称1件取得(会社・MAIN・SUB)</summary>
        Public Function fncその他名_get() As Boolean
            Dim vals() As Object = fncRead1("SELECT NM, VALUE1 FROM SNAME WHERE KAISYA = @p0 AND MAIN = @p1 AND SUB = @p2",
                                            mudtSNAME(0).mintKAISYA, mudtSNAME(0).mintMAIN, mudtSNAME(0).mlngSUB)
            If vals Is Nothing Then Return False
            mudtSNAME(0).mstrNM = If(IsDBNull(vals(0)), "", CStr(vals(0)))
            mudtSNAME(0).mdecVALUE1 = CDec(vals(1))
            Return True
        End Function
    End Class
End Namespace

Namespace clsSYSTM
    Public Class mclsSYSTM
        Inherits clsMaster.mclsMasterBase

        Public Structure udtSYSTM
            Public mintKAISYA As Integer
            Public mintHAJIME As Integer
            Public mintSIME As Integer
        End Structure

        Public mudtSYSTM() As udtSYSTM

        Public Sub New()
            MyBase.New("SYSTM", False)
        End Sub

        ''' <summary>システム(期首月・締日)取得</summary>
        Public Function fncシステム_get() As Boolean
            Dim vals() As Object = fncRead1("SELECT HAJIME, SIME FROM SYSTM WHERE KAISYA = @p0", mudtSYSTM(0).mintKAISYA)
            If vals Is Nothing Then Return False
            mudtSYSTM(0).mintHAJIME = CInt(vals(0))
            mudtSYSTM(0).mintSIME = CInt(vals(1))
            Return True
        End Function
    End Class
End Namespace

Namespace clsTOKNM
    Public Class mclsTOKNM
        Inherits clsMaster.mclsMasterBase
        Public Sub New()
            MyBase.New("TOKNM", True)
        End Sub
    End Class
End Namespace

Namespace clsBAINM
    Public Class mclsBAINM
        Inherits clsMaster.mclsMasterBase
        Public Sub New()
            MyBase.New("BAINM", True)
        End Sub
    End Class
End Namespace

Namespace clsMIXMT
    Public Class mclsMIXMT
        Inherits clsMaster.mclsMasterBase
        Public Sub New()
            MyBase.New("MIXMT", True)
        End Sub
    End Class
End Namespace
