' Stand-in for the DataDynamics ActiveReports report engine: the preview control (Viewer), written
' from how mFrmRptPrint and its designer use Viewer1. It shows the document's current page scaled by
' ReportViewer.Zoom under a toolbar with page turning and zoom; its children pass their KeyDown on.

Namespace DataDynamics.ActiveReports.Viewer

    Public Enum ViewType
        Normal
    End Enum

    ''' <summary>View settings; CurrentPage is the index (from 0) of the page shown.</summary>
    Public Class ReportViewer
        Private ReadOnly mViewer As Viewer
        Private msngZoom As Single = 1
        Private mintCurrentPage As Integer

        Friend Sub New(ByVal viewer As Viewer)
            mViewer = viewer
        End Sub

        Public Property Zoom() As Single
            Get
                Return msngZoom
            End Get
            Set(ByVal value As Single)
                msngZoom = value
                mViewer.subShow()
            End Set
        End Property

        Public Property CurrentPage() As Integer
            Get
                Return mintCurrentPage
            End Get
            Set(ByVal value As Integer)
                mintCurrentPage = value
                mViewer.subShow()
            End Set
        End Property

        ''' <summary>
        ''' MultiplePageCols and MultiplePageRows are only stored, and subShow always shows one
        ''' page, whereas in the ActiveReports viewer they set the grid of pages in its
        ''' multiple-page view.
        ''' </summary>
        Public Property MultiplePageCols As Integer
        Public Property MultiplePageRows As Integer
        Public Property ViewType As ViewType
    End Class

    ''' <summary>
    ''' Text and Width are only stored and no table-of-contents pane is ever shown, unlike the
    ''' ActiveReports viewer, which has such a pane beside the pages and takes its width from Width.
    ''' </summary>
    Public Class TableOfContents
        Public Property Text As String
        Public Property Width As Integer
    End Class

    ''' <summary>The page drawn at the viewer's zoom; focusable, its KeyDown goes to the viewer.</summary>
    Friend Class PageBox
        Inherits Control

        Friend Page As ARDoc.Page
        Friend Zoom As Single = 1

        Public Sub New()
            SetStyle(ControlStyles.Selectable Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.UserPaint, True)
            BackColor = Color.White
            TabStop = True
        End Sub

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            Focus()
            MyBase.OnMouseDown(e)
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            e.Graphics.Clear(Color.White)
            e.Graphics.DrawRectangle(Pens.Gray, 0, 0, Width - 1, Height - 1)
            If Page Is Nothing Then Return
            Page.Draw(e.Graphics, Zoom)
        End Sub
    End Class

    Public Class Viewer
        Inherits UserControl

        Private ReadOnly mReportViewer As ReportViewer
        Private ReadOnly mToc As New TableOfContents
        Private ReadOnly mToolbar As New ARBar.Toolbar
        Private ReadOnly mPanel As New Panel With {.Dock = DockStyle.Fill, .AutoScroll = True, .BackColor = Color.DimGray}
        Private ReadOnly mPageBox As New PageBox With {.Location = New Point(10, 10)}
        Private mDocument As ARDoc.Document

        ' The built-in tools; after mFrmRptPrint's RemoveAt(4) and RemoveAt(2) the print and mail tools are gone.
        Private ReadOnly mTool先頭 As New ARBar.Button With {.Caption = "先頭ページ", .ToolTip = "先頭ページ", .Id = 1}
        Private ReadOnly mToolMail As New ARBar.Button With {.Caption = "メール送信", .ToolTip = "メール送信", .Id = 2}
        Private ReadOnly mTool印刷 As New ARBar.Button With {.Caption = "印刷", .ToolTip = "印刷", .Id = 3}
        Private ReadOnly mTool前 As New ARBar.Button With {.Caption = "前ページ", .ToolTip = "前ページ", .Id = 4}
        Private ReadOnly mTool次 As New ARBar.Button With {.Caption = "次ページ", .ToolTip = "次ページ", .Id = 5}
        Private ReadOnly mTool拡大 As New ARBar.Button With {.Caption = "拡大", .ToolTip = "拡大", .Id = 6}
        Private ReadOnly mTool縮小 As New ARBar.Button With {.Caption = "縮小", .ToolTip = "縮小", .Id = 7}

        Public Event ToolClick(ByVal sender As Object, ByVal e As ARBar.ToolClickEventArgs)

        Public Sub New()
            mReportViewer = New ReportViewer(Me)
            With mToolbar.Tools
                .Add(mTool先頭)
                .Add(New ARBar.Button With {.ButtonStyle = ARBar.ButtonStyle.Separator})
                .Add(mToolMail)
                .Add(New ARBar.Button With {.ButtonStyle = ARBar.ButtonStyle.Separator})
                .Add(mTool印刷)
                .Add(New ARBar.Button With {.ButtonStyle = ARBar.ButtonStyle.Separator})
                .Add(mTool前)
                .Add(mTool次)
                .Add(New ARBar.Button With {.ButtonStyle = ARBar.ButtonStyle.Separator})
                .Add(mTool拡大)
                .Add(mTool縮小)
            End With
            mPanel.Controls.Add(mPageBox)
            Controls.Add(mPanel)
            Controls.Add(mToolbar)
            AddHandler mToolbar.ButtonClick, AddressOf subTool_Click
            AddHandler mPageBox.KeyDown, Sub(s, e) OnKeyDown(e)
            subShow()
        End Sub

        Public ReadOnly Property ReportViewer() As ReportViewer
            Get
                Return mReportViewer
            End Get
        End Property

        Public ReadOnly Property TableOfContents() As TableOfContents
            Get
                Return mToc
            End Get
        End Property

        Public ReadOnly Property Toolbar() As ARBar.Toolbar
            Get
                Return mToolbar
            End Get
        End Property

        Public Property Document() As ARDoc.Document
            Get
                Return mDocument
            End Get
            Set(ByVal value As ARDoc.Document)
                If mDocument IsNot Nothing Then RemoveHandler mDocument.PagesChanged, AddressOf subPages_Changed
                mDocument = value
                If mDocument IsNot Nothing Then AddHandler mDocument.PagesChanged, AddressOf subPages_Changed
                subShow()
            End Set
        End Property

        Private Sub subPages_Changed(ByVal sender As Object, ByVal e As EventArgs)
            If InvokeRequired Then
                BeginInvoke(New MethodInvoker(AddressOf subShow))
            Else
                subShow()
            End If
        End Sub

        ''' <summary>Shows the current page (kept within the pages) at the zoom, and "n / N".</summary>
        Friend Sub subShow()
            If mReportViewer Is Nothing Then Return
            Dim intCount As Integer = 0
            If mDocument IsNot Nothing Then intCount = mDocument.Pages.Count
            Dim intPage As Integer = Math.Max(0, Math.Min(mReportViewer.CurrentPage, intCount - 1))
            If intPage <> mReportViewer.CurrentPage Then
                mReportViewer.CurrentPage = intPage
                Return
            End If
            mPageBox.Page = If(intCount > 0, mDocument.Pages(intPage), Nothing)
            mPageBox.Zoom = mReportViewer.Zoom * 96.0F / 100.0F
            Dim sngW As Single = 1169, sngH As Single = 827
            If mPageBox.Page IsNot Nothing Then
                sngW = mPageBox.Page.Width
                sngH = mPageBox.Page.Height
            End If
            mPageBox.Size = New Size(CInt(sngW * mPageBox.Zoom), CInt(sngH * mPageBox.Zoom))
            mToolbar.PageLabel.Text = If(intCount > 0, CStr(intPage + 1) & " / " & CStr(intCount), "")
            mPageBox.Invalidate()
        End Sub

        Private Sub subTool_Click(ByVal tool As ARBar.Button)
            RaiseEvent ToolClick(Me, New ARBar.ToolClickEventArgs(tool))
            If tool Is mTool先頭 Then
                mReportViewer.CurrentPage = 0
            ElseIf tool Is mTool前 Then
                mReportViewer.CurrentPage -= 1
            ElseIf tool Is mTool次 Then
                mReportViewer.CurrentPage += 1
            ElseIf tool Is mTool拡大 Then
                mReportViewer.Zoom *= 1.25F
            ElseIf tool Is mTool縮小 Then
                mReportViewer.Zoom /= 1.25F
            ElseIf tool Is mTool印刷 AndAlso mDocument IsNot Nothing Then
                mDocument.Print(True, True, False)
            End If
            mPageBox.Focus()
        End Sub
    End Class

End Namespace
