Imports LogiSal.DataClasses
Imports LogiSal.GeneralFunctions

Public Class UpdateTests
    Implements IDisposable

    Private Shared ReadOnly Served As String = Path.Combine(Root, ".run", "server", "files")

    ' Puts the shipped files back on the server stand-in after each test.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' xUnit makes a new instance for each test and calls Dispose after it, so a changed served
        ' file or a leftover la2026.nwe never carries over into the next test.
        For Each naam In {"checkUpdate.txt", "la2026.txt", "fondsen.fix"}
            File.Copy(Path.Combine(Root, "stubs", "UpdateServer", "files", naam), Path.Combine(Served, naam), True)
        Next
        File.Delete(Path.Combine(Served, "la2026.nwe"))
    End Sub

    Private Shared Sub OpServer(naam As String, inhoud As String)
        ' Passing Nothing deletes the served file, which lets tests simulate a server with nothing
        ' to offer. Any other text replaces the file's content.
        If inhoud Is Nothing Then File.Delete(Path.Combine(Served, naam)) Else File.WriteAllText(Path.Combine(Served, naam), inhoud)
    End Sub

    <Fact>
    Public Sub DailyCheck_FirstStartOfDayFetchesUpdaterAndShowsTipWhenVersionIsEqual()
        ' A last check dated yesterday makes this the first start of the day. silentupdate.exe is
        ' fetched again and today's date is stored. Because the served version equals the
        ' program's, only a tip appears and no module starts.
        NieuwePad(instelling:=Sub(i) i.laatsteUpdateCheck = Date.Today.AddDays(-1).ToString("dd-MM-yyyy"))
        File.Delete(Pad & "silentupdate.exe")
        Using menu = OpenMenu()
            Assert.True(File.Exists(Pad & "silentupdate.exe"))
            Dim opgeslagen As New objInstellingen
            opgeslagen.ReadFile()
            Assert.Equal(Vandaag, opgeslagen.laatsteUpdateCheck)
            Assert.True(Bevat("LogiSal Tip|Tip:"))
            Assert.True(menu.Visible)
            Assert.Empty(Modules())
        End Using
    End Sub

    <Fact>
    Public Sub DailyCheck_SecondStartThatDayChecksNothing()
        ' With the default settings no check runs, so the deleted updater stays absent and no
        ' message appears.
        NieuwePad()
        File.Delete(Pad & "silentupdate.exe")
        Using menu = OpenMenu()
            Assert.False(File.Exists(Pad & "silentupdate.exe"))
            Assert.Empty(Berichten)
        End Using
    End Sub

    <Fact>
    Public Sub DailyCheck_NewerVersionStartsSilentUpdateAndEndsMenu()
        ' Served version 2026.2.0 is newer than the program's 2026.1.0, so the menu ends and
        ' starts silentupdate.exe in silent mode.
        NieuwePad(instelling:=Sub(i) i.laatsteUpdateCheck = "01-01-2026")
        OpServer("checkUpdate.txt", "2026.2.0")
        Assert.True(StartKind())
        Assert.True(WachtOp(Function() Modules().Length > 0))
        Assert.Equal({"silentupdate.exe|silent|0"}, Modules())
    End Sub

    <Theory>
    <InlineData("2026.2.0", "tsmUpdateRecent", "silentupdate.exe|silent|0")>
    <InlineData("2026.1.0", "tsmUpdateTotaal", "silentupdate.exe|totaal|0")>
    Public Sub UpdateItems_StartSilentUpdateAndEndMenu(versie As String, item As String, regel As String)
        NieuwePad()
        OpServer("checkUpdate.txt", versie)
        Assert.True(StartKind(item))
        Assert.True(WachtOp(Function() Modules().Length > 0))
        Assert.Equal({regel}, Modules())
    End Sub

    <Fact>
    Public Sub UpdateRecent_EqualVersionSaysAlreadyNewest()
        NieuwePad()
        Using menu = OpenMenu()
            menu.tsmUpdateRecent.PerformClick()
            Assert.Equal({"|U heeft reeds de laatste versie van Logisal."}, Berichten)
            Assert.True(menu.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub Fondsen_RefreshedAtStartAndKeptWhenServerHasNone()
        NieuwePad()
        ' The first open replaces the local "oud" fondsen.fix with the served copy. Once the
        ' served file is removed, the second open keeps the local file.
        File.WriteAllText(Pad & "fondsen.fix", "oud")
        OpenMenu().Dispose()
        Assert.Equal(File.ReadAllText(Path.Combine(Served, "fondsen.fix")), File.ReadAllText(Pad & "fondsen.fix"))
        File.WriteAllText(Pad & "fondsen.fix", "oud")
        OpServer("fondsen.fix", Nothing)
        OpenMenu().Dispose()
        Assert.Equal("oud", File.ReadAllText(Pad & "fondsen.fix"))
    End Sub

    <Theory>
    <InlineData("2026.2.0.0", "LogiSal Update|LOONAANGIFTE.EXE bijgewerkt naar nieuwste versie", True)>
    <InlineData("2026.10.0.0", "LogiSal Update|LOONAANGIFTE.EXE bijgewerkt naar nieuwste versie", True, "2026.9.0.0")>
    <InlineData("2026.1.0.0", Nothing, False)>
    <InlineData("2025.9.0.0", "|Jaar van nieuwe versie is niet gelijk aan ditjaar van LogiSal. LA.", False)>
    <InlineData(Nothing, "|Downloaden LA  is NIET gelukt.", False)>
    Public Sub MessagingModule_ReplacedWhenNewerThenStarted(versie As String, melding As String, vervangen As Boolean, Optional geinstalleerd As String = "2026.1.0.0")
        NieuwePad("piet")
        ' The installed module's version resource gets the version geinstalleerd (same length).
        Dim latijn = Text.Encoding.GetEncoding(28591)
        Dim bron As Func(Of String, String) = Function(v) latijn.GetString(Text.Encoding.Unicode.GetBytes(v))
        File.WriteAllBytes(Pad & "loonaangifte.exe", latijn.GetBytes(latijn.GetString(File.ReadAllBytes(Pad & "loonaangifte.exe")).Replace(bron("2026.1.0.0"), bron(geinstalleerd))))
        ' The served module is the installed file plus an ASCII tail, so byte equality afterwards
        ' shows whether the download replaced it.
        Dim nieuw As Byte() = File.ReadAllBytes(Pad & "loonaangifte.exe").Concat(Text.Encoding.ASCII.GetBytes("nieuwe versie")).ToArray()
        File.WriteAllBytes(Path.Combine(Served, "la2026.nwe"), nieuw)
        OpServer("la2026.txt", versie)
        Using menu = OpenMenu()
            menu.LoonaangifteToolStripMenuItem.PerformClick()
            Assert.True(WachtOp(Function() Modules().Length > 0))
            Assert.Equal({"loonaangifte.exe|piet|0"}, Modules())
            If melding Is Nothing Then Assert.Empty(Berichten) Else Assert.True(Bevat(melding), String.Join(" / ", Berichten))
            Assert.Equal(vervangen, File.ReadAllBytes(Pad & "loonaangifte.exe").SequenceEqual(nieuw))
            Assert.False(File.Exists(Pad & "la2026.nwe"))
        End Using
    End Sub

End Class
