Imports System.IO
Imports Newtonsoft.Json

Namespace Global.LogiSal.DataClasses

    ''' <summary>
    ''' De instellingen van LogiSal, bewaard als JSON in instellingen.fix. De beginwaarden zijn die
    ''' van een nieuwe installatie.
    ''' </summary>
    Public Class objInstellingen
        Public StartSchermInstelling As String = "SM=0/SH=230/SB=1180/ST=40/SL=40/"
        Public boekJaar As String = "2026"
        Public naamKantoor As String = ""
        Public multiUser As String = "0"
        Public printerNaam As String = "NIEUW"
        Public laatsteUpdateCheck As String = ""
        Public keuzeMenu As String = "0"
        Public werkGeverLaatstGeopend As String = ""
        Public werkGeverVolgorde As String = ""
        Public werkNemerLaatstGeopend As String = ""
        Public werkNemerVolgorde As String = ""
        Public versieNummer As String = "2026.1.0"
        Public KnoppenHoofdmenu As String = "H95/B95/BER13395456/PRI13395456/EUR13395456/WKR13395456/LOA13395456/JOU13395456/WGE13395456/EMP13395456/LCO13395456/DEL13395456/HLP13395456/END13395456/"
        Public opties As String = "00000000000"
        ' Alleen in het geheugen: de schermen die nu open staan.
        <JsonIgnore>
        Public listOpenModules As New List(Of String)

        Public Sub ReadFile()
            Dim bestand As String = Pad & "instellingen.fix"
            If File.Exists(bestand) Then JsonConvert.PopulateObject(File.ReadAllText(bestand), Me)
        End Sub

        ''' <summary>
        ''' Schrijft instellingen.fix; in multi-user-modus komen de eigen waarden ook op de
        ''' gebruiker.
        ''' </summary>
        Public Sub WriteFile(gebruiker As objGebruiker)
            File.WriteAllText(Pad & "instellingen.fix", JsonConvert.SerializeObject(Me, Formatting.Indented))
            If multiUser = "199959" AndAlso gebruiker IsNot Nothing Then
                gebruiker.startschermInstelling = StartSchermInstelling
                gebruiker.werkGeverLaatstGeopend = werkGeverLaatstGeopend
                gebruiker.werkGeverVolgorde = werkGeverVolgorde
                gebruiker.werkNemerLaatstGeopend = werkNemerLaatstGeopend
                gebruiker.werkNemerVolgorde = werkNemerVolgorde
                gebruiker.WriteFile()
            End If
        End Sub
    End Class

    ''' <summary>
    ''' Een gebruiker van LogiSal, bewaard in gebruikers.fix. rechten heeft een "0" of "1" per
    ''' recht.
    ''' </summary>
    Public Class objGebruiker
        Public loginNaam As String = ""
        Public volledigeNaam As String = ""
        Public wachtwoord As String = ""
        Public rechten As String = New String("1"c, 47)
        Public startschermInstelling As String = New objInstellingen().StartSchermInstelling
        Public werkGeverLaatstGeopend As String = ""
        Public werkGeverVolgorde As String = ""
        Public werkNemerLaatstGeopend As String = ""
        Public werkNemerVolgorde As String = ""

        Public Shared Function LeesGebruikers() As List(Of objGebruiker)
            Dim bestand As String = Pad & "gebruikers.fix"
            If Not File.Exists(bestand) Then Return New List(Of objGebruiker)
            Return JsonConvert.DeserializeObject(Of List(Of objGebruiker))(File.ReadAllText(bestand))
        End Function

        Public Shared Sub SchrijfGebruikers(gebruikers As List(Of objGebruiker))
            File.WriteAllText(Pad & "gebruikers.fix", JsonConvert.SerializeObject(gebruikers, Formatting.Indented))
        End Sub

        ''' <summary>
        ''' Leest de instellingen en daarna deze gebruiker; in multi-user-modus vervangen de eigen
        ''' waarden van de gebruiker de gedeelde.
        ''' </summary>
        Public Sub ReadFile(instellingen As objInstellingen, loginNaam As String)
            instellingen.ReadFile()
            Me.loginNaam = loginNaam
            Dim gevonden = LeesGebruikers().Find(Function(g) String.Equals(g.loginNaam, loginNaam, StringComparison.OrdinalIgnoreCase))
            If gevonden IsNot Nothing Then JsonConvert.PopulateObject(JsonConvert.SerializeObject(gevonden), Me)
            GebruikerNaarInstelling()
        End Sub

        ''' <summary>
        ''' Bewaart deze gebruiker in gebruikers.fix.
        ''' </summary>
        Public Sub WriteFile()
            Dim gebruikers = LeesGebruikers()
            gebruikers.RemoveAll(Function(g) String.Equals(g.loginNaam, loginNaam, StringComparison.OrdinalIgnoreCase))
            gebruikers.Add(Me)
            SchrijfGebruikers(gebruikers)
        End Sub
    End Class

End Namespace
