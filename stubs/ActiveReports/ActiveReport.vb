' Stand-in for the DataDynamics ActiveReports report engine: the base class of a report. A report
' adds its page-header lines and detail lines in ReportStart; Run lays them out into the document's
' pages (landscape A4), repeating the page header on every page and numbering the pages "n / N".

Namespace DataDynamics.ActiveReports

    ''' <summary>One line of a report: texts at X positions (1/100 inch), optionally ruled below.</summary>
    Public Class ReportLine
        Public FontSize As Single = 9
        Public Rule As Boolean
        Friend ReadOnly Cells As New List(Of ARDoc.PageItem)

        Public Function Add(ByVal x As Single, ByVal text As String, Optional ByVal alignRight As Boolean = False) As ReportLine
            Cells.Add(New ARDoc.PageItem With {.X = x, .Text = text, .AlignRight = alignRight})
            Return Me
        End Function

        Friend ReadOnly Property Height() As Single
            Get
                Return FontSize * 100.0F / 72.0F * 1.4F
            End Get
        End Property
    End Class

    Public Class ActiveReport
        Protected Const PageWidth As Single = 1169
        Protected Const PageHeight As Single = 827
        Protected Const Margin As Single = 40

        Private ReadOnly mDocument As New ARDoc.Document
        Private ReadOnly mHeader As New List(Of ReportLine)
        Private ReadOnly mDetail As New List(Of ReportLine)

        Public ReadOnly Property Document() As ARDoc.Document
            Get
                Return mDocument
            End Get
        End Property

        ''' <summary>Where a report adds its lines (AddPageHeader, AddDetail).</summary>
        Protected Overridable Sub ReportStart()
        End Sub

        Protected Function AddPageHeader(Optional ByVal fontSize As Single = 9) As ReportLine
            Dim ln As New ReportLine With {.FontSize = fontSize}
            mHeader.Add(ln)
            Return ln
        End Function

        Protected Function AddDetail(Optional ByVal fontSize As Single = 9) As ReportLine
            Dim ln As New ReportLine With {.FontSize = fontSize}
            mDetail.Add(ln)
            Return ln
        End Function

        Public Sub Run()
            Run(False)
        End Sub

        ''' <summary>Lays the report out into Document.Pages (syncDocument makes no difference here).</summary>
        Public Sub Run(ByVal syncDocument As Boolean)
            mHeader.Clear()
            mDetail.Clear()
            ReportStart()

            Dim pages As New List(Of ARDoc.Page)
            Dim page As ARDoc.Page = Nothing
            Dim y As Single
            For Each ln As ReportLine In mDetail
                If page Is Nothing OrElse y + ln.Height > PageHeight - Margin Then page = NewPage(pages, y)
                Put(page, ln, y)
            Next
            If page Is Nothing Then NewPage(pages, y)

            For i As Integer = 0 To pages.Count - 1
                pages(i).Items.Add(New ARDoc.PageItem With {.X = PageWidth - Margin, .Y = Margin, .FontSize = 9, .AlignRight = True,
                                                           .Text = CStr(i + 1) & " / " & CStr(pages.Count)})
            Next
            mDocument.SetPages(pages)
        End Sub

        Private Function NewPage(ByVal pages As List(Of ARDoc.Page), ByRef y As Single) As ARDoc.Page
            Dim page As New ARDoc.Page With {.Width = PageWidth, .Height = PageHeight}
            pages.Add(page)
            y = Margin
            For Each ln As ReportLine In mHeader
                Put(page, ln, y)
            Next
            Return page
        End Function

        Private Sub Put(ByVal page As ARDoc.Page, ByVal ln As ReportLine, ByRef y As Single)
            For Each c As ARDoc.PageItem In ln.Cells
                page.Items.Add(New ARDoc.PageItem With {.X = c.X, .Y = y, .Text = c.Text, .FontSize = ln.FontSize, .AlignRight = c.AlignRight})
            Next
            y += ln.Height
            If ln.Rule Then page.Items.Add(New ARDoc.PageItem With {.X = Margin, .X2 = PageWidth - Margin, .Y = y - ln.Height * 0.15F})
        End Sub
    End Class

End Namespace
