' Stand-in for the maker's shared library clsCommDB (common DB class): settings file, DB connection,
' system date, message master, log, CSV/PDF save dialog and file writes, print serial number.
' Written from how SK0421 calls it (ModSK0421_Main.vb, mFrmSK0421.印刷_CSV.vb, mFrmRptPrint.vb).

Namespace clsCommDB

    ''' <summary>設定ファイル INI\初期設定.xml の内容(すべて文字列)</summary>
    <XmlRoot("Xml初期設定")>
    Public Class clsXml初期設定
        Public Xml会社 As String
        Public Xml店舗 As String
        Public Xml名称 As String
        Public Xml端末 As String
        Public Xml端末名称 As String
        Public Xml担当者 As String
        Public Xml複数起動 As String
        Public Xmlオラクル As String
        Public XmlCSV_READ_PATH As String
        Public XmlCSV_READ_PATHLast As String
        Public XmlCSV_READ_Last As String
        Public XmlCSV_WRITE_PATH As String
        Public XmlCSV_WRITE_PATHLast As String
        Public XmlCSV_WRITE_Last As String
        Public XmlEXCEL_PATH As String
        Public XmlPDF_PATH As String
        Public XmlLOG_PATH As String
        Public XmlLOG As String
        Public Xml端末Level As String
        Public Xml担当Level As String
        Public XmlメンテMode As String
        Public Xml実行チェック As String
        Public XmlSuperPassWord As String
        Public XmlPrintNo As String
        Public Xml検索 As String
        Public Xml処理店舗 As String
        Public Xmlプリンター As String
        Public Xml下代表示 As String
        Public XmlTotalPage As String
    End Class

    Public Class mclsCommDB

        Public mstrPATH As String
        Public Xml初期設定 As New clsXml初期設定
        Public mcnnMate As NpgsqlConnection
        Public mstrLOG_Path As String
        Public mstrMs_Log As String
        Public mbln起動終了No_Log As Boolean
        Public mintSYSDATE As Integer
        Public mintSYSDATE_Time As Integer
        Public mstrMsg_1 As String
        Public mintPrintSEQ_999 As Integer

        Public mstrCSV_Write_Title As String
        Public mstrCSV_Write_Path As String
        Public mstrCSV_Write_Name As String
        Public mstrCSV_Write_Filter As String
        Public mstrCSV_Write_Filter_Chk As String
        Public mstrCSV_Write_File_Name As String
        Public mintCSV_Write_Status As Integer

        Private Function fncXmlFile() As String
            Return Path.Combine(mstrPATH, "INI", "初期設定.xml")
        End Function

        ''' <summary>共通開始: 設定ファイルを読む</summary>
        Public Function pfc共通開始() As Boolean
            Try
                Dim xs As New XmlSerializer(GetType(clsXml初期設定))
                Using sr As New StreamReader(fncXmlFile(), Encoding.UTF8)
                    Xml初期設定 = CType(xs.Deserialize(sr), clsXml初期設定)
                End Using
                mstrLOG_Path = Xml初期設定.XmlLOG_PATH
                mstrMs_Log = Xml初期設定.XmlLOG
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function

        ''' <summary>共通終了: 設定ファイルを書き戻す</summary>
        Public Sub psb共通終了()
            Try
                Dim xs As New XmlSerializer(GetType(clsXml初期設定))
                Using sw As New StreamWriter(fncXmlFile(), False, New UTF8Encoding(False))
                    xs.Serialize(sw, Xml初期設定)
                End Using
            Catch ex As Exception
            End Try
        End Sub

        ''' <summary>データベースＯＰＥＮ</summary>
        Public Function pfcDBOpen() As Boolean
            Try
                mcnnMate = New NpgsqlConnection(Xml初期設定.Xmlオラクル)
                mcnnMate.Open()
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function

        ''' <summary>システム日付取得(DBの現在日時)</summary>
        Public Sub pfcGetSysdate()
            Using cmd As New NpgsqlCommand("SELECT to_char(localtimestamp, 'YYYYMMDD'), to_char(localtimestamp, 'HH24MISS')", mcnnMate)
                Using rd As NpgsqlDataReader = cmd.ExecuteReader()
                    If rd.Read() Then
                        mintSYSDATE = CInt(rd.GetString(0))
                        mintSYSDATE_Time = CInt(rd.GetString(1))
                    End If
                End Using
            End Using
        End Sub

        ''' <summary>メッセージ取得</summary>
        Public Function FncGET_MSG(ByVal intNo1 As Integer, ByVal intNo2 As Integer) As Boolean
            Try
                Using cmd As New NpgsqlCommand("SELECT MSG FROM MSG WHERE NO = @no", mcnnMate)
                    cmd.Parameters.AddWithValue("no", intNo1)
                    Dim obj As Object = cmd.ExecuteScalar()
                    If obj Is Nothing OrElse IsDBNull(obj) Then Return False
                    mstrMsg_1 = CStr(obj)
                    Return True
                End Using
            Catch ex As Exception
                Return False
            End Try
        End Function

        ''' <summary>ログ出力</summary>
        Public Sub psbログ出力(ByVal strText As String)
            If mstrMs_Log <> "1" Then Exit Sub
            Try
                File.AppendAllText(Path.Combine(mstrLOG_Path, "SK0421.log"),
                                   Now.ToString("yyyy/MM/dd HH:mm:ss") & "," & strText & vbCrLf, New UTF8Encoding(False))
            Catch ex As Exception
            End Try
        End Sub

        ''' <summary>ＣＳＶ/ＰＤＦ書出しファイル選択</summary>
        Public Sub pfcCSV_Write_Main()
            Using dlg As New SaveFileDialog
                dlg.Title = mstrCSV_Write_Title
                dlg.InitialDirectory = mstrCSV_Write_Path
                dlg.FileName = mstrCSV_Write_Name
                dlg.Filter = mstrCSV_Write_Filter
                If dlg.ShowDialog() <> DialogResult.OK Then
                    mintCSV_Write_Status = 1
                ElseIf Not dlg.FileName.EndsWith(mstrCSV_Write_Filter_Chk, StringComparison.OrdinalIgnoreCase) Then
                    mintCSV_Write_Status = 2
                Else
                    mstrCSV_Write_File_Name = dlg.FileName
                    mstrCSV_Write_Path = Path.GetDirectoryName(dlg.FileName)
                    mintCSV_Write_Status = 0
                End If
            End Using
        End Sub

        ''' <summary>ＣＳＶ1行書込み(False:新規作成 True:追加)。行末がCRLFでなければCRLFを付ける</summary>
        Public Function pfcCSV_Write_Item(ByVal strPGM As String, ByVal blnAppend As Boolean, ByVal strText As String) As Boolean
            Try
                If Not strText.EndsWith(vbCrLf) Then strText &= vbCrLf
                Using sw As New StreamWriter(mstrCSV_Write_File_Name, blnAppend, Encoding.GetEncoding("shift_jis"))
                    sw.Write(strText)
                End Using
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function

        ''' <summary>帳票管理番号取得</summary>
        Public Sub pfcGetRrinrSEQ_999()
            Using cmd As New NpgsqlCommand("SELECT nextval('PRINT_SEQ')", mcnnMate)
                mintPrintSEQ_999 = CInt(cmd.ExecuteScalar())
            End Using
        End Sub

    End Class

End Namespace
