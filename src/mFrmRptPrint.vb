Imports DataDynamics.ActiveReports

''' <summary>
''' プレビュー画面
''' </summary>
''' <remarks></remarks>
Public Class mFrmRptPrint

#Region "プレビュー"

    '----------------------------------------------------------------------
    '　機能：プレビュー
    '　引数：sender      : イベント発生オブジェクト
    '　　　：e           : イベント
    '　戻値：
    '----------------------------------------------------------------------
    Private Const mstrPGMID As String = "mFrmRptPrint"
   
    Private Sub mFrmRptPrint_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim bolPrtExist As Boolean
        Dim strEachPrtName As String

        gobjCommDB.pfcGetSysdate()
        gobjCommDB.pfcGetRrinrSEQ_999()
        Dim thTh1 As System.Threading.Thread

        Select Case gintPrintType
            Case emRptPrtType.即印刷
                ' The thread does no report work itself. Thread1 marshals subCreateRun back onto
                ' the form's thread through Viewer1.Invoke.
                thTh1 = New System.Threading.Thread(AddressOf Me.Thread1)
                thTh1.IsBackground = True
                thTh1.SetApartmentState(System.Threading.ApartmentState.STA)

                '発行
                thTh1.Start()
                ' This log line is written right after Start, so it can come before the preview
                ' has finished running. Format gives a sequence of 123 as "00000123". Full-width
                ' and half-width spaces are stripped from the title.
                gobjCommDB.psbログ出力("mFrmRptPrint," & Replace(Replace(gHeaderTitle, "　", ""), " ", "") & "プレビュー " & ",文書管理連番 :" & Format(gobjCommDB.mintPrintSEQ_999, "00000000") & ",担当者 : " & Format(glngIni担当者, "####0"))
            Case emRptPrtType.即印字
                Dim rpt = New RptSK0421_Out()
                bolPrtExist = False

                Viewer1.Document = rpt.Document
                ' Run the report passing to the Run method the value False, which indicates run the report without showing the parameters UI.  
                ' Note Run(True) will display a UI for entering parameter values before generating the report.


                ''プリンタ名が指定されていない場合には標準プリンタを設定する
                If gstrPrinterNm.Trim = "" Then
                Else
                    ' A non-blank gstrPrinterNm overrides the printer name read into gstrIniプリンター.
                    gstrIniプリンター = gstrPrinterNm
                End If

                ' "NON" or an empty name prints through the print dialog instead of a fixed
                ' printer.
                If (gstrIniプリンター = "NON") Or (gstrIniプリンター = "") Then
                    rpt.Run(False)
                    rpt.Document.Print(True, True, False)
                Else

                    ' The name must equal an installed printer's name exactly. If nothing matches,
                    ' the print goes through the dialog below.
                    For Each strEachPrtName In Printing.PrinterSettings.InstalledPrinters

                        If strEachPrtName = gstrIniプリンター Then
                            ' The printer name is assigned before Run, so the report is generated
                            ' with this printer already selected.
                            rpt.Document.Printer.PrinterName = gstrIniプリンター
                            rpt.Run(False)
                            rpt.Document.Print(False, False, False)
                            bolPrtExist = True
                            Exit For
                        End If
                    Next

                    If bolPrtExist = False Then
                        rpt.Run(False)
                        rpt.Document.Print(True, True, False)
                    End If

                End If


                Me.Close()
                gobjCommDB.psbログ出力("mFrmRptPrint," & Replace(Replace(gHeaderTitle, "　", ""), " ", "") & "即印字 " & ",文書管理連番 :" & Format(gobjCommDB.mintPrintSEQ_999, "00000000") & ",担当者 : " & Format(glngIni担当者, "####0"))

            Case emRptPrtType.PDF
                Dim rpt = New RptSK0421_Out()
                Viewer1.Document = rpt.Document
                rpt.Run()
                ' The PDF goes to the path held in mstrCSV_Write_File_Name.
                PdfExport1.Export(rpt.Document, gobjCommDB.mstrCSV_Write_File_Name)
                Me.Close()
                gobjCommDB.psbログ出力("mFrmRptPrint," & Replace(Replace(gHeaderTitle, "　", ""), " ", "") & "ＰＤＦ " & ",文書管理連番 :" & Format(gobjCommDB.mintPrintSEQ_999, "00000000") & ",担当者 : " & Format(glngIni担当者, "####0"))

        End Select

    End Sub

    ' The print and PDF branches end in Load (Me.Close), so the form never shows for them. Mono would show
    ' it first (and drop that Close while the calling modal form is active): they run Load alone.
    Public Shadows Function ShowDialog() As DialogResult
        If gintPrintType = emRptPrtType.即印刷 Then Return MyBase.ShowDialog()
        Me.OnLoad(EventArgs.Empty)                 ' its Me.Close() disposes the form, which has no window
        Return DialogResult.OK
    End Function

    Private Sub Thread1()
        Dim del As New CreatereportDelegate(AddressOf subCreateRun)
        Viewer1.Invoke(del)
    End Sub

    Delegate Sub CreatereportDelegate()

    Private Sub subCreateRun()
        Dim rpt = New RptSK0421_Out()
        Viewer1.Document = rpt.Document

        ' A value of 1 runs the report with its parameter UI shown.
        If gintIniTotalPage = 1 Then
            ' Note Run(True) will display a UI for entering parameter values before generating the report.
            rpt.Run(True)
        Else
            rpt.Run()
        End If

    End Sub

    '----------------------------------------------------------------------
    '　機能：プレビュー
    '　引数：sender      : イベント発生オブジェクト
    '　　　：e           : イベント
    '　戻値：
    '----------------------------------------------------------------------
    Private Sub mFrmRptPrint_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown

        'ヘッダーのセット
        With Me
            .StartPosition = FormStartPosition.CenterScreen
            .MaximizeBox = False
            .MinimizeBox = False
            .FormBorderStyle = Windows.Forms.FormBorderStyle.Fixed3D
            .BringToFront()
            ''''プレビュー初期表示時のズーム幅を指定
            .Viewer1.ReportViewer.Zoom = 0.83
            '''//プレビュー版画面ボタンONOFF

            '//Indexを指定して削除
            Viewer1.Toolbar.Tools.RemoveAt(4)   '//印刷
            Viewer1.Toolbar.Tools.RemoveAt(2)   '//メール送信

        End With

        Dim btnTools4 As DataDynamics.ActiveReports.Toolbar.Button
        btnTools4 = New DataDynamics.ActiveReports.Toolbar.Button
        With btnTools4
            .Caption = "F9 印刷"
            .ToolTip = "印刷"
            .ImageIndex = 1
            .ButtonStyle = DataDynamics.ActiveReports.Toolbar.ButtonStyle.PushButton
            ' The Id values 333 and 444 are what Viewer1_ToolClick matches to print or close.
            .Id = 333
        End With
        Viewer1.Toolbar.Tools.Insert(20, btnTools4)
        btnTools4 = Nothing


        Dim btnTools5 As DataDynamics.ActiveReports.Toolbar.Button
        btnTools5 = New DataDynamics.ActiveReports.Toolbar.Button
        With btnTools5
            .Caption = "F1 終了"
            .ToolTip = "終了"
            .ButtonStyle = DataDynamics.ActiveReports.Toolbar.ButtonStyle.Check
            .Id = 444
        End With
        ' The close button goes into position 2, where the removed tool used to be.
        Viewer1.Toolbar.Tools.Insert(2, btnTools5)
        btnTools5 = Nothing

    End Sub

    Private Sub Viewer1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Viewer1.KeyDown
        If e.KeyCode = Windows.Forms.Keys.F1 Then
            Me.Close()
        ElseIf e.KeyCode = Windows.Forms.Keys.F9 Then
            '//印刷
            subPRINT_Go()
        End If
    End Sub

    Private Sub Viewer1_ToolClick(ByVal sender As Object, ByVal e As DataDynamics.ActiveReports.Toolbar.ToolClickEventArgs) Handles Viewer1.ToolClick


        If e.Tool.Id = 333 Then
            '//印刷
            subPRINT_Go()
        ElseIf e.Tool.Id = 444 Then
            Me.Close()
        End If
    End Sub

    '----------------------------------------------------------------------
    '　機能：印刷
    '　戻値：
    '----------------------------------------------------------------------
    Private Sub subPRINT_Go()

        '画面の再描画
        Me.Refresh()
        '// プリントダイヤログボックス用オブジェクトの設定・表示
        Dim prnDialog As New PrintDialog

        ' The dialog edits Viewer1.Document.Printer directly, so the printer and page range chosen
        ' there carry into the Print call below without a second dialog.
        prnDialog.Document = Viewer1.Document.Printer     'ドキュメント設定
        prnDialog.AllowPrintToFile = False                '印刷をファイルへ出力不可
        ' A range of 1 to the page count is preset only when there is more than one page.
        If Viewer1.Document.Pages.Count > 1 Then
            prnDialog.AllowSomePages = True               '指定ページ印刷可
            prnDialog.PrinterSettings.PrintRange = Printing.PrintRange.SomePages
            prnDialog.PrinterSettings.FromPage = 1        '開始ページ設定
            prnDialog.PrinterSettings.ToPage = Viewer1.Document.Pages.Count   '終了ページ設定
        End If

        '//印刷ダイアログ表示 → ＯＫボタン押下
        If prnDialog.ShowDialog() = DialogResult.OK Then
            '印刷中の変更を不可
            Cursor = Cursors.WaitCursor
            Me.Refresh()
            Viewer1.Document.Print(False, False, False)
            'カーソルを砂時計から元に戻す
            Cursor = Cursors.Default
            prnDialog = Nothing
            Me.Close()
        End If
        ' On cancel the form stays open, so the preview remains available.
        prnDialog = Nothing

    End Sub

    Private Sub onEndPrint(ByVal sender As Object, ByVal e As Printing.PrintEventArgs)
        Me.Close()

    End Sub

#End Region
End Class
