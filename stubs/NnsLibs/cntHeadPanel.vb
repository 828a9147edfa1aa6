' Stand-in for the maker's header panel control (cntHaedPanel.cntHeadPanel / cntHaedPanel86):
' title on the left; user name, version, store, terminal and staff on the right.
' Written from how SK0421 calls it (mFrmSK0421.Shown_画面定義.vb, .印刷_CSV.vb, .Fキー_名称取得.vb, FrmSK0421_設定.vb).

Namespace cntHaedPanel

    Public Class cntHeadPanel
        Inherits UserControl

        ' 0 title, 1 user short name, 2 version, 3 "店舗番号:", 4 store, 5 "端末番号:", 6 terminal,
        ' 7 "担当者:", 8 staff code (the program reads it back with CLng), 9 staff name
        Public mcntHP_NAME(9) As String

        Private mlblName(9) As Label

        Public Sub New()
            Me.SuspendLayout()
            Me.TabStop = False
            Me.BorderStyle = BorderStyle.Fixed3D
            For intI As Integer = 0 To 9
                mlblName(intI) = New Label
                mlblName(intI).TextAlign = ContentAlignment.MiddleLeft
                mlblName(intI).AutoEllipsis = True
                Controls.Add(mlblName(intI))
            Next
            mlblName(0).Font = New Font(Me.Font.FontFamily, 16, FontStyle.Bold)
            mlblName(0).ForeColor = Color.Navy
            mlblName(2).TextAlign = ContentAlignment.MiddleRight
            For Each intI As Integer In New Integer() {3, 5, 7}
                mlblName(intI).TextAlign = ContentAlignment.MiddleRight
            Next
            mcntHP_Init()
            Me.ResumeLayout()
        End Sub

        Public Sub mcntHP_Init()
            For intI As Integer = 0 To 9
                mcntHP_NAME(intI) = ""
            Next
            mcntHP_Disp()
        End Sub

        Public Sub mcntHP_Disp()
            For intI As Integer = 0 To 9
                mlblName(intI).Text = mcntHP_NAME(intI)
            Next
            Me.Refresh()
        End Sub

        ' Title over the left half; on the right, user name and version on the first line,
        ' store, terminal and staff on the second.
        Protected Overrides Sub OnLayout(ByVal e As LayoutEventArgs)
            MyBase.OnLayout(e)
            Dim intW As Integer = ClientSize.Width
            Dim intH As Integer = ClientSize.Height
            Dim intL As Integer = intW * 45 \ 100
            Dim intR As Integer = intW - intL
            Dim intLineH As Integer = intH \ 2
            mlblName(0).SetBounds(4, 0, intL - 4, intH)
            mlblName(1).SetBounds(intL, 0, intR * 60 \ 100, intLineH)
            mlblName(2).SetBounds(intL + intR * 60 \ 100, 0, intR * 40 \ 100 - 4, intLineH)
            ' second line: slots 3..9, widths in percent of the right part
            Dim intWid() As Integer = {15, 8, 15, 8, 12, 12, 30}
            Dim intSlot() As Integer = {3, 4, 5, 6, 7, 8, 9}
            Dim intX As Integer = intL
            For intK As Integer = 0 To 6
                Dim intCW As Integer = intR * intWid(intK) \ 100
                mlblName(intSlot(intK)).SetBounds(intX, intLineH, intCW, intH - intLineH)
                intX += intCW
            Next
        End Sub

    End Class

End Namespace

Namespace cntHaedPanel86

    ' The settings form's header: the same control under another name.
    Public Class cntHeadPanel86
        Inherits Global.cntHaedPanel.cntHeadPanel
    End Class

End Namespace
