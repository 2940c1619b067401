Imports System.IO
Imports System.Globalization
Imports LogiSal.DataClasses

Namespace Global.LogiSal

    ''' <summary>
    ''' De gedeelde code van alle modules van LogiSal: foutafhandeling, paden, instellingen,
    ''' gebruiker, licentie en kleine hulpfuncties.
    ''' </summary>
    Public Module GeneralFunctions

        ' Foutcontext, gezet door elke handler en getoond door ErPres.
        Public Fase As Integer
        Public ErBnaam As String = ""
        Public ErModule As String = ""
        Public Oude As String = ""

        ' Map van het programma, eindigend op het scheidingsteken.
        Public Pad As String = ""
        Public instellingen As New objInstellingen
        Public gebruiker As New objGebruiker
        ' Het jaar waarvoor dit programma is (instellingen.boekJaar als getal).
        Public ditJaar As Integer
        ' algperc.fix, 1-based: AP(33) is het jaar van de bestanden.
        Public AP() As Double = New Double(0) {}
        ' licentie.fix, 1-based: LicGeg(7) is de postcode.
        Public LicGeg() As String = New String(0) {}
        ' De werkgevers uit wgdex.fix: per werkgever {nummer, naam}.
        Public WgDex As New List(Of String())
        ' Geen geldige licentiesleutel.
        Public DemoVersie As Boolean = True
        Public quitingApplication As Boolean
        Public applicationTitle As String = "LogiSal"

        Public Enum returnType
            dag
        End Enum

        ''' <summary>
        ''' Meldt de zojuist opgevangen fout aan de gebruiker.
        ''' </summary>
        Public Sub ErPres()
            MessageBox.Show("Er is een fout opgetreden." & Environment.NewLine &
                            "Module: " & ErModule & Environment.NewLine &
                            "Fase: " & Fase.ToString() & Environment.NewLine &
                            "Bestand: " & ErBnaam & Environment.NewLine &
                            "Fout: " & Err.Description, applicationTitle, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Sub

        Public Function ConvertToInt32(tekst As String) As Integer
            Dim getal As Integer
            If Integer.TryParse(tekst, getal) Then Return getal
            Return 0
        End Function

        Public Function IsDatum(tekst As String) As Boolean
            Dim datum As Date
            Return Date.TryParseExact(tekst, "dd-MM-yyyy", CultureInfo.InvariantCulture, DateTimeStyles.None, datum)
        End Function

        Public Function AddCharToString(tekst As String, teken As String, lengte As Integer) As String
            Return tekst.PadLeft(lengte, teken(0))
        End Function

        ''' <summary>
        ''' Het verschil tussen twee datums "dd-MM-yyyy" in de gevraagde eenheid.
        ''' </summary>
        Public Function DateDifference(van As String, tot As String, eenheid As returnType) As Integer
            Dim vanDatum As Date = Date.ParseExact(van, "dd-MM-yyyy", CultureInfo.InvariantCulture)
            Dim totDatum As Date = Date.ParseExact(tot, "dd-MM-yyyy", CultureInfo.InvariantCulture)
            Return CInt((totDatum - vanDatum).TotalDays)
        End Function

        ''' <summary>
        ''' Vervangt op positie (1-based) een deel van de tekst; een te korte tekst wordt met "0"
        ''' aangevuld.
        ''' </summary>
        Public Function VervangDeelString(tekst As String, positie As Integer, deel As String) As String
            tekst = If(tekst, "").PadRight(positie - 1 + deel.Length, "0"c)
            Return tekst.Substring(0, positie - 1) & deel & tekst.Substring(positie - 1 + deel.Length)
        End Function

        ''' <summary>
        ''' Wacht het aantal seconden terwijl het scherm blijft reageren.
        ''' </summary>
        Public Sub Pause(seconden As Double)
            Dim klok As Stopwatch = Stopwatch.StartNew()
            While klok.Elapsed.TotalSeconds < seconden
                Application.DoEvents()
                Threading.Thread.Sleep(10)
            End While
        End Sub

        Public Function IsDeveloper() As Boolean
            Return Debugger.IsAttached
        End Function

        ''' <summary>
        ''' Sluit eerst de open schermen, zodat hun FormClosed loopt (Mono's Application.Exit doet
        ''' dat niet), en beëindigt dan de applicatie.
        ''' </summary>
        Public Sub QuitApplication()
            For Each scherm As Form In Application.OpenForms.Cast(Of Form).ToList()
                scherm.Close()
            Next
            Application.Exit()
        End Sub

        ''' <summary>
        ''' Leest algperc.fix in AP (1-based).
        ''' </summary>
        Public Sub LeesAlgPerc()
            Dim regels() As String = File.ReadAllLines(Pad & "algperc.fix")
            ReDim AP(regels.Length)
            For i As Integer = 1 To regels.Length
                AP(i) = Val(regels(i - 1))
            Next
        End Sub

        ''' <summary>
        ''' Leest de gegevens van de licentiehouder uit licentie.fix in LicGeg (1-based).
        ''' </summary>
        Public Sub LeesLicentieGegevens()
            ErBnaam = Pad & "licentie.fix"
            Dim regels() As String = If(File.Exists(ErBnaam), File.ReadAllLines(ErBnaam), New String() {})
            ReDim LicGeg(Math.Max(regels.Length, 8))
            For i As Integer = 1 To LicGeg.Length - 1
                LicGeg(i) = If(i <= regels.Length, regels(i - 1), "")
            Next
        End Sub

        ''' <summary>
        ''' Markeert module naam als open of gesloten in openmodu.fix (regel 1 de vlag, daarna een
        ''' open module per regel).
        ''' </summary>
        Public Sub SchrijfOpenModuleFix(open As Boolean, naam As String)
            Dim bestand As String = Pad & "openmodu.fix"
            Dim regels As New List(Of String)
            If File.Exists(bestand) Then regels.AddRange(File.ReadAllLines(bestand))
            If regels.Count = 0 Then regels.Add("")
            For i As Integer = regels.Count - 1 To 1 Step -1
                If String.Equals(regels(i), naam, StringComparison.OrdinalIgnoreCase) Then regels.RemoveAt(i)
            Next
            If open Then regels.Add(naam)
            File.WriteAllLines(bestand, regels)
        End Sub

        Public Function CheckModuleAlInGebruik(naam As String) As Boolean
            Dim bestand As String = Pad & "openmodu.fix"
            If Not File.Exists(bestand) Then Return False
            Return File.ReadAllLines(bestand).Skip(1).Any(Function(r) String.Equals(r.Trim(), naam, StringComparison.OrdinalIgnoreCase))
        End Function

        ''' <summary>
        ''' Leest de werkgevers uit wgdex.fix ("nummer;naam" per regel) in WgDex.
        ''' </summary>
        Public Sub LeesWgDex()
            WgDex.Clear()
            ErBnaam = Pad & "wgdex.fix"
            If Not File.Exists(ErBnaam) Then Exit Sub
            For Each regel As String In File.ReadAllLines(ErBnaam)
                If regel.Trim() = "" Then Continue For
                Dim delen() As String = regel.Split(";"c)
                WgDex.Add(New String() {delen(0).Trim(), If(delen.Length > 1, delen(1).Trim(), "")})
            Next
        End Sub

        ''' <summary>
        ''' In multi-user-modus komen de eigen waarden van de gebruiker in de instellingen.
        ''' </summary>
        Public Sub GebruikerNaarInstelling()
            If instellingen.multiUser <> "199959" Then Exit Sub
            instellingen.StartSchermInstelling = gebruiker.startschermInstelling
            instellingen.werkGeverLaatstGeopend = gebruiker.werkGeverLaatstGeopend
            instellingen.werkGeverVolgorde = gebruiker.werkGeverVolgorde
            instellingen.werkNemerLaatstGeopend = gebruiker.werkNemerLaatstGeopend
            instellingen.werkNemerVolgorde = gebruiker.werkNemerVolgorde
        End Sub

        Public Function LeesSleutel() As String
            Dim bestand As String = Pad & "sleutel.fix"
            Return If(File.Exists(bestand), File.ReadAllText(bestand).Trim(), "")
        End Function

        ''' <summary>
        ''' De licentiecontrole voor Berekenen, Printen slips en STP.
        ''' </summary>
        Public Function ControleerSleutel() As Boolean
            DemoVersie = Not SleutelValidatie.IsGeldig(LeesSleutel())
            If DemoVersie Then
                MessageBox.Show("Er is geen geldige licentiesleutel." & Environment.NewLine &
                                "Voer de sleutel in via Instellingen > Licentiesleutel.", applicationTitle, MessageBoxButtons.OK, MessageBoxIcon.Stop)
                Return False
            End If
            Return True
        End Function

        Public Class Methods

            Public Shared Function RegistryRead(subKey As String, naam As String) As String
                Using sleutel = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\" & subKey)
                    If sleutel Is Nothing Then Return ""
                    Return CStr(sleutel.GetValue(naam, ""))
                End Using
            End Function

            Public Shared Sub RegistryWrite(subKey As String, naam As String, waarde As String)
                Using sleutel = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\" & subKey)
                    sleutel.SetValue(naam, waarde)
                End Using
            End Sub

        End Class

    End Module

End Namespace
