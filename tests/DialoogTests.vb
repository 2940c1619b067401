Imports LogiSal.DataClasses
Imports LogiSal.GeneralFunctions

''' <summary>
''' Each test registers a Bij action before it clicks the menu item that opens the dialog. The Hulp
''' timer runs that action on the visible dialog, answers each message box with OK and records it in
''' Berichten, so the assertions after the click see both the dialog's effect and its messages.
''' </summary>
Public Class DialoogTests

    ''' <summary>
    ''' Reads the settings file into a new object, so an assertion checks what the dialog wrote to
    ''' disk and not only the shared instellingen in memory.
    ''' </summary>
    Private Shared Function Opgeslagen() As objInstellingen
        Dim i As New objInstellingen
        i.ReadFile()
        Return i
    End Function

    <Fact>
    Public Sub Knoppen_OkChangesButtonsAtOnceAndRefusesNoNumber()
        NieuwePad()
        Bij(Of frm_Knoppen)(Sub(f)
                                ' A width that is not a number must be refused: the first OK shows
                                ' one message and leaves the dialog open for the second attempt
                                ' with valid values.
                                f.txtBreedte.Text = "breed"
                                f.btnOK.PerformClick()
                                f.txtBreedte.Text = "80"
                                f.txtHoogte.Text = "70"
                                f.pnlKleuren.Controls(0).BackColor = Color.Red
                                f.btnOK.PerformClick()
                            End Sub)
        Using menu = OpenMenu()
            ' The button size and colour are checked on the open menu, so the change must apply
            ' without reopening it.
            menu.tmi_InstellenMatenKnoppen.PerformClick()
            Assert.Equal({"LogiSal|Vul bij breedte en hoogte een getal groter dan 0 in."}, Berichten)
            Assert.Equal(New Size(80, 70), menu.btnBereken.Size)
            Assert.Equal(Color.Red.ToArgb(), menu.btnBereken.BackColor.ToArgb())
            ' The saved string starts with the height and then the width as typed: 70 and 80 give
            ' "H70/B80/".
            Assert.StartsWith("H70/B80/BER255/PRI13395456/", Opgeslagen().KnoppenHoofdmenu)
        End Using
    End Sub

    <Fact>
    Public Sub Knoppen_CancelChangesNothing()
        NieuwePad()
        Dim voor As String = instellingen.KnoppenHoofdmenu
        Bij(Of frm_Knoppen)(Sub(f)
                                f.txtBreedte.Text = "50"
                                ' Annuleren must close the dialog without applying or saving the
                                ' width typed just before it.
                                f.btnAnnuleren.PerformClick()
                            End Sub)
        Using menu = OpenMenu()
            menu.tmi_InstellenMatenKnoppen.PerformClick()
            Assert.Equal(New Size(95, 95), menu.btnBereken.Size)
            Assert.Equal(voor, Opgeslagen().KnoppenHoofdmenu)
        End Using
    End Sub

    <Fact>
    Public Sub Printer_ListsInstalledPrintersAndSavesTheChosenOne()
        NieuwePad()
        Dim printers As String() = Nothing
        Bij(Of frm_PrinterInstellingen)(Sub(f)
                                            printers = f.lstPrinters.Items.Cast(Of String).ToArray()
                                            ' Nothing is selected yet, so this OK must only show
                                            ' "Kies eerst een printer." and keep the dialog open.
                                            f.btnOK.PerformClick()
                                            f.lstPrinters.SelectedItem = "PDF"
                                            f.btnOK.PerformClick()
                                        End Sub)
        Using menu = OpenMenu()
            menu.PrinterstandaardToolStripMenuItem.PerformClick()
        End Using
        Assert.Contains("PDF", printers)
        Assert.Equal({"LogiSal|Kies eerst een printer."}, Berichten)
        ' NieuwePad stores printerNaam as "0", so "PDF" in the file can only come from this
        ' dialog.
        Assert.Equal("PDF", Opgeslagen().printerNaam)
    End Sub

    <Fact>
    Public Sub About_ShowsTitleVersionYearAndLicenceHolder()
        NieuwePad(instelling:=Sub(i) i.naamKantoor = "Kantoor Vink")
        Dim getoond As String = Nothing
        Bij(Of frm_About)(Sub(f)
                              getoond = String.Join("|", f.lblTitel.Text, f.lblVersie.Text, f.lblBoekjaar.Text, f.lblLicentiehouder.Text)
                              f.btnOK.PerformClick()
                          End Sub)
        Using menu = OpenMenu()
            menu.VersieEnInformatieToolStripMenuItem.PerformClick()
        End Using
        Assert.Equal("LogiSal® Salarisadministratie|Versie: 2026.1.0|Boekjaar: 2026|Licentiehouder: Kantoor Vink", getoond)
    End Sub

    <Theory>
    <InlineData("GegevensLicentiehouderToolStripMenuItem")>
    <InlineData("GegevensLicentiehouderToolStripMenuItem1")>
    Public Sub LicentieGegevens_ShowsAndSavesLicenceHolder(item As String)
        NieuwePad()
        ' Eight lines of licence data: velden(0) shows the first line and velden(6) the seventh,
        ' as the assertion on getoond shows.
        File.WriteAllLines(Pad & "licentie.fix", {"Kantoor Vink", "Jan", "Dorpsstraat 1", "Utrecht", "", "", "3511 AB", "4711"})
        Dim getoond As String = Nothing
        Bij(Of frm_LicentieGegevens)(Sub(f)
                                         getoond = f.velden(0).Text & "/" & f.velden(6).Text
                                         f.velden(0).Text = "Kantoor Vink & Zn"
                                         f.velden(6).Text = "1234 CD"
                                         f.btnOpslaan.PerformClick()
                                     End Sub)
        Using menu = OpenMenu()
            ' Both item names of the theory open this dialog, so Klik finds the item by name
            ' through reflection.
            Klik(menu, item)
            ' The test does not rely on the click returning after the dialog closes. WachtOp pumps
            ' messages until the action has run and no frm_LicentieGegevens is open.
            Assert.True(WachtOp(Function() getoond IsNot Nothing AndAlso Not Application.OpenForms.OfType(Of frm_LicentieGegevens).Any()))
            Dim gesloten As frm_LicentieGegevens = Nothing
            Bij(Of frm_LicentieGegevens)(Sub(f)
                                             gesloten = f
                                             ' Sluiten closes without saving, so the values
                                             ' asserted below are those stored by the first pass.
                                             f.btnSluiten.PerformClick()
                                         End Sub)
            Klik(menu, item)
            Assert.True(WachtOp(Function() gesloten IsNot Nothing AndAlso Not Application.OpenForms.OfType(Of frm_LicentieGegevens).Any()))
        End Using
        Assert.Equal("Kantoor Vink/3511 AB", getoond)
        Assert.Equal("1234 CD", File.ReadAllLines(Pad & "licentie.fix")(6))
        ' LicGeg is indexed one higher than the zero-based file lines: file index 6 and LicGeg(7)
        ' hold the same postcode.
        Assert.Equal("1234 CD", LicGeg(7))
        Assert.Equal("Kantoor Vink & Zn", Opgeslagen().naamKantoor)
    End Sub

    <Fact>
    Public Sub Sleutel_StoresKeyButRefusesItAndRefreshesCaption()
        NieuwePad()
        File.WriteAllText(Pad & "sleutel.fix", "OUD-123")
        Dim getoond As String = Nothing
        Bij(Of frm_Sleutel2)(Sub(f)
                                 getoond = f.lblHuidig.Text
                                 ' An empty key gives "Vul de licentiesleutel in." and keeps the
                                 ' dialog open for the next attempt.
                                 f.btnOK.PerformClick()
                                 f.txtSleutel.Text = "ABCD-EFGH-1234"
                                 ' The key is written to sleutel.fix, then refused because
                                 ' SleutelValidatie.IsGeldig returns False for every key;
                                 ' Annuleren then closes the dialog.
                                 f.btnOK.PerformClick()
                                 f.btnAnnuleren.PerformClick()
                             End Sub)
        Using menu = OpenMenu()
            menu.Text = "oud"
            menu.SleutelLicentieLogiSalToolStripMenuItem.PerformClick()
            Assert.Equal("LogiSal® Salarisadministratie 2026", menu.Text)
        End Using
        Assert.Equal("Huidige sleutel: OUD-123", getoond)
        Assert.Equal({"LogiSal|Vul de licentiesleutel in.", "LogiSal|Er is geen geldige licentiesleutel." & Environment.NewLine & "Voer de sleutel in via Instellingen > Licentiesleutel."}, Berichten)
        Assert.Equal("ABCD-EFGH-1234", File.ReadAllText(Pad & "sleutel.fix"))
        Assert.True(DemoVersie)
    End Sub

    <Fact>
    Public Sub Gebruikers_AddChangeRemoveAndTheMenuReadsTheAddedUser()
        ' The session is started for login "sup", one of the two users written next.
        NieuwePad("sup", Sub(i) i.multiUser = "199959")
        objGebruiker.SchrijfGebruikers(New List(Of objGebruiker) From {New objGebruiker With {.loginNaam = "sup"}, New objGebruiker With {.loginNaam = "weg"}})
        Bij(Of frm_LijstGebruikers)(Sub(f)
                                        f.txtLogin.Text = ""
                                        f.btnToevoegen.PerformClick()
                                        f.txtLogin.Text = "kees"
                                        f.txtNaam.Text = "Kees"
                                        f.txtWachtwoord.Text = "geheim"
                                        ' The rights string is "1110" followed by 43 ones, 47
                                        ' characters in all. The menu opened for kees below has
                                        ' Betalen disabled and PrintenSlips enabled.
                                        f.txtRechten.Text = "1110" & New String("1"c, 43)
                                        f.btnToevoegen.PerformClick()
                                        ' The duplicate check ignores case: "KEES" is refused
                                        ' while "kees" exists, and the message names the login as
                                        ' typed.
                                        f.txtLogin.Text = "KEES"
                                        f.btnToevoegen.PerformClick()
                                        ' The list now reads sup, weg, kees, so index 2 is kees,
                                        ' and index 1, removed next, is weg.
                                        f.lstGebruikers.SelectedIndex = 2
                                        f.txtNaam.Text = "Kees de Vries"
                                        f.btnWijzigen.PerformClick()
                                        f.lstGebruikers.SelectedIndex = 1
                                        f.btnVerwijderen.PerformClick()
                                        f.btnSluiten.PerformClick()
                                    End Sub)
        Using menu = OpenMenu()
            menu.GebruikersToolStripMenuItem.PerformClick()
        End Using
        Assert.Equal({"LogiSal|Vul een loginnaam in.", "LogiSal|Gebruiker KEES bestaat al."}, Berichten)
        Assert.Equal({"sup", "kees"}, objGebruiker.LeesGebruikers().Select(Function(g) g.loginNaam))
        ' Rereads the start data for kees, so gebruiker and the menu opened next reflect the
        ' stored name and rights.
        LogiSalStartGeneral.LeesStartGegevens("kees")
        Assert.Equal("Kees de Vries", gebruiker.volledigeNaam)
        Using menu = OpenMenu()
            Assert.False(menu.BetalenToolStripMenuItem.Enabled)
            Assert.True(menu.PrintenSlipsToolStripMenuItem.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub Wachtwoord_RefusesWrongEmptyOrDifferingAndStoresTheNewOne()
        ' The stored password for this login is empty: an empty current password passes the check
        ' in the later attempts.
        NieuwePad("piet")
        Dim invullen = Sub(f As frm_WijzigWachtwoord, huidig As String, nieuw As String, herhaal As String)
                           f.txtHuidig.Text = huidig
                           f.txtNieuw.Text = nieuw
                           f.txtHerhaal.Text = herhaal
                           f.btnOK.PerformClick()
                       End Sub
        Bij(Of frm_WijzigWachtwoord)(Sub(f)
                                         invullen(f, "fout", "nieuw1", "nieuw1")
                                         invullen(f, "", "", "")
                                         invullen(f, "", "nieuw1", "nieuw2")
                                         invullen(f, "", "nieuw1", "nieuw1")
                                     End Sub)
        Using menu = OpenMenu()
            menu.WachtwoordToolStripMenuItem.PerformClick()
            ' Registered while the menu is open, for the second dialog. It changes nieuw1 to
            ' nieuw3 without any message, since Berichten holds only three entries.
            Bij(Of frm_WijzigWachtwoord)(Sub(f) invullen(f, "nieuw1", "nieuw3", "nieuw3"))
            menu.WachtwoordToolStripMenuItem.PerformClick()
        End Using
        Assert.Equal({"LogiSal|Het huidige wachtwoord klopt niet.", "LogiSal|Vul een nieuw wachtwoord in.", "LogiSal|De twee nieuwe wachtwoorden zijn niet gelijk."}, Berichten)
        Assert.Equal("nieuw3", objGebruiker.LeesGebruikers().Single(Function(g) g.loginNaam = "piet").wachtwoord)
    End Sub

End Class
