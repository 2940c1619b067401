' Stand-in for the commercial report library's print document (C1.C1Preview), which no package
' registry serves. It holds only what this program's slip code sets: the font, the page margins
' and the lines of text; PdfExportProvider writes them as a real PDF through PDFsharp.
Imports System.Drawing
Imports System.IO

Namespace C1.C1Preview

    Public Class C1PrintDocument
        Public ReadOnly Property Style As New DocumentStyle
        Public ReadOnly Property PageLayout As New PageLayout
        Public ReadOnly Property Body As New RenderBody

        Public Sub Export(stream As Stream, provider As Export.PdfExportProvider)
            provider.Export(Me, stream)
        End Sub
    End Class

    Public Class DocumentStyle
        Public Property Font As New Font("DejaVu Sans", 10)
    End Class

    Public Class PageLayout
        Public ReadOnly Property PageSettings As New PageSettings
    End Class

    ''' <summary>
    ''' Page margins in millimetres.
    ''' </summary>
    Public Class PageSettings
        Public Property LeftMargin As Double = 20
        Public Property TopMargin As Double = 20
        Public Property BottomMargin As Double = 20
    End Class

    Public Class RenderBody
        Public ReadOnly Property Children As New List(Of RenderText)
    End Class

    Public Class RenderText
        Public Property Text As String

        Public Sub New(text As String)
            Me.Text = text
        End Sub
    End Class

End Namespace
