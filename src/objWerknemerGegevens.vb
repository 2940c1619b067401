''' <summary>
''' Carries one record as public String fields plus a Boolean flag, with no validation or
''' conversion.
''' </summary>
Public Class objWerknemerGegevens

    Public nummer As String
    Public periode As String
    Public periodeDatum As String
    Public naam As String
    Public woonPlaats As String
    Public iban As String
    Public bic As String
    Public bedrag As String
    Public omschrijving As String
    Public gemaaktOp As String
    ''' <summary>
    ''' Explicitly initialised to False for each new instance, the same value a Boolean field gets
    ''' by default.
    ''' </summary>
    Public sepaOverslaan As Boolean = False
End Class
