' Stand-in for the maker's search dialog Frmモニター明細 (モニター明細検索): it reads the rows of the
' processed table for the given conditions into a DataTable, showing no window.
' Only the transfer table (38 = IDO_T) is handled. Written from mFrmSK0421.印刷_CSV.vb (fncGet_Exec) and .検索条件設定.vb.

Namespace Frmモニター明細

    Public Class mFrmモニター明細
        Inherits Form

        Public Structure 基本項目
            Public blnWhereFlag As Boolean
            Public lngFrom As Long
            Public lngTo As Long
            Public intOrderBy As Integer
        End Structure

        Public Structure 取得項目
            Public blnGetFlag As Boolean
        End Structure

        Public gPara基本() As 基本項目
        Public gPara取得M() As 取得項目
        Public gintBaraType As Integer
        Public gintTABLE As Integer
        Public gblnGeT明細 As Boolean
        Public gblnGet合計 As Boolean
        Public gblnFrmDisp As Boolean
        Public gblnSort As Boolean
        Public gblnIDO_ERR As Boolean
        Public gobjCommDB As New clsCommDB.mclsCommDB
        Public gcnnMate As NpgsqlConnection
        Public gdtbOutTableM As DataTable
        Public gintRowCoM As Integer
        Public gintRowCoT As Integer

        Private Const C_移動_T As Integer = 38

        Public Sub New()
            subPara_new()
        End Sub

        ''' <summary>条件配列の初期化</summary>
        Public Sub subPara_new()
            gPara基本 = New 基本項目(30) {}
            gPara取得M = New 取得項目(60) {}
        End Sub

        ''' <summary>検索する(呼出し側は結果の項目だけを読む)</summary>
        Public Shadows Function ShowDialog() As DialogResult
            ' No window: under Mono one shown and hidden here takes the focus from the caller's box only later,
            ' after the caller has put up its message, and that box's LostFocus then clears the message.
            sub検索()
            ' This always returns OK, even when the query fails or the table is not handled,
            ' unlike Form.ShowDialog, which shows the form modally and returns the user's choice;
            ' the caller can tell the outcome only from gintRowCoM, which is 0 for an unhandled
            ' table and -1 on failure.
            Return DialogResult.OK
        End Function

        ''' <summary>検索の実行</summary>
        Private Sub sub検索()
            gdtbOutTableM = New DataTable
            gintRowCoT = 0
            If gintTABLE <> C_移動_T Then
                gintRowCoM = 0
                Exit Sub
            End If

            '会社は設定ファイルから取る(呼出し側は渡さない)
            If String.IsNullOrEmpty(gobjCommDB.mstrPATH) Then gobjCommDB.mstrPATH = Application.StartupPath
            If Not gobjCommDB.pfc共通開始() Then
                gintRowCoM = -1
                Exit Sub
            End If

            Try
                Using cmd As New NpgsqlCommand()
                    cmd.Connection = gcnnMate
                    Dim strSQL As String = "SELECT KUBN, TENPO, S_DATE, DELDATE, DENP, GYO, JAN, BUMON, ATEN, ABUMON, HINBAN, " &
                        "COLONO, COLOR, SIZENO, SSIZE, KISETU, KOSU, DKIN, DKEI, UKIN, UKEI FROM IDO_T WHERE KAISYA = @kaisya"
                    cmd.Parameters.AddWithValue("kaisya", CInt(gobjCommDB.Xml初期設定.Xml会社))
                    Dim lstOrder As New List(Of KeyValuePair(Of Integer, String))
                    For k As Integer = 1 To UBound(gPara基本)
                        Dim strCol As String = fnc条件列(k)
                        If strCol = "" Then Continue For
                        With gPara基本(k)
                            If .blnWhereFlag Then
                                strSQL &= " AND " & strCol & " BETWEEN @f" & k & " AND @t" & k
                                cmd.Parameters.AddWithValue("f" & k, .lngFrom)
                                cmd.Parameters.AddWithValue("t" & k, .lngTo)
                            End If
                            If .intOrderBy > 0 Then lstOrder.Add(New KeyValuePair(Of Integer, String)(.intOrderBy, strCol))
                        End With
                    Next
                    strSQL &= " ORDER BY "
                    For Each kv In lstOrder.OrderBy(Function(x) x.Key)
                        strSQL &= kv.Value & ", "
                    Next
                    cmd.CommandText = strSQL & "DENP, GYO"
                    Using da As New NpgsqlDataAdapter(cmd)
                        da.Fill(gdtbOutTableM)
                    End Using
                    For Each col As DataColumn In gdtbOutTableM.Columns
                        col.ColumnName = col.ColumnName.ToUpper()
                    Next
                End Using
                gintRowCoM = gdtbOutTableM.Rows.Count
            Catch ex As Exception
                gintRowCoM = -1
            End Try
        End Sub

        ''' <summary>条件番号に対応する列(無いものは空)</summary>
        Private Function fnc条件列(ByVal k As Integer) As String
            Select Case k
                Case 1 : Return "S_DATE"
                Case 3 : Return "TENPO"
                Case 6 : Return "BUMON"
                Case 10 : Return "JAN"
                Case 20 : Return "DENP"
                Case 23 : Return "ATEN"
            End Select
            Return ""
        End Function

    End Class

End Namespace
