''' <summary>
''' Groups six public String fields, naam through subsidie, with no logic or validation.
''' </summary>
Public Class objSubsidieGegevens
    Public naam As String
    Public uren As String
    Public jaarLoon As String
    Public leefTijd As String
    Public toetsLoon As String
    Public subsidie As String
End Class
