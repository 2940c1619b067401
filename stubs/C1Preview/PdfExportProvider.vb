' Stand-in for the commercial report library's PDF export: lays the document's text out on A4
' pages with PDFsharp, using Debian's DejaVu fonts for every font family.
Imports System.IO
Imports PdfSharp.Drawing
Imports PdfSharp.Fonts
Imports PdfSharp.Pdf

Namespace C1.C1Preview.Export

    Public Class PdfExportProvider

        Shared Sub New()
            If GlobalFontSettings.FontResolver Is Nothing Then GlobalFontSettings.FontResolver = New DejaVuFontResolver
        End Sub

        Friend Sub Export(doc As C1PrintDocument, stream As Stream)
            Dim marges As PageSettings = doc.PageLayout.PageSettings
            Dim font As New XFont(doc.Style.Font.Name, doc.Style.Font.Size, If(doc.Style.Font.Bold, XFontStyleEx.Bold, XFontStyleEx.Regular))
            Dim regelHoogte As Double = font.GetHeight()
            Using pdf As New PdfDocument
                Dim gfx As XGraphics = Nothing
                Dim page As PdfPage = Nothing
                Dim y As Double = 0
                For Each regel In doc.Body.Children.SelectMany(Function(r) r.Text.Split(ControlChars.Lf))
                    If page Is Nothing OrElse y + regelHoogte > page.Height.Point - XUnit.FromMillimeter(marges.BottomMargin).Point Then
                        gfx?.Dispose()
                        page = pdf.AddPage()
                        gfx = XGraphics.FromPdfPage(page)
                        y = XUnit.FromMillimeter(marges.TopMargin).Point
                    End If
                    gfx.DrawString(regel.TrimEnd(ControlChars.Cr), font, XBrushes.Black, XUnit.FromMillimeter(marges.LeftMargin).Point, y + regelHoogte)
                    y += regelHoogte
                Next
                gfx?.Dispose()
                If pdf.PageCount = 0 Then pdf.AddPage()
                pdf.Save(stream, False)
            End Using
        End Sub

    End Class

    Friend Class DejaVuFontResolver
        Implements IFontResolver

        ''' <summary>
        ''' In this stub the family name and the italic flag are ignored, so every PDF uses DejaVu
        ''' Sans, regular or bold. The report library's own export uses the font the document names.
        ''' </summary>
        Public Function ResolveTypeface(familyName As String, bold As Boolean, italic As Boolean) As FontResolverInfo Implements IFontResolver.ResolveTypeface
            Return New FontResolverInfo(If(bold, "DejaVuSans-Bold", "DejaVuSans"))
        End Function

        Public Function GetFont(faceName As String) As Byte() Implements IFontResolver.GetFont
            Return File.ReadAllBytes("/usr/share/fonts/truetype/dejavu/" & faceName & ".ttf")
        End Function
    End Class

End Namespace
