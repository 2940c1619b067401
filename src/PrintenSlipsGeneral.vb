Imports System.IO
Imports LogiSal.GeneralFunctions

''' <summary>
''' De lay-out van de salarisspecificatie: lettertype en paginamarges (mm), bewaard in layout.fix
''' met een waarde per regel.
''' </summary>
Public Class ReportLayOutItems
    ''' <summary>
    ''' These defaults stay in effect when layout.fix is missing, because Lees then returns before
    ''' changing any field.
    ''' </summary>
    Public LetterType As String = "DejaVu Sans"
    Public LetterGrootte As Single = 10
    Public MargeLinks As Double = 20
    Public MargeBoven As Double = 20
    Public MargeOnder As Double = 20

    Public Sub Lees()
        Dim bestand As String = Pad & "layout.fix"
        If Not File.Exists(bestand) Then Exit Sub
        Dim regels() As String = File.ReadAllLines(bestand)
        ' Lines are read by position, so their order must match Schrijf: font name, size, then
        ' left, top and bottom margin.
        LetterType = regels(0)
        ' Val reads a period as decimal point whatever the culture, so "10.5" gives 10.5, and text
        ' that is not a number gives 0.
        LetterGrootte = Val(regels(1))
        MargeLinks = Val(regels(2))
        MargeBoven = Val(regels(3))
        MargeOnder = Val(regels(4))
    End Sub

    Public Sub Schrijf()
        ' Str writes a period as decimal point and puts a space before a non-negative number,
        ' which Trim removes, so 10.5 is saved as "10.5" and Val reads it back unchanged.
        File.WriteAllLines(Pad & "layout.fix", {LetterType, Str(LetterGrootte).Trim(), Str(MargeLinks).Trim(), Str(MargeBoven).Trim(), Str(MargeOnder).Trim()})
    End Sub
End Class

Public Module PrintenSlipsGeneral

    ''' <summary>
    ''' Leest de lay-out en zet lettertype en marges op het document.
    ''' </summary>
    Public Sub SetGeneralSettingReport(doc As C1.C1Preview.C1PrintDocument, items As ReportLayOutItems)
        ' Lees runs first, so when layout.fix exists its values replace whatever the caller put in
        ' items.
        items.Lees()
        doc.Style.Font = New Font(items.LetterType, items.LetterGrootte)
        doc.PageLayout.PageSettings.LeftMargin = items.MargeLinks
        doc.PageLayout.PageSettings.TopMargin = items.MargeBoven
        doc.PageLayout.PageSettings.BottomMargin = items.MargeOnder
    End Sub

    ''' <summary>
    ''' Zet de slip in het document.
    ''' </summary>
    Public Sub CreatePdfSlipFile(doc As C1.C1Preview.C1PrintDocument, items As ReportLayOutItems, spec As objSalarisSpecificatie)
        ' Only the string "1" selects Jaaropgave; any other value, an empty one included, gives
        ' Salarisspecificatie.
        Dim soort As String = If(spec.IsJaaropgave = "1", "Jaaropgave", "Salarisspecificatie")
        doc.Body.Children.Add(New C1.C1Preview.RenderText(soort & " " & spec.DocPeriod & "  " & spec.DocDate & vbLf &
            spec.EmployerName & "  loonheffingennummer " & spec.EmployerLoonhefNr & vbLf & vbLf &
            "Werknemer: " & spec.EmpFirstName & " " & spec.EmpLastName & vbLf &
            "Geboortedatum: " & spec.EmpBirthDate & vbLf &
            "In dienst sinds: " & spec.EmpEmployedSince & vbLf &
            "Volgnummer: " & spec.SlipSerial))
    End Sub

End Module
