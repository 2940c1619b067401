Imports System.Reflection
Imports LogiSal.GeneralFunctions

''' <summary>
''' Starting a program is observed through modules.log in Pad. Each program there that the menu
''' starts appends "name|arguments|keuzeMenu", and Modules returns these lines.
''' </summary>
Public Class MenuTests

    ''' <summary>
    ''' Each row pairs an item or button with the line its program logs: the file name exactly as
    ''' started, the arguments, and the keuzeMenu read from instellingen.fix. The menu must
    ''' therefore write keuzeMenu before starting. For example, AOOLPToolStripMenuItem starts
    ''' PloDiv.exe with login piet and keuzeMenu 67. The four checklist items all start instell.exe
    ''' and differ only in keuzeMenu, and tsm_Cript passes no arguments at all.
    ''' </summary>
    <Theory>
    <InlineData("BetalenToolStripMenuItem", "betalen.exe|piet|0")>
    <InlineData("LoonaangifteToolStripMenuItem", "loonaangifte.exe|piet|0")>
    <InlineData("JounaalToolStripMenuItem", "Journaal.exe|piet|0")>
    <InlineData("CorrigerenWerkgeverspremiesEnToolStripMenuItem", "premiekorr.exe|piet|0")>
    <InlineData("WijzigenPeriodedatumInBoekingenToolStripMenuItem", "wijzigdatum.exe|piet|0")>
    <InlineData("AOOLPToolStripMenuItem", "PloDiv.exe|piet|67")>
    <InlineData("LoonstaatTipToolStripMenuItem", "LoonStaat.exe|piet|0")>
    <InlineData("OverzichtGrondslagenEnPremiesToolStripMenuItem", "grondies.exe|piet|0")>
    <InlineData("VerzamelloonstaatToolStripMenuItem", "VerzamelLoonStaat.exe|piet|0")>
    <InlineData("AfdrachtverminderingNietLoongerelateerdToolStripMenuItem", "eindheffing.exe|piet|21")>
    <InlineData("EindheffingToolStripMenuItem", "eindheffing.exe|piet|20")>
    <InlineData("JaaropgavenWerknemersToolStripMenuItem", "jaaropgaaf.exe|piet|0")>
    <InlineData("AutomatischeLoonsverhogingToolStripMenuItem", "opslag.exe|piet|0")>
    <InlineData("ImporterenAdmnistratiesWgWnLogiSalVorigJaarToolStripMenuItem", "impadm.exe|piet|0")>
    <InlineData("ChecklistAlgemeenToolStripMenuItem", "instell.exe|piet|10")>
    <InlineData("ChecklistBoekingenToolStripMenuItem", "instell.exe|piet|29")>
    <InlineData("ChecklistLoonaangiftenToolStripMenuItem", "instell.exe|piet|28")>
    <InlineData("ChecklistPensioenaangiftenToolStripMenuItem", "instell.exe|piet|32")>
    <InlineData("NotitiesToolStripMenuItem", "notities.exe|piet|0")>
    <InlineData("MutatielijstBoekingenToolStripMenuItem", "loonstaat.exe|piet 73|0")>
    <InlineData("BoekingenPerLooncodeToolStripMenuItem", "loonstaat.exe|piet 74|0")>
    <InlineData("DiverseGegevensPerBoekingToolStripMenuItem", "loonstaat.exe|piet 75|0")>
    <InlineData("MutatielijstReserveringenToolStripMenuItem", "loonstaat.exe|piet 76|0")>
    <InlineData("LijstWerknemersDiverseSorteringenToolStripMenuItem", "PrintWerknemerGegevens.exe|piet|0")>
    <InlineData("SectorlijstToolStripMenuItem", "instell.exe|piet|27")>
    <InlineData("FondsenlijstToolStripMenuItem", "instell.exe|piet|26")>
    <InlineData("ControlelijstKoppelingenMetInhoudingenToolStripMenuItem", "instell.exe|piet|13")>
    <InlineData("FondsenDoorkoppelenNaarAlleInhoudingenToolStripMenuItem", "instell.exe|piet|3")>
    <InlineData("EmailInstellingenToolStripMenuItem", "LogiMail.exe|piet INSTELLINGEN|0")>
    <InlineData("MinimumlonenToolStripMenuItem", "instell.exe|piet|9")>
    <InlineData("ReorganiserenToolStripMenuItem", "instell.exe|piet|4")>
    <InlineData("HelpdeskVerbindingToolStripMenuItem", "TeamViewerQS_nl.exe|piet|0")>
    <InlineData("VerwijderenSlipsToolStripMenuItem", "slipkill.exe|piet|0")>
    <InlineData("VerwijderenWerkgeversEnofWerknemersToolStripMenuItem", "instell.exe|piet|16")>
    <InlineData("ExporterenDienstverbandAOservicesToolStripMenuItem", "PloDiv.exe|piet|67")>
    <InlineData("ExporterenWerknemersNaarWordExcelAsciiToolStripMenuItem", "PrintWerknemerGegevens.exe|piet|0")>
    <InlineData("ImporterenAdministratiesWgWnVorigToolStripMenuItem", "impadm.exe|piet|0")>
    <InlineData("ImporterenAdministratiesAnderPakettViaLoonaangifteToolStripMenuItem", "impderden.exe|piet|0")>
    <InlineData("PLOUitzendStiPPToolStripMenuItem", "PloDiv.exe|piet|66")>
    <InlineData("LPGAPGToolStripMenuItem", "APG.exe|piet|70")>
    <InlineData("LpgApgSchoonmaak", "APG.exe|piet|64")>
    <InlineData("ApgArchitecten", "APG.exe|piet|81")>
    <InlineData("SpaWW_toolstripmenuitem", "spaww.exe|piet|0")>
    <InlineData("tsm_Cript", "logicrypt.exe||0")>
    <InlineData("Werkkostenregeling", "wkr.exe|piet|0")>
    <InlineData("tsmSpecLIV", "LIV.exe|piet|0")>
    <InlineData("tsmUpaVoorCentric", "upa.exe|piet|84")>
    <InlineData("tsmUpaVoorAGH", "upa.exe|piet|79")>
    <InlineData("tsmUpaVoorAZL", "upa.exe|piet|80")>
    <InlineData("tsmUPAvoorPGB", "UPA.EXE|piet|78")>
    <InlineData("tsmUpaVoorZorg", "UPA.EXE|piet|71")>
    <InlineData("tsmUpaVoorTkp", "upa.exe|piet|83")>
    <InlineData("tsmUpaVoorSAG", "upa.exe|piet|85")>
    <InlineData("tsmUpaVoorPMT", "upa.exe|piet|87")>
    <InlineData("tsmUpaCap", "upa.exe|piet|86")>
    <InlineData("tsmHerzienWab", "wabjaar.exe|piet|0")>
    <InlineData("CopiërenenTerugToolStripMenuItem", "LogiZip.exe|piet|5")>
    <InlineData("LooncodesToolStripMenuItem", "looncode.exe|piet|0")>
    <InlineData("GrootboekToolStripMenuItem", "grootboek.exe|piet|0")>
    <InlineData("SerieverwerkingToolStripMenuItem", "salberD.exe|piet|0")>
    <InlineData("WerkgeverToolStripMenuItem", "WgMut.exe|piet|0")>
    <InlineData("WerknemerToolStripMenuItem", "EmplMut.exe|piet|0")>
    <InlineData("WerkgeverToolStripMenuItem1", "WgMut.exe|piet|0")>
    <InlineData("WerknemerToolStripMenuItem1", "EmplMut.exe|piet|0")>
    <InlineData("btnBetalen", "betalen.exe|piet|0")>
    <InlineData("btnWkr", "spaww.exe|piet|0")>
    <InlineData("btnLA", "loonaangifte.exe|piet|0")>
    <InlineData("btnJournaal", "Journaal.exe|piet|0")>
    <InlineData("btnWg", "WgMut.exe|piet|0")>
    <InlineData("btnEmp", "EmplMut.exe|piet|0")>
    <InlineData("btnVerwijder", "slipkill.exe|piet|0")>
    <InlineData("btnLooncode", "looncode.exe|piet|0")>
    Public Sub Item_StartsItsProgramWithLoginAndMenuChoice(item As String, regel As String)
        ' The login given here is the first argument each program receives.
        NieuwePad("piet")
        Using menu = OpenMenu()
            Klik(menu, item)
            ' The program runs as a separate process, so the test waits up to 15 seconds for its
            ' log line.
            Assert.True(WachtOp(Function() Modules().Length > 0))
            ' Exactly one line: one click starts the program once.
            Assert.Equal({regel}, Modules())
        End Using
    End Sub

    ''' <summary>
    ''' Items and buttons are both covered: btnLA and LoonaangifteToolStripMenuItem check the same
    ''' module, each under a different answer, and so do the two UPA items.
    ''' </summary>
    <Theory>
    <InlineData("LoonaangifteToolStripMenuItem", "loonaangifte", "LogiSal Loonaangifte staat al open.", DialogResult.Cancel)>
    <InlineData("btnLA", "loonaangifte", "LogiSal Loonaangifte staat al open.", DialogResult.OK)>
    <InlineData("tsmUpaVoorCentric", "UPA", "LogiSal UPA staat al open.", DialogResult.OK)>
    <InlineData("tsmUpaVoorTkp", "UPA", "LogiSal UPA staat al open.", DialogResult.Cancel)>
    Public Sub ModuleMarkedOpen_WarnsAndStartsNothing(item As String, open As String, melding As String, antwoord As DialogResult)
        NieuwePad("piet")
        Using menu = OpenMenu()
            ' openmodu.fix is written after the menu is open, and its second line names the module
            ' that is marked open.
            File.WriteAllLines(Pad & "openmodu.fix", {"L", open})
            ' Whichever answer the warning box gets, OK or Cancel, nothing may start.
            Antwoorden.Enqueue(antwoord)
            Klik(menu, item)
            Assert.True(Bevat(melding))
            Pause(1.5)
            Assert.Empty(Modules())
        End Using
    End Sub

    <Fact>
    Public Sub Reorganiseren_MissingProgramIsReportedAndMenuUsableAgain()
        NieuwePad("piet")
        ' Without instell.exe the start fails, and the error message names the module, the form
        ' and the click handler.
        File.Delete(Pad & "instell.exe")
        Using menu = OpenMenu()
            ' The message box is answered by the Hulp timer inside its own modal loop, so the
            ' message is already in Berichten when Bevat runs.
            Klik(menu, "ReorganiserenToolStripMenuItem")
            Assert.True(Bevat("Module: LS_LogiSalStart - frm_HoofdMenu - ReorganiserenToolStripMenuItem_Click"))
            ' The menu must not be left disabled after the failed start.
            Assert.True(menu.Enabled)
        End Using
    End Sub

    ''' <summary>
    ''' These items only show a message. The licence-bound ones all refuse, because
    ''' SleutelValidatie.IsGeldig returns False for every key.
    ''' </summary>
    <Theory>
    <InlineData("ProformaToolStripMenuItem", "LogiSal Proforma|Ga naar Bereken.")>
    <InlineData("SpecificatieVanDeKostprijsToolStripMenuItem", "LogiSal Proforma|Een specificatie van de kostprijs")>
    <InlineData("PLOHorecaToolStripMenuItem", "Horeca|Horeca krijgt de loonaangifte")>
    <InlineData("ImporterenUrenToolStripMenuItem", "LogiSal|U kunt met LogiSal uren importeren")>
    <InlineData("BerekenenWijzigenBoekenToolStripMenuItem", "LogiSal|Er is geen geldige licentiesleutel.")>
    <InlineData("btnBereken", "LogiSal|Er is geen geldige licentiesleutel.")>
    <InlineData("PrintenSlipsToolStripMenuItem", "LogiSal|Er is geen geldige licentiesleutel.")>
    <InlineData("BtnPrintenSlips", "LogiSal|Er is geen geldige licentiesleutel.")>
    <InlineData("TsmiStp", "LogiSal|Er is geen geldige licentiesleutel.")>
    Public Sub Item_ShowsItsMessageAndStartsNothing(item As String, melding As String)
        NieuwePad("piet")
        Using menu = OpenMenu()
            Klik(menu, item)
            Assert.True(Bevat(melding))
            ' Only the menu is open: the message box has been answered and no other form was left
            ' behind.
            Assert.Equal({menu}, Application.OpenForms.Cast(Of Form))
            Pause(1)
            Assert.Empty(Modules())
        End Using
    End Sub

    ''' <summary>
    ''' After the guidance message, OK leads to one start of WgMut.exe and Cancel to none; gestart
    ''' is the expected number of starts.
    ''' </summary>
    <Theory>
    <InlineData("NieuweAdministratieInEenSectorMakenToolStripMenuItem", DialogResult.OK, 1)>
    <InlineData("NieuweAdministratieInEenSectorMakenToolStripMenuItem", DialogResult.Cancel, 0)>
    <InlineData("ExporterenJournaalNaarBoekhoudingToolStripMenuItem", DialogResult.OK, 1)>
    <InlineData("ExporterenJournaalNaarBoekhoudingToolStripMenuItem", DialogResult.Cancel, 0)>
    Public Sub Guidance_LeadsToWerkgeverOnOkOnly(item As String, antwoord As DialogResult, gestart As Integer)
        NieuwePad("piet")
        ' Queued before the click, for the guidance message box.
        Antwoorden.Enqueue(antwoord)
        Using menu = OpenMenu()
            Klik(menu, item)
            Assert.True(Bevat("U wordt doorgeschakeld naar WERKGEVER."))
            ' The result is not asserted: with Cancel the wait runs out after 2 seconds and the
            ' log stays empty.
            WachtOp(Function() Modules().Length > 0, 2)
            ' Enumerable.Repeat with gestart 0 gives an empty sequence, which matches an absent
            ' modules.log.
            Assert.Equal(Enumerable.Repeat("WgMut.exe|piet|0", gestart), Modules())
        End Using
    End Sub

    <Fact>
    Public Sub Help_KeysAndItemsReachTheHelpViewer()
        NieuwePad("piet")
        ' The two variables point the help viewer at a script in stubs and give it help.log in
        ' Pad, which the test reads back.
        Environment.SetEnvironmentVariable("MONO_HELP_VIEWER", Path.Combine(Root, "stubs", "help-viewer.sh"))
        Environment.SetEnvironmentVariable("HELP_LOG", Pad & "help.log")
        Using menu = OpenMenu()
            ' OnKeyDown is protected, so F1 and F2 are sent through reflection instead of real key
            ' presses.
            menu.GetType().GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(menu, {New KeyEventArgs(Keys.F1)})
            menu.GetType().GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(menu, {New KeyEventArgs(Keys.F2)})
            Klik(menu, "InformatieOverSectorenbranchesInLogiSalToolStripMenuItem")
            Klik(menu, "ImporterenWerknemerToolStripMenuItem")
            ' Four requests, one per key and one per item. They are written from outside the test,
            ' so the wait ends only once help.log holds all four lines.
            Assert.True(WachtOp(Function() File.Exists(Pad & "help.log") AndAlso File.ReadAllLines(Pad & "help.log").Length = 4))
            ' Compared after sorting, so the order in which entries were written does not matter;
            ' one address appears twice in the expected list.
            Assert.Equal({"https://support.example/kennisbank/branches", "https://support.payrollhelp.example/kennisbank/web-invoer-werknemer",
                          "https://support.renvofen.example/categorie/logisal", "https://support.renvofen.example/categorie/logisal"},
                         File.ReadAllLines(Pad & "help.log").OrderBy(Function(r) r))
        End Using
    End Sub

End Class
