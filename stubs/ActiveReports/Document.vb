' Stand-in for the DataDynamics ActiveReports report engine: the laid-out document (its pages, the
' printer and printing), written from how mFrmRptPrint calls rpt.Document / Viewer1.Document.

Namespace DataDynamics.ActiveReports.Document

    ''' <summary>
    ''' One thing drawn on a page, in 1/100 inch: a text at (X, Y) (its top; X is the right end when
    ''' AlignRight), or a rule from X to X2 at Y when Text is Nothing.
    ''' </summary>
    Public Class PageItem
        Public X As Single
        Public Y As Single
        Public X2 As Single
        Public Text As String
        Public FontSize As Single
        Public AlignRight As Boolean
    End Class

    ''' <summary>
    ''' One page (landscape A4, in 1/100 inch) and the drawing of its items onto a Graphics.
    ''' </summary>
    Public Class Page
        Public Const FontName As String = "IPAGothic"
        Public Width As Single = 1169
        Public Height As Single = 827
        Public ReadOnly Items As New List(Of PageItem)

        ''' <summary>Draws the items with every length (1/100 inch) times sngScale, in g's units.</summary>
        Public Sub Draw(ByVal g As Graphics, ByVal sngScale As Single)
            Dim sf As StringFormat = StringFormat.GenericTypographic
            Dim sfRight As StringFormat = CType(sf.Clone(), StringFormat)
            sfRight.Alignment = StringAlignment.Far
            For Each it As PageItem In Items
                If it.Text Is Nothing Then
                    g.DrawLine(Pens.Black, it.X * sngScale, it.Y * sngScale, it.X2 * sngScale, it.Y * sngScale)
                Else
                    Using f As New Font(FontName, it.FontSize * 100.0F / 72.0F * sngScale, FontStyle.Regular, GraphicsUnit.World)
                        If it.AlignRight Then
                            g.DrawString(it.Text, f, Brushes.Black, New RectangleF(0, it.Y * sngScale, it.X * sngScale, f.Size * 2), sfRight)
                        Else
                            g.DrawString(it.Text, f, Brushes.Black, it.X * sngScale, it.Y * sngScale, sf)
                        End If
                    End Using
                End If
            Next
        End Sub

        ''' <summary>Width of a text in the (monospaced) font of size emSize: half-width characters are em/2, others em.</summary>
        Friend Shared Function TextWidth(ByVal text As String, ByVal emSize As Double) As Single
            Dim intHalf As Integer = 0
            For Each c As Char In text
                If AscW(c) < &H80 OrElse (AscW(c) >= &HFF61 AndAlso AscW(c) <= &HFF9F) Then intHalf += 1 Else intHalf += 2
            Next
            Return CSng(intHalf * emSize / 2)
        End Function
    End Class

    ''' <summary>
    ''' The printer of a document: a PrintDocument whose pages are the document's pages (all, or
    ''' FromPage..ToPage when PrintRange is SomePages), printed landscape.
    ''' </summary>
    Public Class Printer
        Inherits PrintDocument

        Private ReadOnly mDoc As Document
        Private mintPage As Integer
        Private mintLast As Integer

        Friend Sub New(ByVal doc As Document)
            mDoc = doc
        End Sub

        Public Property PrinterName() As String
            Get
                Return PrinterSettings.PrinterName
            End Get
            Set(ByVal value As String)
                PrinterSettings.PrinterName = value
            End Set
        End Property

        Protected Overrides Sub OnBeginPrint(ByVal e As PrintEventArgs)
            mintPage = 0
            mintLast = mDoc.Pages.Count - 1
            If PrinterSettings.PrintRange = PrintRange.SomePages Then
                mintPage = Math.Max(PrinterSettings.FromPage, 1) - 1
                mintLast = Math.Min(PrinterSettings.ToPage, mDoc.Pages.Count) - 1
            End If
            DefaultPageSettings.Landscape = True
            MyBase.OnBeginPrint(e)
        End Sub

        Protected Overrides Sub OnQueryPageSettings(ByVal e As QueryPageSettingsEventArgs)
            e.PageSettings.Landscape = True
            MyBase.OnQueryPageSettings(e)
        End Sub

        Protected Overrides Sub OnPrintPage(ByVal e As PrintPageEventArgs)
            ' Drawn in points: Mono's printer Graphics draws text in points whatever its PageUnit.
            e.Graphics.PageUnit = GraphicsUnit.Point
            If mintPage <= mintLast Then mDoc.Pages(mintPage).Draw(e.Graphics, 0.72F)
            mintPage += 1
            e.HasMorePages = (mintPage <= mintLast)
            MyBase.OnPrintPage(e)
        End Sub
    End Class

    ''' <summary>
    ''' The document a report lays out: its pages and its printer.
    ''' </summary>
    Public Class Document
        Private ReadOnly mPages As New List(Of Page)
        Private ReadOnly mPrinter As Printer

        ''' <summary>Raised when Run has laid out new pages (the viewer redraws).</summary>
        Friend Event PagesChanged As EventHandler

        Public Sub New()
            mPrinter = New Printer(Me)
        End Sub

        Public ReadOnly Property Pages() As List(Of Page)
            Get
                Return mPages
            End Get
        End Property

        Public ReadOnly Property Printer() As Printer
            Get
                Return mPrinter
            End Get
        End Property

        Friend Sub SetPages(ByVal pages As List(Of Page))
            mPages.Clear()
            mPages.AddRange(pages)
            RaiseEvent PagesChanged(Me, EventArgs.Empty)
        End Sub

        ''' <summary>
        ''' Prints the pages through Printer, after a print dialog when showPrintDialog (Cancel prints
        ''' nothing). With showPrintProgressDialog a status dialog is shown while printing. The printing is always
        ''' done on the calling thread.
        ''' </summary>
        Public Sub Print(ByVal showPrintDialog As Boolean, ByVal showPrintProgressDialog As Boolean, ByVal usePrintingThread As Boolean)
            If showPrintDialog Then
                Using dlg As New PrintDialog
                    dlg.Document = mPrinter
                    If dlg.ShowDialog() <> DialogResult.OK Then Return
                End Using
            End If
            If showPrintProgressDialog Then
                mPrinter.PrintController = New PrintControllerWithStatusDialog(New StandardPrintController)
            Else
                mPrinter.PrintController = New StandardPrintController
            End If
            mPrinter.Print()
        End Sub
    End Class

End Namespace
