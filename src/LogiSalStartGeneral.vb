Imports System.IO
Imports LogiSal
Imports LogiSal.GeneralFunctions

''' <summary>
''' De eigen module van het startprogramma: de start en de leden die het menu via deze naam
''' aanroept.
''' </summary>
Public Module LogiSalStartGeneral

    Public Sub Main(args() As String)
        Application.EnableVisualStyles()
        Application.SetCompatibleTextRenderingDefault(False)
        Pad = AppDomain.CurrentDomain.BaseDirectory
        If Not Pad.EndsWith(Path.DirectorySeparatorChar) Then Pad &= Path.DirectorySeparatorChar
        LeesStartGegevens(If(args.Length > 0, args(0), ""))
        Application.Run(New frm_HoofdMenu)
    End Sub

    ''' <summary>
    ''' Leest de instellingen, de gebruiker met deze loginnaam en algperc.fix.
    ''' </summary>
    Public Sub LeesStartGegevens(loginNaam As String)
        Try
            Fase = 1
            ErBnaam = Pad & "instellingen.fix"
            gebruiker.ReadFile(instellingen, loginNaam)
            Fase = 2
            ErBnaam = Pad & "algperc.fix"
            LeesAlgPerc()
            Fase = 3
            ditJaar = ConvertToInt32(instellingen.boekJaar)
            DemoVersie = Not SleutelValidatie.IsGeldig(LeesSleutel())
        Catch ex As Exception
            ErModule = "LS_LogiSalStart - LogiSalStartGeneral - LeesStartGegevens"
            ErPres()
        End Try
    End Sub

    Public Function CheckModuleAlInGebruik(naam As String) As Boolean
        Return GeneralFunctions.CheckModuleAlInGebruik(naam)
    End Function

    Public Sub GebruikerNaarInstelling()
        GeneralFunctions.GebruikerNaarInstelling()
    End Sub

End Module
