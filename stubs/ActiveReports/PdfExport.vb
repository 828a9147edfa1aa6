' Stand-in for the DataDynamics ActiveReports report engine: the PDF export, written from how
' mFrmRptPrint uses PdfExport1. It writes the document's pages with PDFsharp, the Japanese text in
' IPA Gothic (Debian fonts-ipafont-gothic) embedded as a subset.

Namespace DataDynamics.ActiveReports.Export.Pdf

    ''' <summary>Permission bits of the PDF; the program sets them as a number (1852, everything allowed).</summary>
    <Flags()> Public Enum PdfPermissions
        None = 0
    End Enum

    ''' <summary>Permissions are kept only: the PDF is written unencrypted, i.e. everything allowed.</summary>
    Public Class PdfSecurity
        Public Property Permissions As PdfPermissions
    End Class

    ''' <summary>Gives PDFsharp the IPA Gothic file for every font it asks for.</summary>
    Friend Class IpaFontResolver
        Implements IFontResolver

        Friend Const FontFile As String = "/usr/share/fonts/opentype/ipafont-gothic/ipag.ttf"

        Public Function ResolveTypeface(ByVal familyName As String, ByVal isBold As Boolean, ByVal isItalic As Boolean) As FontResolverInfo Implements IFontResolver.ResolveTypeface
            Return New FontResolverInfo("IPAGothic")
        End Function

        Public Function GetFont(ByVal faceName As String) As Byte() Implements IFontResolver.GetFont
            Return System.IO.File.ReadAllBytes(FontFile)
        End Function
    End Class

    Public Class PdfExport
        Private ReadOnly mSecurity As New PdfSecurity

        Public ReadOnly Property Security() As PdfSecurity
            Get
                Return mSecurity
            End Get
        End Property

        ''' <summary>Writes every page of the document to filePath, drawn as on the screen and the printer.</summary>
        Public Sub Export(ByVal document As ARDoc.Document, ByVal filePath As String)
            If GlobalFontSettings.FontResolver Is Nothing Then GlobalFontSettings.FontResolver = New IpaFontResolver
            Dim opt As New XPdfFontOptions(PdfFontEncoding.Unicode)
            Const P As Double = 0.72       '1/100 inch → point
            Using pdf As New PdfDocument
                For Each pg As ARDoc.Page In document.Pages
                    Dim pdfPage As PdfPage = pdf.AddPage()
                    pdfPage.Width = XUnit.FromPoint(pg.Width * P)
                    pdfPage.Height = XUnit.FromPoint(pg.Height * P)
                    Using g As XGraphics = XGraphics.FromPdfPage(pdfPage)
                        For Each it As ARDoc.PageItem In pg.Items
                            If it.Text Is Nothing Then
                                g.DrawLine(New XPen(XColors.Black, 0.72), it.X * P, it.Y * P, it.X2 * P, it.Y * P)
                            Else
                                Dim f As New XFont(ARDoc.Page.FontName, it.FontSize, XFontStyle.Regular, opt)
                                Dim x As Double = it.X * P
                                If it.AlignRight Then x -= ARDoc.Page.TextWidth(it.Text, it.FontSize)
                                g.DrawString(it.Text, f, XBrushes.Black, x, it.Y * P, XStringFormats.TopLeft)
                            End If
                        Next
                    End Using
                Next
                pdf.Save(filePath)
            End Using
        End Sub
    End Class

End Namespace
