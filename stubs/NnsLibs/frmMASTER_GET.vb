' Stand-in for the maker's code/name lookup dialog frmMASTER_GET.mfrmMASTER_GET: lists code and
' name of one master for the company and returns the picked row in mblnOutFlag/mlngOutCD/mstrOutNM.
' Written from how SK0421 calls it (mFrmSK0421.Fキー_名称取得.vb subHome_Key_Down, ModSK0421_Main.vb).

Namespace frmMASTER_GET

    Public Class mfrmMASTER_GET
        Inherits cls共通.frmDialog

        Public mcnnMate As NpgsqlConnection
        Public mobjCmn As New clsCommDB.mclsCommDB

        Public mintInMaster As Integer
        Public mintInKaisya As Integer
        Public mblnInCond1_Flag As Boolean
        Public mstrInCond1_Name As String
        Public mlngInCond1_From As Long
        Public mlngInCond1_To As Long
        Public mblnInCond2_Flag As Boolean
        Public mstrInCond2_Name As String
        Public mlngInCond2_From As Long
        Public mlngInCond2_To As Long

        Public mblnOutFlag As Boolean
        Public mlngOutCD As Long
        Public mstrOutNM As String

        Private mlvwList As New ListView
        Private mbtnOK As New Button
        Private mbtnCancel As New Button

        Public Sub New()
            Me.FormBorderStyle = FormBorderStyle.FixedDialog
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.ShowInTaskbar = False
            Me.StartPosition = FormStartPosition.CenterParent
            Me.Size = New Size(440, 460)

            With mlvwList
                .View = View.Details
                .FullRowSelect = True
                .MultiSelect = False
                .HideSelection = False
                .GridLines = True
                .Columns.Add("コード", 130, HorizontalAlignment.Right)
                .Columns.Add("名称", 260)
                .Dock = DockStyle.Fill
            End With
            Dim pnl As New Panel
            pnl.Dock = DockStyle.Bottom
            pnl.Height = 44
            mbtnOK.Text = "OK"
            mbtnOK.SetBounds(220, 8, 90, 28)
            mbtnCancel.Text = "キャンセル"
            mbtnCancel.SetBounds(320, 8, 90, 28)
            pnl.Controls.AddRange(New Control() {mbtnOK, mbtnCancel})
            Controls.Add(mlvwList)
            Controls.Add(pnl)
            Me.AcceptButton = mbtnOK
            Me.CancelButton = mbtnCancel
            AddHandler mbtnOK.Click, AddressOf subOK_Click
            AddHandler mbtnCancel.Click, AddressOf subCancel_Click
            AddHandler mlvwList.DoubleClick, AddressOf subOK_Click
        End Sub

        ' The same instance is shown again and again: reset the outputs and reload each time.
        Protected Overrides Sub OnVisibleChanged(ByVal e As EventArgs)
            If Me.Visible Then
                mblnOutFlag = False
                mlngOutCD = 0
                mstrOutNM = ""
                subList_Load()
                Me.ActiveControl = mlvwList
            End If
            MyBase.OnVisibleChanged(e)
        End Sub

        ' Master kind → table and title. Store-scoped tables also have TENPO.
        Private Sub subList_Load()
            Dim strTable As String = ""
            Dim strTitle As String = ""
            Dim blnTenpo As Boolean = False
            Select Case mintInMaster
                Case 3 : strTable = "TENPO" : strTitle = "店舗"
                Case 4 : strTable = "REGMF" : strTitle = "レジ" : blnTenpo = True
                Case 5 : strTable = "DBNRI" : strTitle = "大分類"
                Case 6 : strTable = "BUNRI" : strTitle = "分類"
                Case 7 : strTable = "BUMON" : strTitle = "部門"
                Case 8 : strTable = "SIIRE" : strTitle = "仕入先"
                Case 9 : strTable = "MAKER" : strTitle = "メーカー"
                Case 10 : strTable = "SYOHN" : strTitle = "商品" : blnTenpo = True
                Case 14 : strTable = "TANTO" : strTitle = "担当者"
                Case 18 : strTable = "TOKNM" : strTitle = "特売" : blnTenpo = True
                Case 20 : strTable = "BAINM" : strTitle = "販売条件" : blnTenpo = True
                Case 22 : strTable = "KMF" : strTitle = "顧客"
                Case 23 : strTable = "CLASS" : strTitle = "クラス"
                Case 28 : strTable = "MIXMT" : strTitle = "ミックスマッチ" : blnTenpo = True
            End Select

            mlvwList.Items.Clear()
            Me.Text = "コード・名称取得 " & strTitle
            If strTable = "" Then Return

            ' The caller sets the store range (From/To) for every store-scoped kind just before
            ' showing the dialog and only then opens it; mblnInCond1_Flag is never set True, so the
            ' range is applied for these kinds whatever the flag says.
            Dim strSQL As String = "SELECT CD, NM FROM " & strTable & " WHERE KAISYA = @KAISYA"
            If blnTenpo Then
                strSQL &= " AND TENPO BETWEEN @FROM AND @TO"
                Me.Text &= "  (店舗 " & mlngInCond1_From & "～" & mlngInCond1_To & ")"
            End If
            strSQL &= " ORDER BY CD"

            mlvwList.BeginUpdate()
            Try
                Using cmd As New NpgsqlCommand(strSQL, mcnnMate)
                    cmd.Parameters.AddWithValue("KAISYA", mintInKaisya)
                    If blnTenpo Then
                        cmd.Parameters.AddWithValue("FROM", mlngInCond1_From)
                        cmd.Parameters.AddWithValue("TO", mlngInCond1_To)
                    End If
                    Using rdr As NpgsqlDataReader = cmd.ExecuteReader()
                        While rdr.Read()
                            Dim itm As New ListViewItem(Convert.ToInt64(rdr("CD")).ToString())
                            itm.SubItems.Add(rdr("NM").ToString())
                            mlvwList.Items.Add(itm)
                        End While
                    End Using
                End Using
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, Me.Text)
            End Try
            mlvwList.EndUpdate()

            If mlvwList.Items.Count > 0 Then
                mlvwList.Items(0).Selected = True
                mlvwList.Items(0).Focused = True
            End If
        End Sub

        Private Sub subOK_Click(ByVal sender As Object, ByVal e As EventArgs)
            If mlvwList.SelectedItems.Count = 0 Then Return
            mblnOutFlag = True
            mlngOutCD = CLng(mlvwList.SelectedItems(0).Text)
            mstrOutNM = mlvwList.SelectedItems(0).SubItems(1).Text
            Me.Close()
        End Sub

        Private Sub subCancel_Click(ByVal sender As Object, ByVal e As EventArgs)
            mblnOutFlag = False
            Me.Close()
        End Sub

    End Class

End Namespace
