Imports LogiSal.DataClasses
Imports LogiSal.GeneralFunctions

Public Class StartTests

    ''' <summary>
    ''' In the window setting SL is left, ST top, SB width and SH height, so
    ''' SL=60/ST=30/SB=900/SH=300 must give Rectangle(60, 30, 900, 300). In the button string
    ''' H70/B90 give a 90 by 70 size, and colour numbers carry red in the low byte, so BER255 is red
    ''' and END65280 is green.
    ''' </summary>
    <Fact>
    Public Sub Start_MenuOpensWithCaptionStatusButtonsAndPlace()
        NieuwePad(instelling:=Sub(i)
                                  i.naamKantoor = "Kantoor & Zn"
                                  i.StartSchermInstelling = "SM=0/SH=300/SB=900/ST=30/SL=60/"
                                  i.KnoppenHoofdmenu = "H70/B90/BER255/PRI13395456/EUR13395456/WKR13395456/LOA13395456/JOU13395456/WGE13395456/EMP13395456/LCO13395456/DEL13395456/HLP13395456/END65280/"
                              End Sub)
        Using menu = OpenMenu()
            Assert.Equal("LogiSal® Salarisadministratie 2026", menu.Text)
            ' The ampersand in the office name comes back doubled, since a single & in a WinForms
            ' label text is read as a mnemonic marker and would not be shown.
            Assert.Equal("Versie: 2026.1.0    Licentiehouder: Kantoor && Zn    ", menu.ToolStripStatusLabel1.Text)
            Assert.Equal(New Size(90, 70), menu.btnBereken.Size)
            Assert.Equal(Color.FromArgb(255, 0, 0).ToArgb(), menu.btnBereken.BackColor.ToArgb())
            Assert.Equal(Color.FromArgb(0, 255, 0).ToArgb(), menu.btnExit.BackColor.ToArgb())
            Assert.Equal(New Rectangle(60, 30, 900, 300), menu.Bounds)
            Assert.Empty(Berichten)
        End Using
    End Sub

    <Fact>
    Public Sub Start_FreshInstallShowsButtonDialogAndWelcomeThenSavesPrinter()
        ' A printer name of "NIEUW" counts as a fresh install. The handler answers the button
        ' dialog with OK, the welcome text must appear, and the saved settings then hold "0" as
        ' printer name.
        NieuwePad(instelling:=Sub(i) i.printerNaam = "NIEUW")
        Dim knoppenGezien As Boolean
        Bij(Of frm_Knoppen)(Sub(f)
                                knoppenGezien = True
                                f.btnOK.PerformClick()
                            End Sub)
        Using menu = OpenMenu()
            Assert.True(knoppenGezien)
            Assert.True(Bevat("Welkom bij LogiSal."))
            Dim opgeslagen As New objInstellingen
            opgeslagen.ReadFile()
            Assert.Equal("0", opgeslagen.printerNaam)
        End Using
    End Sub

    <Fact>
    Public Sub Start_YearOfFilesDiffersShowsMessageAndEnds()
        NieuwePad()
        File.WriteAllLines(Pad & "algperc.fix", Enumerable.Repeat("0", 32).Concat({"2025"}))
        Assert.True(StartKind())
        Assert.Contains("Dit programma is voor 2026 (zie in balk boven) maar de bestanden zijn van 2025.", KindBerichten())
    End Sub

    <Fact>
    Public Sub Start_ModulesStillMarkedOpenWarnsAndYesClearsTheMarks()
        NieuwePad("piet")
        ' Leftover marks in openmodu.fix trigger the warning about a possible second start. The
        ' queued Yes answer clears them, so opening Loonaangifte afterwards raises no message once
        ' the earlier ones are cleared.
        File.WriteAllLines(Pad & "openmodu.fix", {"L", "loonaangifte"})
        Antwoorden.Enqueue(DialogResult.Yes)
        Using menu = OpenMenu()
            Assert.True(Bevat("U start mogelijk voor de tweede keer LogiSal."))
            Berichten.Clear()
            menu.LoonaangifteToolStripMenuItem.PerformClick()
            Assert.True(WachtOp(Function() Modules().Length > 0))
            Assert.Empty(Berichten)
        End Using
    End Sub

    <Fact>
    Public Sub Start_MultiUserRightsDisableItemsAndButtons()
        ' The rights string is "1000" followed by 43 ones, 47 characters in all. With these rights
        ' the menu must disable calculating, slips, payment and users and hide the calculate
        ' button, while Loonaangifte stays enabled. LeesStartGegevens loads the login before the
        ' menu opens, and the status bar shows it in capitals.
        NieuwePad(instelling:=Sub(i) i.multiUser = "199959")
        objGebruiker.SchrijfGebruikers(New List(Of objGebruiker) From {
            New objGebruiker With {.loginNaam = "jan", .volledigeNaam = "Jan", .rechten = "1000" & New String("1"c, 43)}})
        LogiSalStartGeneral.LeesStartGegevens("jan")
        Using menu = OpenMenu()
            Assert.False(menu.BerekenenWijzigenBoekenToolStripMenuItem.Enabled)
            Assert.False(menu.btnBereken.Visible)
            Assert.False(menu.PrintenSlipsToolStripMenuItem.Enabled)
            Assert.False(menu.BetalenToolStripMenuItem.Enabled)
            Assert.True(menu.LoonaangifteToolStripMenuItem.Enabled)
            Assert.False(menu.GebruikersToolStripMenuItem.Enabled)
            Assert.Contains("Gebruiker: JAN", menu.ToolStripStatusLabel1.Text)
        End Using
    End Sub

    <Theory>
    <InlineData("btnExit")>
    <InlineData("EindeLogisalToolStripMenuItem")>
    <InlineData("Close")>
    Public Sub Close_SavesWindowAndClearsOpenModule(item As String)
        ' Each of the three ways of closing must save the window with SM=1 instead of SM=0. Each
        ' must also leave openmodu.fix holding just the line "L".
        NieuwePad(instelling:=Sub(i) i.StartSchermInstelling = "SM=0/SH=50/SB=50/ST=20/SL=10/")
        File.WriteAllText(Pad & "openmodu.fix", "L" & Environment.NewLine)
        Assert.True(StartKind(item))
        Dim opgeslagen As New objInstellingen
        opgeslagen.ReadFile()
        Assert.StartsWith("SM=1/SH=", opgeslagen.StartSchermInstelling)
        Assert.Equal({"L"}, File.ReadAllLines(Pad & "openmodu.fix"))
    End Sub

    <Fact>
    Public Sub Resize_RelaysButtonsInRows()
        NieuwePad()
        Using menu = OpenMenu()
            ' At width 1180 the first and last buttons share one row at top 21. At width 420 the
            ' first row moves to top 41, and btnLA wraps to the next row at x=1, 95 pixels lower.
            menu.Width = 1180
            Assert.Equal(menu.btnBereken.Top, menu.btnExit.Top)
            Assert.Equal(21, menu.btnBereken.Top)
            menu.Width = 420
            Assert.Equal(41, menu.btnBereken.Top)
            Assert.Equal(menu.btnBereken.Top, menu.btnWkr.Top)
            Assert.Equal(New Point(1, 41 + 95), menu.btnLA.Location)
        End Using
    End Sub

End Class
