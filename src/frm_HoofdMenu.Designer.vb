Partial Class frm_HoofdMenu
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        components = New ComponentModel.Container()
        Dim resources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(GetType(frm_HoofdMenu))
        mnu_HoofdMenu = New MenuStrip()
        BestandToolStripMenuItem = New ToolStripMenuItem()
        NieuwToolStripMenuItem = New ToolStripMenuItem()
        WerkgeverToolStripMenuItem = New ToolStripMenuItem()
        WerknemerToolStripMenuItem = New ToolStripMenuItem()
        OpenenToolStripMenuItem = New ToolStripMenuItem()
        GebruikersToolStripMenuItem = New ToolStripMenuItem()
        WerkgeverToolStripMenuItem1 = New ToolStripMenuItem()
        WerknemerToolStripMenuItem1 = New ToolStripMenuItem()
        LooncodesToolStripMenuItem = New ToolStripMenuItem()
        GrootboekToolStripMenuItem = New ToolStripMenuItem()
        GegevensLicentiehouderToolStripMenuItem = New ToolStripMenuItem()
        ToolStripSeparator1 = New ToolStripSeparator()
        EindeLogisalToolStripMenuItem = New ToolStripMenuItem()
        PeriodeblokToolStripMenuItem = New ToolStripMenuItem()
        BerekenenWijzigenBoekenToolStripMenuItem = New ToolStripMenuItem()
        SerieverwerkingToolStripMenuItem = New ToolStripMenuItem()
        PrintenSlipsToolStripMenuItem = New ToolStripMenuItem()
        BetalenToolStripMenuItem = New ToolStripMenuItem()
        SpaWW_toolstripmenuitem = New ToolStripMenuItem()
        LoonaangifteToolStripMenuItem = New ToolStripMenuItem()
        JounaalToolStripMenuItem = New ToolStripMenuItem()
        ToolStripSeparator2 = New ToolStripSeparator()
        ProformaToolStripMenuItem = New ToolStripMenuItem()
        SpecificatieVanDeKostprijsToolStripMenuItem = New ToolStripMenuItem()
        ToolStripSeparator3 = New ToolStripSeparator()
        CorrigerenWerkgeverspremiesEnToolStripMenuItem = New ToolStripMenuItem()
        WijzigenPeriodedatumInBoekingenToolStripMenuItem = New ToolStripMenuItem()
        ToolStripSeparator4 = New ToolStripSeparator()
        tsmBerichtenverkeerHelp = New ToolStripTextBox()
        LPGAPGToolStripMenuItem = New ToolStripMenuItem()
        LpgApgSchoonmaak = New ToolStripMenuItem()
        ApgArchitecten = New ToolStripMenuItem()
        tsmUpaVoorAGH = New ToolStripMenuItem()
        tsmUpaVoorAZL = New ToolStripMenuItem()
        tsmUpaCap = New ToolStripMenuItem()
        tsmUpaVoorCentric = New ToolStripMenuItem()
        tsmUpaVoorZorg = New ToolStripMenuItem()
        tsmUPAvoorPGB = New ToolStripMenuItem()
        tsmUpaVoorTkp = New ToolStripMenuItem()
        tsmUpaVoorSAG = New ToolStripMenuItem()
        tsmUpaVoorPMT = New ToolStripMenuItem()
        PLOHorecaToolStripMenuItem = New ToolStripMenuItem()
        ToolStripSeparator19 = New ToolStripSeparator()
        ToolStripTextBox1 = New ToolStripTextBox()
        AOOLPToolStripMenuItem = New ToolStripMenuItem()
        PLOUitzendStiPPToolStripMenuItem = New ToolStripMenuItem()
        TsmiStp = New ToolStripMenuItem()
        JaarblokToolStripMenuItem = New ToolStripMenuItem()
        LoonstaatTipToolStripMenuItem = New ToolStripMenuItem()
        OverzichtGrondslagenEnPremiesToolStripMenuItem = New ToolStripMenuItem()
        VerzamelloonstaatToolStripMenuItem = New ToolStripMenuItem()
        ToolStripSeparator8 = New ToolStripSeparator()
        tsmSpecLIV = New ToolStripMenuItem()
        tsmHerzienWab = New ToolStripMenuItem()
        AfdrachtverminderingNietLoongerelateerdToolStripMenuItem = New ToolStripMenuItem()
        EindheffingToolStripMenuItem = New ToolStripMenuItem()
        Werkkostenregeling = New ToolStripMenuItem()
        JaaropgavenWerknemersToolStripMenuItem = New ToolStripMenuItem()
        AutomatischeLoonsverhogingToolStripMenuItem = New ToolStripMenuItem()
        JaarovergangToolStripMenuItem = New ToolStripMenuItem()
        BelangrijkNieuwsToolStripMenuItem = New ToolStripMenuItem()
        ImporterenAdmnistratiesWgWnLogiSalVorigJaarToolStripMenuItem = New ToolStripMenuItem()
        LijstenToolStripMenuItem = New ToolStripMenuItem()
        ChecklistAlgemeenToolStripMenuItem = New ToolStripMenuItem()
        ChecklistBoekingenToolStripMenuItem = New ToolStripMenuItem()
        ChecklistLoonaangiftenToolStripMenuItem = New ToolStripMenuItem()
        ChecklistPensioenaangiftenToolStripMenuItem = New ToolStripMenuItem()
        ToolStripSeparator9 = New ToolStripSeparator()
        NotitiesToolStripMenuItem = New ToolStripMenuItem()
        MutatielijstBoekingenToolStripMenuItem = New ToolStripMenuItem()
        BoekingenPerLooncodeToolStripMenuItem = New ToolStripMenuItem()
        DiverseGegevensPerBoekingToolStripMenuItem = New ToolStripMenuItem()
        MutatielijstReserveringenToolStripMenuItem = New ToolStripMenuItem()
        ToolStripSeparator10 = New ToolStripSeparator()
        LijstWerknemersDiverseSorteringenToolStripMenuItem = New ToolStripMenuItem()
        SectorenToolStripMenuItem = New ToolStripMenuItem()
        SectorlijstToolStripMenuItem = New ToolStripMenuItem()
        FondsenlijstToolStripMenuItem = New ToolStripMenuItem()
        ControlelijstKoppelingenMetInhoudingenToolStripMenuItem = New ToolStripMenuItem()
        ToolStripSeparator11 = New ToolStripSeparator()
        FondsenDoorkoppelenNaarAlleInhoudingenToolStripMenuItem = New ToolStripMenuItem()
        ToolStripSeparator12 = New ToolStripSeparator()
        InformatieOverSectorenbranchesInLogiSalToolStripMenuItem = New ToolStripMenuItem()
        NieuweAdministratieInEenSectorMakenToolStripMenuItem = New ToolStripMenuItem()
        InstellingenToolStripMenuItem = New ToolStripMenuItem()
        SleutelLicentieLogiSalToolStripMenuItem = New ToolStripMenuItem()
        GegevensLicentiehouderToolStripMenuItem1 = New ToolStripMenuItem()
        ToolStripSeparator13 = New ToolStripSeparator()
        WachtwoordToolStripMenuItem = New ToolStripMenuItem()
        PrinterstandaardToolStripMenuItem = New ToolStripMenuItem()
        EmailInstellingenToolStripMenuItem = New ToolStripMenuItem()
        tmi_InstellenMatenKnoppen = New ToolStripMenuItem()
        LayoutSalarisspecificatieToolStripMenuItem = New ToolStripMenuItem()
        ToolStripSeparator14 = New ToolStripSeparator()
        MinimumlonenToolStripMenuItem = New ToolStripMenuItem()
        BeheerToolStripMenuItem = New ToolStripMenuItem()
        CopiërenenTerugToolStripMenuItem = New ToolStripMenuItem()
        tsm_Cript = New ToolStripMenuItem()
        ToolStripSeparator20 = New ToolStripSeparator()
        ReorganiserenToolStripMenuItem = New ToolStripMenuItem()
        tsmUpdateRecent = New ToolStripMenuItem()
        tsmUpdateTotaal = New ToolStripMenuItem()
        ToolStripSeparator16 = New ToolStripSeparator()
        HelpdeskVerbindingToolStripMenuItem = New ToolStripMenuItem()
        ToolStripSeparator17 = New ToolStripSeparator()
        VerwijderenSlipsToolStripMenuItem = New ToolStripMenuItem()
        VerwijderenWerkgeversEnofWerknemersToolStripMenuItem = New ToolStripMenuItem()
        ExportImportToolStripMenuItem = New ToolStripMenuItem()
        ExporterenJournaalNaarBoekhoudingToolStripMenuItem = New ToolStripMenuItem()
        ExporterenDienstverbandAOservicesToolStripMenuItem = New ToolStripMenuItem()
        ExporterenWerknemersNaarWordExcelAsciiToolStripMenuItem = New ToolStripMenuItem()
        ToolStripSeparator18 = New ToolStripSeparator()
        ImporterenAdministratiesWgWnVorigToolStripMenuItem = New ToolStripMenuItem()
        ImporterenAdministratiesAnderPakettViaLoonaangifteToolStripMenuItem = New ToolStripMenuItem()
        ImporterenUrenToolStripMenuItem = New ToolStripMenuItem()
        ImporterenWerknemerToolStripMenuItem = New ToolStripMenuItem()
        InfoToolStripMenuItem = New ToolStripMenuItem()
        tsmLogiSalBestellen = New ToolStripMenuItem()
        LeesMijToolStripMenuItem = New ToolStripMenuItem()
        VersieEnInformatieToolStripMenuItem = New ToolStripMenuItem()
        LeveringsvoorwaardenToolStripMenuItem = New ToolStripMenuItem()
        ToolStripSeparator5 = New ToolStripSeparator()
        LogiSalOpHetWebToolStripMenuItem = New ToolStripMenuItem()
        tsmLogiPoort = New ToolStripMenuItem()
        ToolStripSeparator6 = New ToolStripSeparator()
        LaatsteNieuwsOpLogisalnlToolStripMenuItem = New ToolStripMenuItem()
        ToolStripSeparator7 = New ToolStripSeparator()
        LaatsteVersieHelpOpHetInternetToolStripMenuItem = New ToolStripMenuItem()
        fbd_FindFolder = New FolderBrowserDialog()
        sfd_FindBapi = New SaveFileDialog()
        StatusStrip1 = New StatusStrip()
        ToolStripStatusLabel1 = New ToolStripStatusLabel()
        myTooltip = New ToolTip(components)
        btnHelp = New Button()
        btnVerwijder = New Button()
        btnLooncode = New Button()
        btnJournaal = New Button()
        btnLA = New Button()
        btnWkr = New Button()
        btnBetalen = New Button()
        BtnPrintenSlips = New Button()
        btnBereken = New Button()
        btnExit = New Button()
        btnEmp = New Button()
        btnWg = New Button()
        mnu_HoofdMenu.SuspendLayout()
        StatusStrip1.SuspendLayout()
        SuspendLayout()
        ' 
        ' mnu_HoofdMenu
        ' 
        mnu_HoofdMenu.Items.AddRange(New ToolStripItem() {BestandToolStripMenuItem, PeriodeblokToolStripMenuItem, JaarblokToolStripMenuItem, LijstenToolStripMenuItem, SectorenToolStripMenuItem, InstellingenToolStripMenuItem, BeheerToolStripMenuItem, ExportImportToolStripMenuItem, InfoToolStripMenuItem})
        mnu_HoofdMenu.LayoutStyle = ToolStripLayoutStyle.Flow
        mnu_HoofdMenu.Location = New Point(0, 0)
        mnu_HoofdMenu.Name = "mnu_HoofdMenu"
        mnu_HoofdMenu.Size = New Size(1215, 23)
        mnu_HoofdMenu.TabIndex = 0
        mnu_HoofdMenu.Text = "MenuStrip1"
        ' 
        ' BestandToolStripMenuItem
        ' 
        BestandToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {NieuwToolStripMenuItem, OpenenToolStripMenuItem, ToolStripSeparator1, EindeLogisalToolStripMenuItem})
        BestandToolStripMenuItem.Name = "BestandToolStripMenuItem"
        BestandToolStripMenuItem.Size = New Size(61, 19)
        BestandToolStripMenuItem.Text = "&Bestand"
        ' 
        ' NieuwToolStripMenuItem
        ' 
        NieuwToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {WerkgeverToolStripMenuItem, WerknemerToolStripMenuItem})
        NieuwToolStripMenuItem.Name = "NieuwToolStripMenuItem"
        NieuwToolStripMenuItem.Size = New Size(185, 22)
        NieuwToolStripMenuItem.Text = "Nieuw"
        ' 
        ' WerkgeverToolStripMenuItem
        ' 
        WerkgeverToolStripMenuItem.Name = "WerkgeverToolStripMenuItem"
        WerkgeverToolStripMenuItem.Size = New Size(135, 22)
        WerkgeverToolStripMenuItem.Text = "Werkgever"
        ' 
        ' WerknemerToolStripMenuItem
        ' 
        WerknemerToolStripMenuItem.Name = "WerknemerToolStripMenuItem"
        WerknemerToolStripMenuItem.Size = New Size(135, 22)
        WerknemerToolStripMenuItem.Text = "Werknemer"
        ' 
        ' OpenenToolStripMenuItem
        ' 
        OpenenToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {GebruikersToolStripMenuItem, WerkgeverToolStripMenuItem1, WerknemerToolStripMenuItem1, LooncodesToolStripMenuItem, GrootboekToolStripMenuItem, GegevensLicentiehouderToolStripMenuItem})
        OpenenToolStripMenuItem.Name = "OpenenToolStripMenuItem"
        OpenenToolStripMenuItem.Size = New Size(185, 22)
        OpenenToolStripMenuItem.Text = "Openen"
        ' 
        ' GebruikersToolStripMenuItem
        ' 
        GebruikersToolStripMenuItem.Name = "GebruikersToolStripMenuItem"
        GebruikersToolStripMenuItem.Size = New Size(204, 22)
        GebruikersToolStripMenuItem.Text = "Gebruikers (Users)"
        ' 
        ' WerkgeverToolStripMenuItem1
        ' 
        WerkgeverToolStripMenuItem1.Name = "WerkgeverToolStripMenuItem1"
        WerkgeverToolStripMenuItem1.ShortcutKeys = CType((Keys.Control Or Keys.G), Keys)
        WerkgeverToolStripMenuItem1.Size = New Size(204, 22)
        WerkgeverToolStripMenuItem1.Text = "Werkgever"
        ' 
        ' WerknemerToolStripMenuItem1
        ' 
        WerknemerToolStripMenuItem1.Name = "WerknemerToolStripMenuItem1"
        WerknemerToolStripMenuItem1.ShortcutKeys = CType((Keys.Control Or Keys.W), Keys)
        WerknemerToolStripMenuItem1.Size = New Size(204, 22)
        WerknemerToolStripMenuItem1.Text = "Werknemer"
        ' 
        ' LooncodesToolStripMenuItem
        ' 
        LooncodesToolStripMenuItem.Name = "LooncodesToolStripMenuItem"
        LooncodesToolStripMenuItem.ShortcutKeys = CType((Keys.Control Or Keys.O), Keys)
        LooncodesToolStripMenuItem.Size = New Size(204, 22)
        LooncodesToolStripMenuItem.Text = "Looncodes"
        ' 
        ' GrootboekToolStripMenuItem
        ' 
        GrootboekToolStripMenuItem.Name = "GrootboekToolStripMenuItem"
        GrootboekToolStripMenuItem.ShortcutKeys = CType((Keys.Control Or Keys.Q), Keys)
        GrootboekToolStripMenuItem.Size = New Size(204, 22)
        GrootboekToolStripMenuItem.Text = "Grootboek"
        ' 
        ' GegevensLicentiehouderToolStripMenuItem
        ' 
        GegevensLicentiehouderToolStripMenuItem.Name = "GegevensLicentiehouderToolStripMenuItem"
        GegevensLicentiehouderToolStripMenuItem.Size = New Size(204, 22)
        GegevensLicentiehouderToolStripMenuItem.Text = "Gegevens licentiehouder"
        ' 
        ' ToolStripSeparator1
        ' 
        ToolStripSeparator1.Name = "ToolStripSeparator1"
        ToolStripSeparator1.Size = New Size(182, 6)
        ' 
        ' EindeLogisalToolStripMenuItem
        ' 
        EindeLogisalToolStripMenuItem.Name = "EindeLogisalToolStripMenuItem"
        EindeLogisalToolStripMenuItem.ShortcutKeys = CType((Keys.Control Or Keys.X), Keys)
        EindeLogisalToolStripMenuItem.Size = New Size(185, 22)
        EindeLogisalToolStripMenuItem.Text = "Einde LogiSal"
        ' 
        ' PeriodeblokToolStripMenuItem
        ' 
        PeriodeblokToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {BerekenenWijzigenBoekenToolStripMenuItem, SerieverwerkingToolStripMenuItem, PrintenSlipsToolStripMenuItem, BetalenToolStripMenuItem, SpaWW_toolstripmenuitem, LoonaangifteToolStripMenuItem, JounaalToolStripMenuItem, ToolStripSeparator2, ProformaToolStripMenuItem, SpecificatieVanDeKostprijsToolStripMenuItem, ToolStripSeparator3, CorrigerenWerkgeverspremiesEnToolStripMenuItem, WijzigenPeriodedatumInBoekingenToolStripMenuItem, ToolStripSeparator4, tsmBerichtenverkeerHelp, LPGAPGToolStripMenuItem, LpgApgSchoonmaak, ApgArchitecten, tsmUpaVoorAGH, tsmUpaVoorAZL, tsmUpaCap, tsmUpaVoorCentric, tsmUpaVoorZorg, tsmUPAvoorPGB, tsmUpaVoorTkp, tsmUpaVoorSAG, tsmUpaVoorPMT, PLOHorecaToolStripMenuItem, ToolStripSeparator19, ToolStripTextBox1, AOOLPToolStripMenuItem, PLOUitzendStiPPToolStripMenuItem, TsmiStp})
        PeriodeblokToolStripMenuItem.Name = "PeriodeblokToolStripMenuItem"
        PeriodeblokToolStripMenuItem.Size = New Size(82, 19)
        PeriodeblokToolStripMenuItem.Text = "&Periodeblok"
        ' 
        ' BerekenenWijzigenBoekenToolStripMenuItem
        ' 
        BerekenenWijzigenBoekenToolStripMenuItem.Name = "BerekenenWijzigenBoekenToolStripMenuItem"
        BerekenenWijzigenBoekenToolStripMenuItem.ShortcutKeys = CType((Keys.Control Or Keys.B), Keys)
        BerekenenWijzigenBoekenToolStripMenuItem.Size = New Size(460, 22)
        BerekenenWijzigenBoekenToolStripMenuItem.Text = "Berekenen - Wijzigen - Boeken"
        ' 
        ' SerieverwerkingToolStripMenuItem
        ' 
        SerieverwerkingToolStripMenuItem.Name = "SerieverwerkingToolStripMenuItem"
        SerieverwerkingToolStripMenuItem.Size = New Size(460, 22)
        SerieverwerkingToolStripMenuItem.Text = "Serieverwerking"
        ' 
        ' PrintenSlipsToolStripMenuItem
        ' 
        PrintenSlipsToolStripMenuItem.Name = "PrintenSlipsToolStripMenuItem"
        PrintenSlipsToolStripMenuItem.ShortcutKeys = CType((Keys.Control Or Keys.P), Keys)
        PrintenSlipsToolStripMenuItem.Size = New Size(460, 22)
        PrintenSlipsToolStripMenuItem.Text = "Printen slips"
        ' 
        ' BetalenToolStripMenuItem
        ' 
        BetalenToolStripMenuItem.Name = "BetalenToolStripMenuItem"
        BetalenToolStripMenuItem.ShortcutKeys = CType((Keys.Control Or Keys.E), Keys)
        BetalenToolStripMenuItem.Size = New Size(460, 22)
        BetalenToolStripMenuItem.Text = "Betalen"
        ' 
        ' SpaWW_toolstripmenuitem
        ' 
        SpaWW_toolstripmenuitem.Name = "SpaWW_toolstripmenuitem"
        SpaWW_toolstripmenuitem.ShowShortcutKeys = False
        SpaWW_toolstripmenuitem.Size = New Size(460, 22)
        SpaWW_toolstripmenuitem.Text = "PAWW"
        ' 
        ' LoonaangifteToolStripMenuItem
        ' 
        LoonaangifteToolStripMenuItem.Name = "LoonaangifteToolStripMenuItem"
        LoonaangifteToolStripMenuItem.ShortcutKeys = CType((Keys.Control Or Keys.L), Keys)
        LoonaangifteToolStripMenuItem.Size = New Size(460, 22)
        LoonaangifteToolStripMenuItem.Text = "Loonaangifte"
        ' 
        ' JounaalToolStripMenuItem
        ' 
        JounaalToolStripMenuItem.Name = "JounaalToolStripMenuItem"
        JounaalToolStripMenuItem.ShortcutKeys = CType((Keys.Control Or Keys.J), Keys)
        JounaalToolStripMenuItem.Size = New Size(460, 22)
        JounaalToolStripMenuItem.Text = "Journaal"
        ' 
        ' ToolStripSeparator2
        ' 
        ToolStripSeparator2.Name = "ToolStripSeparator2"
        ToolStripSeparator2.Size = New Size(457, 6)
        ' 
        ' ProformaToolStripMenuItem
        ' 
        ProformaToolStripMenuItem.Name = "ProformaToolStripMenuItem"
        ProformaToolStripMenuItem.Size = New Size(460, 22)
        ProformaToolStripMenuItem.Text = "Proforma"
        ' 
        ' SpecificatieVanDeKostprijsToolStripMenuItem
        ' 
        SpecificatieVanDeKostprijsToolStripMenuItem.Name = "SpecificatieVanDeKostprijsToolStripMenuItem"
        SpecificatieVanDeKostprijsToolStripMenuItem.Size = New Size(460, 22)
        SpecificatieVanDeKostprijsToolStripMenuItem.Text = "Specificatie van de kostprijs"
        ' 
        ' ToolStripSeparator3
        ' 
        ToolStripSeparator3.Name = "ToolStripSeparator3"
        ToolStripSeparator3.Size = New Size(457, 6)
        ' 
        ' CorrigerenWerkgeverspremiesEnToolStripMenuItem
        ' 
        CorrigerenWerkgeverspremiesEnToolStripMenuItem.Name = "CorrigerenWerkgeverspremiesEnToolStripMenuItem"
        CorrigerenWerkgeverspremiesEnToolStripMenuItem.Size = New Size(460, 22)
        CorrigerenWerkgeverspremiesEnToolStripMenuItem.Text = "Corrigeren werkgeverspremies en reserveringen in boekingen"
        ' 
        ' WijzigenPeriodedatumInBoekingenToolStripMenuItem
        ' 
        WijzigenPeriodedatumInBoekingenToolStripMenuItem.Name = "WijzigenPeriodedatumInBoekingenToolStripMenuItem"
        WijzigenPeriodedatumInBoekingenToolStripMenuItem.Size = New Size(460, 22)
        WijzigenPeriodedatumInBoekingenToolStripMenuItem.Text = "Wijzigen periodedatum in boekingen"
        ' 
        ' ToolStripSeparator4
        ' 
        ToolStripSeparator4.Name = "ToolStripSeparator4"
        ToolStripSeparator4.Size = New Size(457, 6)
        ' 
        ' tsmBerichtenverkeerHelp
        ' 
        tsmBerichtenverkeerHelp.Font = New Font("Tahoma", 8.25F, FontStyle.Bold)
        tsmBerichtenverkeerHelp.Name = "tsmBerichtenverkeerHelp"
        tsmBerichtenverkeerHelp.Size = New Size(300, 21)
        tsmBerichtenverkeerHelp.Text = "Berichtenverkeer Pensioen (Klik voor HELP)"
        ' 
        ' LPGAPGToolStripMenuItem
        ' 
        LPGAPGToolStripMenuItem.Name = "LPGAPGToolStripMenuItem"
        LPGAPGToolStripMenuItem.ShortcutKeys = CType((Keys.Control Or Keys.A), Keys)
        LPGAPGToolStripMenuItem.Size = New Size(460, 22)
        LPGAPGToolStripMenuItem.Text = "APG Bouw en Afbouw"
        ' 
        ' LpgApgSchoonmaak
        ' 
        LpgApgSchoonmaak.Name = "LpgApgSchoonmaak"
        LpgApgSchoonmaak.Size = New Size(460, 22)
        LpgApgSchoonmaak.Text = "APG Schoonmaak"
        ' 
        ' ApgArchitecten
        ' 
        ApgArchitecten.Name = "ApgArchitecten"
        ApgArchitecten.Size = New Size(460, 22)
        ApgArchitecten.Text = "APG Architecten"
        ' 
        ' tsmUpaVoorAGH
        ' 
        tsmUpaVoorAGH.Name = "tsmUpaVoorAGH"
        tsmUpaVoorAGH.Size = New Size(460, 22)
        tsmUpaVoorAGH.Text = "UPA voor Appel (voorheen AGH)"
        ' 
        ' tsmUpaVoorAZL
        ' 
        tsmUpaVoorAZL.Name = "tsmUpaVoorAZL"
        tsmUpaVoorAZL.Size = New Size(460, 22)
        tsmUpaVoorAZL.Text = "UPA voor AZL"
        ' 
        ' tsmUpaCap
        ' 
        tsmUpaCap.Name = "tsmUpaCap"
        tsmUpaCap.Size = New Size(460, 22)
        tsmUpaCap.Text = "UPA voor Capgemini (detailhandel)"
        ' 
        ' tsmUpaVoorCentric
        ' 
        tsmUpaVoorCentric.Name = "tsmUpaVoorCentric"
        tsmUpaVoorCentric.Size = New Size(460, 22)
        tsmUpaVoorCentric.Text = "UPA voor Centric"
        ' 
        ' tsmUpaVoorZorg
        ' 
        tsmUpaVoorZorg.Name = "tsmUpaVoorZorg"
        tsmUpaVoorZorg.ShortcutKeys = CType((Keys.Control Or Keys.Z), Keys)
        tsmUpaVoorZorg.Size = New Size(460, 22)
        tsmUpaVoorZorg.Text = "UPA voor PFZW"
        ' 
        ' tsmUPAvoorPGB
        ' 
        tsmUPAvoorPGB.Name = "tsmUPAvoorPGB"
        tsmUPAvoorPGB.Size = New Size(460, 22)
        tsmUPAvoorPGB.Text = "UPA voor PGB"
        ' 
        ' tsmUpaVoorTkp
        ' 
        tsmUpaVoorTkp.Name = "tsmUpaVoorTkp"
        tsmUpaVoorTkp.ShortcutKeys = CType((Keys.Control Or Keys.T), Keys)
        tsmUpaVoorTkp.Size = New Size(460, 22)
        tsmUpaVoorTkp.Text = "UPA voor TKP"
        ' 
        ' tsmUpaVoorSAG
        ' 
        tsmUpaVoorSAG.Name = "tsmUpaVoorSAG"
        tsmUpaVoorSAG.Size = New Size(460, 22)
        tsmUpaVoorSAG.Text = "UPA voor SAG (Schilders)"
        ' 
        ' tsmUpaVoorPMT
        ' 
        tsmUpaVoorPMT.Name = "tsmUpaVoorPMT"
        tsmUpaVoorPMT.Size = New Size(460, 22)
        tsmUpaVoorPMT.Text = "UPA voor PMT (Metaal & techniek)"
        ' 
        ' PLOHorecaToolStripMenuItem
        ' 
        PLOHorecaToolStripMenuItem.Name = "PLOHorecaToolStripMenuItem"
        PLOHorecaToolStripMenuItem.Size = New Size(460, 22)
        PLOHorecaToolStripMenuItem.Text = "Horeca (kopie van loonaangifte)"
        ' 
        ' ToolStripSeparator19
        ' 
        ToolStripSeparator19.Name = "ToolStripSeparator19"
        ToolStripSeparator19.Size = New Size(457, 6)
        ' 
        ' ToolStripTextBox1
        ' 
        ToolStripTextBox1.Font = New Font("Tahoma", 8.25F, FontStyle.Bold)
        ToolStripTextBox1.Name = "ToolStripTextBox1"
        ToolStripTextBox1.Size = New Size(400, 21)
        ToolStripTextBox1.Text = "Onderstaande berichten zijn qua formaat ongeschikt voor LogiPoort"
        ' 
        ' AOOLPToolStripMenuItem
        ' 
        AOOLPToolStripMenuItem.Name = "AOOLPToolStripMenuItem"
        AOOLPToolStripMenuItem.Size = New Size(460, 22)
        AOOLPToolStripMenuItem.Text = "PLO Schilders"
        ' 
        ' PLOUitzendStiPPToolStripMenuItem
        ' 
        PLOUitzendStiPPToolStripMenuItem.Name = "PLOUitzendStiPPToolStripMenuItem"
        PLOUitzendStiPPToolStripMenuItem.Size = New Size(460, 22)
        PLOUitzendStiPPToolStripMenuItem.Text = "PLO Uitzend StiPP"
        ' 
        ' TsmiStp
        ' 
        TsmiStp.Name = "TsmiStp"
        TsmiStp.Size = New Size(460, 22)
        TsmiStp.Text = "STP (Brand New Day)"
        TsmiStp.Visible = False
        ' 
        ' JaarblokToolStripMenuItem
        ' 
        JaarblokToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {LoonstaatTipToolStripMenuItem, OverzichtGrondslagenEnPremiesToolStripMenuItem, VerzamelloonstaatToolStripMenuItem, ToolStripSeparator8, tsmSpecLIV, tsmHerzienWab, AfdrachtverminderingNietLoongerelateerdToolStripMenuItem, EindheffingToolStripMenuItem, Werkkostenregeling, JaaropgavenWerknemersToolStripMenuItem, AutomatischeLoonsverhogingToolStripMenuItem, JaarovergangToolStripMenuItem})
        JaarblokToolStripMenuItem.Name = "JaarblokToolStripMenuItem"
        JaarblokToolStripMenuItem.Size = New Size(62, 19)
        JaarblokToolStripMenuItem.Text = "&Jaarblok"
        ' 
        ' LoonstaatTipToolStripMenuItem
        ' 
        LoonstaatTipToolStripMenuItem.Name = "LoonstaatTipToolStripMenuItem"
        LoonstaatTipToolStripMenuItem.Size = New Size(308, 22)
        LoonstaatTipToolStripMenuItem.Text = "Loonstaat"
        ' 
        ' OverzichtGrondslagenEnPremiesToolStripMenuItem
        ' 
        OverzichtGrondslagenEnPremiesToolStripMenuItem.Name = "OverzichtGrondslagenEnPremiesToolStripMenuItem"
        OverzichtGrondslagenEnPremiesToolStripMenuItem.Size = New Size(308, 22)
        OverzichtGrondslagenEnPremiesToolStripMenuItem.Text = "Overzicht grondslagen en premies"
        ' 
        ' VerzamelloonstaatToolStripMenuItem
        ' 
        VerzamelloonstaatToolStripMenuItem.Name = "VerzamelloonstaatToolStripMenuItem"
        VerzamelloonstaatToolStripMenuItem.Size = New Size(308, 22)
        VerzamelloonstaatToolStripMenuItem.Text = "Verzamelloonstaat"
        ' 
        ' ToolStripSeparator8
        ' 
        ToolStripSeparator8.Name = "ToolStripSeparator8"
        ToolStripSeparator8.Size = New Size(305, 6)
        ' 
        ' tsmSpecLIV
        ' 
        tsmSpecLIV.Name = "tsmSpecLIV"
        tsmSpecLIV.Size = New Size(308, 22)
        tsmSpecLIV.Text = "Specificatie LKV LIV en Jeugd LIV"
        ' 
        ' tsmHerzienWab
        ' 
        tsmHerzienWab.Name = "tsmHerzienWab"
        tsmHerzienWab.Size = New Size(308, 22)
        tsmHerzienWab.Text = "30% herzieningstoets WAB"
        ' 
        ' AfdrachtverminderingNietLoongerelateerdToolStripMenuItem
        ' 
        AfdrachtverminderingNietLoongerelateerdToolStripMenuItem.Name = "AfdrachtverminderingNietLoongerelateerdToolStripMenuItem"
        AfdrachtverminderingNietLoongerelateerdToolStripMenuItem.Size = New Size(308, 22)
        AfdrachtverminderingNietLoongerelateerdToolStripMenuItem.Text = "Afdrachtvermindering (niet loongerelateerd)"
        ' 
        ' EindheffingToolStripMenuItem
        ' 
        EindheffingToolStripMenuItem.Name = "EindheffingToolStripMenuItem"
        EindheffingToolStripMenuItem.Size = New Size(308, 22)
        EindheffingToolStripMenuItem.Text = "Eindheffing"
        ' 
        ' Werkkostenregeling
        ' 
        Werkkostenregeling.Name = "Werkkostenregeling"
        Werkkostenregeling.Size = New Size(308, 22)
        Werkkostenregeling.Text = "Werkkostenregeling"
        ' 
        ' JaaropgavenWerknemersToolStripMenuItem
        ' 
        JaaropgavenWerknemersToolStripMenuItem.Name = "JaaropgavenWerknemersToolStripMenuItem"
        JaaropgavenWerknemersToolStripMenuItem.Size = New Size(308, 22)
        JaaropgavenWerknemersToolStripMenuItem.Text = "Jaaropgaven werknemers"
        ' 
        ' AutomatischeLoonsverhogingToolStripMenuItem
        ' 
        AutomatischeLoonsverhogingToolStripMenuItem.Name = "AutomatischeLoonsverhogingToolStripMenuItem"
        AutomatischeLoonsverhogingToolStripMenuItem.Size = New Size(308, 22)
        AutomatischeLoonsverhogingToolStripMenuItem.Text = "Loonsverhoging"
        ' 
        ' JaarovergangToolStripMenuItem
        ' 
        JaarovergangToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {BelangrijkNieuwsToolStripMenuItem, ImporterenAdmnistratiesWgWnLogiSalVorigJaarToolStripMenuItem})
        JaarovergangToolStripMenuItem.Name = "JaarovergangToolStripMenuItem"
        JaarovergangToolStripMenuItem.Size = New Size(308, 22)
        JaarovergangToolStripMenuItem.Text = "Jaarovergang"
        ' 
        ' BelangrijkNieuwsToolStripMenuItem
        ' 
        BelangrijkNieuwsToolStripMenuItem.Name = "BelangrijkNieuwsToolStripMenuItem"
        BelangrijkNieuwsToolStripMenuItem.Size = New Size(355, 22)
        BelangrijkNieuwsToolStripMenuItem.Text = "Belangrijk nieuws!"
        ' 
        ' ImporterenAdmnistratiesWgWnLogiSalVorigJaarToolStripMenuItem
        ' 
        ImporterenAdmnistratiesWgWnLogiSalVorigJaarToolStripMenuItem.Name = "ImporterenAdmnistratiesWgWnLogiSalVorigJaarToolStripMenuItem"
        ImporterenAdmnistratiesWgWnLogiSalVorigJaarToolStripMenuItem.Size = New Size(355, 22)
        ImporterenAdmnistratiesWgWnLogiSalVorigJaarToolStripMenuItem.Text = "Importeren administraties (Wg/Wn) LogiSal vorig jaar"
        ' 
        ' LijstenToolStripMenuItem
        ' 
        LijstenToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {ChecklistAlgemeenToolStripMenuItem, ChecklistBoekingenToolStripMenuItem, ChecklistLoonaangiftenToolStripMenuItem, ChecklistPensioenaangiftenToolStripMenuItem, ToolStripSeparator9, NotitiesToolStripMenuItem, MutatielijstBoekingenToolStripMenuItem, BoekingenPerLooncodeToolStripMenuItem, DiverseGegevensPerBoekingToolStripMenuItem, MutatielijstReserveringenToolStripMenuItem, ToolStripSeparator10, LijstWerknemersDiverseSorteringenToolStripMenuItem})
        LijstenToolStripMenuItem.Name = "LijstenToolStripMenuItem"
        LijstenToolStripMenuItem.Size = New Size(53, 19)
        LijstenToolStripMenuItem.Text = "&Lijsten"
        ' 
        ' ChecklistAlgemeenToolStripMenuItem
        ' 
        ChecklistAlgemeenToolStripMenuItem.Name = "ChecklistAlgemeenToolStripMenuItem"
        ChecklistAlgemeenToolStripMenuItem.Size = New Size(265, 22)
        ChecklistAlgemeenToolStripMenuItem.Text = "Checklist algemeen"
        ' 
        ' ChecklistBoekingenToolStripMenuItem
        ' 
        ChecklistBoekingenToolStripMenuItem.Name = "ChecklistBoekingenToolStripMenuItem"
        ChecklistBoekingenToolStripMenuItem.ShortcutKeys = CType((Keys.Control Or Keys.C), Keys)
        ChecklistBoekingenToolStripMenuItem.Size = New Size(265, 22)
        ChecklistBoekingenToolStripMenuItem.Text = "Checklist boekingen"
        ' 
        ' ChecklistLoonaangiftenToolStripMenuItem
        ' 
        ChecklistLoonaangiftenToolStripMenuItem.Name = "ChecklistLoonaangiftenToolStripMenuItem"
        ChecklistLoonaangiftenToolStripMenuItem.Size = New Size(265, 22)
        ChecklistLoonaangiftenToolStripMenuItem.Text = "Checklist loonaangiften"
        ' 
        ' ChecklistPensioenaangiftenToolStripMenuItem
        ' 
        ChecklistPensioenaangiftenToolStripMenuItem.Name = "ChecklistPensioenaangiftenToolStripMenuItem"
        ChecklistPensioenaangiftenToolStripMenuItem.Size = New Size(265, 22)
        ChecklistPensioenaangiftenToolStripMenuItem.Text = "Checklist pensioenaangiften"
        ' 
        ' ToolStripSeparator9
        ' 
        ToolStripSeparator9.Name = "ToolStripSeparator9"
        ToolStripSeparator9.Size = New Size(262, 6)
        ' 
        ' NotitiesToolStripMenuItem
        ' 
        NotitiesToolStripMenuItem.Name = "NotitiesToolStripMenuItem"
        NotitiesToolStripMenuItem.Size = New Size(265, 22)
        NotitiesToolStripMenuItem.Text = "Notities"
        ' 
        ' MutatielijstBoekingenToolStripMenuItem
        ' 
        MutatielijstBoekingenToolStripMenuItem.Name = "MutatielijstBoekingenToolStripMenuItem"
        MutatielijstBoekingenToolStripMenuItem.Size = New Size(265, 22)
        MutatielijstBoekingenToolStripMenuItem.Text = "Mutatielijst boekingen"
        ' 
        ' BoekingenPerLooncodeToolStripMenuItem
        ' 
        BoekingenPerLooncodeToolStripMenuItem.Name = "BoekingenPerLooncodeToolStripMenuItem"
        BoekingenPerLooncodeToolStripMenuItem.Size = New Size(265, 22)
        BoekingenPerLooncodeToolStripMenuItem.Text = "Boekingen per looncode"
        ' 
        ' DiverseGegevensPerBoekingToolStripMenuItem
        ' 
        DiverseGegevensPerBoekingToolStripMenuItem.Name = "DiverseGegevensPerBoekingToolStripMenuItem"
        DiverseGegevensPerBoekingToolStripMenuItem.Size = New Size(265, 22)
        DiverseGegevensPerBoekingToolStripMenuItem.Text = "Diverse gegevens per boeking"
        ' 
        ' MutatielijstReserveringenToolStripMenuItem
        ' 
        MutatielijstReserveringenToolStripMenuItem.Name = "MutatielijstReserveringenToolStripMenuItem"
        MutatielijstReserveringenToolStripMenuItem.Size = New Size(265, 22)
        MutatielijstReserveringenToolStripMenuItem.Text = "Mutatielijst reserveringen"
        ' 
        ' ToolStripSeparator10
        ' 
        ToolStripSeparator10.Name = "ToolStripSeparator10"
        ToolStripSeparator10.Size = New Size(262, 6)
        ' 
        ' LijstWerknemersDiverseSorteringenToolStripMenuItem
        ' 
        LijstWerknemersDiverseSorteringenToolStripMenuItem.Name = "LijstWerknemersDiverseSorteringenToolStripMenuItem"
        LijstWerknemersDiverseSorteringenToolStripMenuItem.Size = New Size(265, 22)
        LijstWerknemersDiverseSorteringenToolStripMenuItem.Text = "Lijst werknemers diverse sorteringen"
        ' 
        ' SectorenToolStripMenuItem
        ' 
        SectorenToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {SectorlijstToolStripMenuItem, FondsenlijstToolStripMenuItem, ControlelijstKoppelingenMetInhoudingenToolStripMenuItem, ToolStripSeparator11, FondsenDoorkoppelenNaarAlleInhoudingenToolStripMenuItem, ToolStripSeparator12, InformatieOverSectorenbranchesInLogiSalToolStripMenuItem, NieuweAdministratieInEenSectorMakenToolStripMenuItem})
        SectorenToolStripMenuItem.Name = "SectorenToolStripMenuItem"
        SectorenToolStripMenuItem.Size = New Size(65, 19)
        SectorenToolStripMenuItem.Text = "&Sectoren"
        ' 
        ' SectorlijstToolStripMenuItem
        ' 
        SectorlijstToolStripMenuItem.Name = "SectorlijstToolStripMenuItem"
        SectorlijstToolStripMenuItem.Size = New Size(419, 22)
        SectorlijstToolStripMenuItem.Text = "Sectoren en WHK premies"
        ' 
        ' FondsenlijstToolStripMenuItem
        ' 
        FondsenlijstToolStripMenuItem.Name = "FondsenlijstToolStripMenuItem"
        FondsenlijstToolStripMenuItem.Size = New Size(419, 22)
        FondsenlijstToolStripMenuItem.Text = "Fondsenlijst"
        ' 
        ' ControlelijstKoppelingenMetInhoudingenToolStripMenuItem
        ' 
        ControlelijstKoppelingenMetInhoudingenToolStripMenuItem.Name = "ControlelijstKoppelingenMetInhoudingenToolStripMenuItem"
        ControlelijstKoppelingenMetInhoudingenToolStripMenuItem.Size = New Size(419, 22)
        ControlelijstKoppelingenMetInhoudingenToolStripMenuItem.Text = "Controlelijst koppelingen inhoudingen met fondsen"
        ' 
        ' ToolStripSeparator11
        ' 
        ToolStripSeparator11.Name = "ToolStripSeparator11"
        ToolStripSeparator11.Size = New Size(416, 6)
        ' 
        ' FondsenDoorkoppelenNaarAlleInhoudingenToolStripMenuItem
        ' 
        FondsenDoorkoppelenNaarAlleInhoudingenToolStripMenuItem.Name = "FondsenDoorkoppelenNaarAlleInhoudingenToolStripMenuItem"
        FondsenDoorkoppelenNaarAlleInhoudingenToolStripMenuItem.Size = New Size(419, 22)
        FondsenDoorkoppelenNaarAlleInhoudingenToolStripMenuItem.Text = "Fondsen doorkoppelen naar alle inhoudingen van alle werkgevers"
        ' 
        ' ToolStripSeparator12
        ' 
        ToolStripSeparator12.Name = "ToolStripSeparator12"
        ToolStripSeparator12.Size = New Size(416, 6)
        ' 
        ' InformatieOverSectorenbranchesInLogiSalToolStripMenuItem
        ' 
        InformatieOverSectorenbranchesInLogiSalToolStripMenuItem.Name = "InformatieOverSectorenbranchesInLogiSalToolStripMenuItem"
        InformatieOverSectorenbranchesInLogiSalToolStripMenuItem.Size = New Size(419, 22)
        InformatieOverSectorenbranchesInLogiSalToolStripMenuItem.Text = "Informatie over sectoren (branches) in LogiSal"
        ' 
        ' NieuweAdministratieInEenSectorMakenToolStripMenuItem
        ' 
        NieuweAdministratieInEenSectorMakenToolStripMenuItem.Name = "NieuweAdministratieInEenSectorMakenToolStripMenuItem"
        NieuweAdministratieInEenSectorMakenToolStripMenuItem.Size = New Size(419, 22)
        NieuweAdministratieInEenSectorMakenToolStripMenuItem.Text = "Nieuwe administratie in een sector maken"
        ' 
        ' InstellingenToolStripMenuItem
        ' 
        InstellingenToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {SleutelLicentieLogiSalToolStripMenuItem, GegevensLicentiehouderToolStripMenuItem1, ToolStripSeparator13, WachtwoordToolStripMenuItem, PrinterstandaardToolStripMenuItem, EmailInstellingenToolStripMenuItem, tmi_InstellenMatenKnoppen, LayoutSalarisspecificatieToolStripMenuItem, ToolStripSeparator14, MinimumlonenToolStripMenuItem})
        InstellingenToolStripMenuItem.Name = "InstellingenToolStripMenuItem"
        InstellingenToolStripMenuItem.Size = New Size(80, 19)
        InstellingenToolStripMenuItem.Text = "I&nstellingen"
        ' 
        ' SleutelLicentieLogiSalToolStripMenuItem
        ' 
        SleutelLicentieLogiSalToolStripMenuItem.Name = "SleutelLicentieLogiSalToolStripMenuItem"
        SleutelLicentieLogiSalToolStripMenuItem.Size = New Size(329, 22)
        SleutelLicentieLogiSalToolStripMenuItem.Text = "Licentiesleutel LogiSal"
        ' 
        ' GegevensLicentiehouderToolStripMenuItem1
        ' 
        GegevensLicentiehouderToolStripMenuItem1.Name = "GegevensLicentiehouderToolStripMenuItem1"
        GegevensLicentiehouderToolStripMenuItem1.Size = New Size(329, 22)
        GegevensLicentiehouderToolStripMenuItem1.Text = "Gegevens licentiehouder"
        ' 
        ' ToolStripSeparator13
        ' 
        ToolStripSeparator13.Name = "ToolStripSeparator13"
        ToolStripSeparator13.Size = New Size(326, 6)
        ' 
        ' WachtwoordToolStripMenuItem
        ' 
        WachtwoordToolStripMenuItem.Name = "WachtwoordToolStripMenuItem"
        WachtwoordToolStripMenuItem.Size = New Size(329, 22)
        WachtwoordToolStripMenuItem.Text = "Wachtwoord"
        ' 
        ' PrinterstandaardToolStripMenuItem
        ' 
        PrinterstandaardToolStripMenuItem.Name = "PrinterstandaardToolStripMenuItem"
        PrinterstandaardToolStripMenuItem.Size = New Size(329, 22)
        PrinterstandaardToolStripMenuItem.Text = "Printer (standaard)"
        ' 
        ' EmailInstellingenToolStripMenuItem
        ' 
        EmailInstellingenToolStripMenuItem.Name = "EmailInstellingenToolStripMenuItem"
        EmailInstellingenToolStripMenuItem.Size = New Size(329, 22)
        EmailInstellingenToolStripMenuItem.Text = "E-mail afzenders en SMTP"
        ' 
        ' tmi_InstellenMatenKnoppen
        ' 
        tmi_InstellenMatenKnoppen.Name = "tmi_InstellenMatenKnoppen"
        tmi_InstellenMatenKnoppen.Size = New Size(329, 22)
        tmi_InstellenMatenKnoppen.Text = "Instellen kleuren en maten knoppen hoofdmenu"
        ' 
        ' LayoutSalarisspecificatieToolStripMenuItem
        ' 
        LayoutSalarisspecificatieToolStripMenuItem.Name = "LayoutSalarisspecificatieToolStripMenuItem"
        LayoutSalarisspecificatieToolStripMenuItem.Size = New Size(329, 22)
        LayoutSalarisspecificatieToolStripMenuItem.Text = "Lay-out salarisspecificatie"
        ' 
        ' ToolStripSeparator14
        ' 
        ToolStripSeparator14.Name = "ToolStripSeparator14"
        ToolStripSeparator14.Size = New Size(326, 6)
        ' 
        ' MinimumlonenToolStripMenuItem
        ' 
        MinimumlonenToolStripMenuItem.Name = "MinimumlonenToolStripMenuItem"
        MinimumlonenToolStripMenuItem.Size = New Size(329, 22)
        MinimumlonenToolStripMenuItem.Text = "Minimumlonen"
        ' 
        ' BeheerToolStripMenuItem
        ' 
        BeheerToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {CopiërenenTerugToolStripMenuItem, tsm_Cript, ToolStripSeparator20, ReorganiserenToolStripMenuItem, tsmUpdateRecent, tsmUpdateTotaal, ToolStripSeparator16, HelpdeskVerbindingToolStripMenuItem, ToolStripSeparator17, VerwijderenSlipsToolStripMenuItem, VerwijderenWerkgeversEnofWerknemersToolStripMenuItem})
        BeheerToolStripMenuItem.Name = "BeheerToolStripMenuItem"
        BeheerToolStripMenuItem.Size = New Size(55, 19)
        BeheerToolStripMenuItem.Text = "Behee&r"
        ' 
        ' CopiërenenTerugToolStripMenuItem
        ' 
        CopiërenenTerugToolStripMenuItem.Name = "CopiërenenTerugToolStripMenuItem"
        CopiërenenTerugToolStripMenuItem.ShortcutKeys = CType((Keys.Control Or Keys.K), Keys)
        CopiërenenTerugToolStripMenuItem.Size = New Size(347, 22)
        CopiërenenTerugToolStripMenuItem.Text = "Kopiëren (en terug)"
        ' 
        ' tsm_Cript
        ' 
        tsm_Cript.Name = "tsm_Cript"
        tsm_Cript.Size = New Size(347, 22)
        tsm_Cript.Text = "LogiCrypt Versleutelen"
        ' 
        ' ToolStripSeparator20
        ' 
        ToolStripSeparator20.Name = "ToolStripSeparator20"
        ToolStripSeparator20.Size = New Size(344, 6)
        ' 
        ' ReorganiserenToolStripMenuItem
        ' 
        ReorganiserenToolStripMenuItem.Name = "ReorganiserenToolStripMenuItem"
        ReorganiserenToolStripMenuItem.ShortcutKeys = CType((Keys.Control Or Keys.R), Keys)
        ReorganiserenToolStripMenuItem.Size = New Size(347, 22)
        ReorganiserenToolStripMenuItem.Text = "Reorganiseren"
        ' 
        ' tsmUpdateRecent
        ' 
        tsmUpdateRecent.Name = "tsmUpdateRecent"
        tsmUpdateRecent.Size = New Size(347, 22)
        tsmUpdateRecent.Text = "Update Recent (recente wijzigingen)"
        ' 
        ' tsmUpdateTotaal
        ' 
        tsmUpdateTotaal.Name = "tsmUpdateTotaal"
        tsmUpdateTotaal.ShortcutKeys = CType((Keys.Control Or Keys.U), Keys)
        tsmUpdateTotaal.Size = New Size(347, 22)
        tsmUpdateTotaal.Text = "Update Totaal (alles van heel jaar bijwerken)"
        ' 
        ' ToolStripSeparator16
        ' 
        ToolStripSeparator16.Name = "ToolStripSeparator16"
        ToolStripSeparator16.Size = New Size(344, 6)
        ' 
        ' HelpdeskVerbindingToolStripMenuItem
        ' 
        HelpdeskVerbindingToolStripMenuItem.Name = "HelpdeskVerbindingToolStripMenuItem"
        HelpdeskVerbindingToolStripMenuItem.Size = New Size(347, 22)
        HelpdeskVerbindingToolStripMenuItem.Text = "Helpdesk verbinding"
        ' 
        ' ToolStripSeparator17
        ' 
        ToolStripSeparator17.Name = "ToolStripSeparator17"
        ToolStripSeparator17.Size = New Size(344, 6)
        ' 
        ' VerwijderenSlipsToolStripMenuItem
        ' 
        VerwijderenSlipsToolStripMenuItem.Name = "VerwijderenSlipsToolStripMenuItem"
        VerwijderenSlipsToolStripMenuItem.ShortcutKeys = Keys.Delete
        VerwijderenSlipsToolStripMenuItem.Size = New Size(347, 22)
        VerwijderenSlipsToolStripMenuItem.Text = "Verwijderen boekingen"
        ' 
        ' VerwijderenWerkgeversEnofWerknemersToolStripMenuItem
        ' 
        VerwijderenWerkgeversEnofWerknemersToolStripMenuItem.Name = "VerwijderenWerkgeversEnofWerknemersToolStripMenuItem"
        VerwijderenWerkgeversEnofWerknemersToolStripMenuItem.ShortcutKeys = CType((Keys.Control Or Keys.Delete), Keys)
        VerwijderenWerkgeversEnofWerknemersToolStripMenuItem.Size = New Size(347, 22)
        VerwijderenWerkgeversEnofWerknemersToolStripMenuItem.Text = "Verwijderen werkgevers en/of werknemers"
        ' 
        ' ExportImportToolStripMenuItem
        ' 
        ExportImportToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {ExporterenJournaalNaarBoekhoudingToolStripMenuItem, ExporterenDienstverbandAOservicesToolStripMenuItem, ExporterenWerknemersNaarWordExcelAsciiToolStripMenuItem, ToolStripSeparator18, ImporterenAdministratiesWgWnVorigToolStripMenuItem, ImporterenAdministratiesAnderPakettViaLoonaangifteToolStripMenuItem, ImporterenUrenToolStripMenuItem, ImporterenWerknemerToolStripMenuItem})
        ExportImportToolStripMenuItem.Name = "ExportImportToolStripMenuItem"
        ExportImportToolStripMenuItem.Size = New Size(94, 19)
        ExportImportToolStripMenuItem.Text = "&Export/Import"
        ' 
        ' ExporterenJournaalNaarBoekhoudingToolStripMenuItem
        ' 
        ExporterenJournaalNaarBoekhoudingToolStripMenuItem.Name = "ExporterenJournaalNaarBoekhoudingToolStripMenuItem"
        ExporterenJournaalNaarBoekhoudingToolStripMenuItem.Size = New Size(393, 22)
        ExporterenJournaalNaarBoekhoudingToolStripMenuItem.Text = "Exporteren journaal naar boekhouding"
        ' 
        ' ExporterenDienstverbandAOservicesToolStripMenuItem
        ' 
        ExporterenDienstverbandAOservicesToolStripMenuItem.Name = "ExporterenDienstverbandAOservicesToolStripMenuItem"
        ExporterenDienstverbandAOservicesToolStripMenuItem.Size = New Size(393, 22)
        ExporterenDienstverbandAOservicesToolStripMenuItem.Text = "Exporteren dienstverband Schilders PGGM"
        ' 
        ' ExporterenWerknemersNaarWordExcelAsciiToolStripMenuItem
        ' 
        ExporterenWerknemersNaarWordExcelAsciiToolStripMenuItem.Name = "ExporterenWerknemersNaarWordExcelAsciiToolStripMenuItem"
        ExporterenWerknemersNaarWordExcelAsciiToolStripMenuItem.Size = New Size(393, 22)
        ExporterenWerknemersNaarWordExcelAsciiToolStripMenuItem.Text = "Exporteren werknemers naar Word/Excel/Ascii"
        ' 
        ' ToolStripSeparator18
        ' 
        ToolStripSeparator18.Name = "ToolStripSeparator18"
        ToolStripSeparator18.Size = New Size(390, 6)
        ' 
        ' ImporterenAdministratiesWgWnVorigToolStripMenuItem
        ' 
        ImporterenAdministratiesWgWnVorigToolStripMenuItem.Name = "ImporterenAdministratiesWgWnVorigToolStripMenuItem"
        ImporterenAdministratiesWgWnVorigToolStripMenuItem.ShortcutKeys = CType((Keys.Control Or Keys.I), Keys)
        ImporterenAdministratiesWgWnVorigToolStripMenuItem.Size = New Size(393, 22)
        ImporterenAdministratiesWgWnVorigToolStripMenuItem.Text = "Importeren administraties (wg/wn) LogiSal vorig jaar"
        ' 
        ' ImporterenAdministratiesAnderPakettViaLoonaangifteToolStripMenuItem
        ' 
        ImporterenAdministratiesAnderPakettViaLoonaangifteToolStripMenuItem.Name = "ImporterenAdministratiesAnderPakettViaLoonaangifteToolStripMenuItem"
        ImporterenAdministratiesAnderPakettViaLoonaangifteToolStripMenuItem.Size = New Size(393, 22)
        ImporterenAdministratiesAnderPakettViaLoonaangifteToolStripMenuItem.Text = "Importeren administraties ander loonpakket via loonaangifte"
        ' 
        ' ImporterenUrenToolStripMenuItem
        ' 
        ImporterenUrenToolStripMenuItem.Name = "ImporterenUrenToolStripMenuItem"
        ImporterenUrenToolStripMenuItem.Size = New Size(393, 22)
        ImporterenUrenToolStripMenuItem.Text = "Importeren uren"
        ' 
        ' ImporterenWerknemerToolStripMenuItem
        ' 
        ImporterenWerknemerToolStripMenuItem.Name = "ImporterenWerknemerToolStripMenuItem"
        ImporterenWerknemerToolStripMenuItem.Size = New Size(393, 22)
        ImporterenWerknemerToolStripMenuItem.Text = "Importeren werknemer"
        ' 
        ' InfoToolStripMenuItem
        ' 
        InfoToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {tsmLogiSalBestellen, LeesMijToolStripMenuItem, VersieEnInformatieToolStripMenuItem, LeveringsvoorwaardenToolStripMenuItem, ToolStripSeparator5, LogiSalOpHetWebToolStripMenuItem, tsmLogiPoort, ToolStripSeparator6, LaatsteNieuwsOpLogisalnlToolStripMenuItem, ToolStripSeparator7, LaatsteVersieHelpOpHetInternetToolStripMenuItem})
        InfoToolStripMenuItem.Name = "InfoToolStripMenuItem"
        InfoToolStripMenuItem.Size = New Size(40, 19)
        InfoToolStripMenuItem.Text = "In&fo"
        ' 
        ' tsmLogiSalBestellen
        ' 
        tsmLogiSalBestellen.Name = "tsmLogiSalBestellen"
        tsmLogiSalBestellen.Size = New Size(306, 22)
        tsmLogiSalBestellen.Text = "Bestel LogiSal nu!"
        tsmLogiSalBestellen.Visible = False
        ' 
        ' LeesMijToolStripMenuItem
        ' 
        LeesMijToolStripMenuItem.Name = "LeesMijToolStripMenuItem"
        LeesMijToolStripMenuItem.ShortcutKeys = CType((Keys.Control Or Keys.Y), Keys)
        LeesMijToolStripMenuItem.Size = New Size(306, 22)
        LeesMijToolStripMenuItem.Text = "Leesmij (met belangrijke informatie)"
        ' 
        ' VersieEnInformatieToolStripMenuItem
        ' 
        VersieEnInformatieToolStripMenuItem.Name = "VersieEnInformatieToolStripMenuItem"
        VersieEnInformatieToolStripMenuItem.ShortcutKeys = CType((Keys.Control Or Keys.V), Keys)
        VersieEnInformatieToolStripMenuItem.Size = New Size(306, 22)
        VersieEnInformatieToolStripMenuItem.Text = "Versie en informatie"
        ' 
        ' LeveringsvoorwaardenToolStripMenuItem
        ' 
        LeveringsvoorwaardenToolStripMenuItem.Name = "LeveringsvoorwaardenToolStripMenuItem"
        LeveringsvoorwaardenToolStripMenuItem.Size = New Size(306, 22)
        LeveringsvoorwaardenToolStripMenuItem.Text = "Leveringsvoorwaarden"
        ' 
        ' ToolStripSeparator5
        ' 
        ToolStripSeparator5.Name = "ToolStripSeparator5"
        ToolStripSeparator5.Size = New Size(303, 6)
        ' 
        ' LogiSalOpHetWebToolStripMenuItem
        ' 
        LogiSalOpHetWebToolStripMenuItem.Name = "LogiSalOpHetWebToolStripMenuItem"
        LogiSalOpHetWebToolStripMenuItem.ShortcutKeys = CType((Keys.Control Or Keys.N), Keys)
        LogiSalOpHetWebToolStripMenuItem.Size = New Size(306, 22)
        LogiSalOpHetWebToolStripMenuItem.Text = "loonsite.example"
        ' 
        ' tsmLogiPoort
        ' 
        tsmLogiPoort.Name = "tsmLogiPoort"
        tsmLogiPoort.Size = New Size(306, 22)
        tsmLogiPoort.Text = "berichtenpoort.example"
        ' 
        ' ToolStripSeparator6
        ' 
        ToolStripSeparator6.Name = "ToolStripSeparator6"
        ToolStripSeparator6.Size = New Size(303, 6)
        ' 
        ' LaatsteNieuwsOpLogisalnlToolStripMenuItem
        ' 
        LaatsteNieuwsOpLogisalnlToolStripMenuItem.Name = "LaatsteNieuwsOpLogisalnlToolStripMenuItem"
        LaatsteNieuwsOpLogisalnlToolStripMenuItem.ShortcutKeys = CType((Keys.Control Or Keys.N), Keys)
        LaatsteNieuwsOpLogisalnlToolStripMenuItem.Size = New Size(306, 22)
        LaatsteNieuwsOpLogisalnlToolStripMenuItem.Text = "Laatste nieuws op loonsite.example"
        ' 
        ' ToolStripSeparator7
        ' 
        ToolStripSeparator7.Name = "ToolStripSeparator7"
        ToolStripSeparator7.Size = New Size(303, 6)
        ' 
        ' LaatsteVersieHelpOpHetInternetToolStripMenuItem
        ' 
        LaatsteVersieHelpOpHetInternetToolStripMenuItem.Name = "LaatsteVersieHelpOpHetInternetToolStripMenuItem"
        LaatsteVersieHelpOpHetInternetToolStripMenuItem.Size = New Size(306, 22)
        LaatsteVersieHelpOpHetInternetToolStripMenuItem.Text = "Laatste versie help op het internet"
        ' 
        ' StatusStrip1
        ' 
        StatusStrip1.BackColor = Color.White
        StatusStrip1.Items.AddRange(New ToolStripItem() {ToolStripStatusLabel1})
        StatusStrip1.Location = New Point(0, 142)
        StatusStrip1.Name = "StatusStrip1"
        StatusStrip1.Size = New Size(1215, 22)
        StatusStrip1.TabIndex = 4
        StatusStrip1.Text = "StatusStrip1"
        ' 
        ' ToolStripStatusLabel1
        ' 
        ToolStripStatusLabel1.Font = New Font("Tahoma", 8.25F, FontStyle.Bold)
        ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        ToolStripStatusLabel1.Size = New Size(113, 17)
        ToolStripStatusLabel1.Text = "Versie / User / Pad"
        ' 
        ' btnHelp
        ' 
        btnHelp.BackColor = SystemColors.ActiveCaption
        btnHelp.BackgroundImageLayout = ImageLayout.None
        btnHelp.FlatAppearance.BorderSize = 0
        btnHelp.FlatStyle = FlatStyle.Flat
        btnHelp.Font = New Font("Tahoma", 9.75F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        btnHelp.ForeColor = Color.White
        btnHelp.Image = My.Resources.Resources.Help76
        btnHelp.Location = New Point(950, 21)
        btnHelp.Margin = New Padding(0)
        btnHelp.Name = "btnHelp"
        btnHelp.Size = New Size(95, 95)
        btnHelp.TabIndex = 15
        btnHelp.Text = "&Help"
        btnHelp.TextAlign = ContentAlignment.BottomCenter
        btnHelp.TextImageRelation = TextImageRelation.ImageAboveText
        myTooltip.SetToolTip(btnHelp, "Naar de web-help")
        btnHelp.UseVisualStyleBackColor = False
        ' 
        ' btnVerwijder
        ' 
        btnVerwijder.BackColor = SystemColors.ActiveCaption
        btnVerwijder.BackgroundImageLayout = ImageLayout.None
        btnVerwijder.FlatAppearance.BorderSize = 0
        btnVerwijder.FlatStyle = FlatStyle.Flat
        btnVerwijder.Font = New Font("Tahoma", 9.75F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        btnVerwijder.ForeColor = Color.White
        btnVerwijder.Image = My.Resources.Resources.Verwijder76
        btnVerwijder.Location = New Point(855, 21)
        btnVerwijder.Margin = New Padding(0)
        btnVerwijder.Name = "btnVerwijder"
        btnVerwijder.Size = New Size(95, 95)
        btnVerwijder.TabIndex = 14
        btnVerwijder.Text = "&Verwijder"
        btnVerwijder.TextAlign = ContentAlignment.BottomCenter
        btnVerwijder.TextImageRelation = TextImageRelation.ImageAboveText
        myTooltip.SetToolTip(btnVerwijder, "Verwijderen boekingen (kan ook via Bereken > Historie)")
        btnVerwijder.UseVisualStyleBackColor = False
        ' 
        ' btnLooncode
        ' 
        btnLooncode.BackColor = SystemColors.ActiveCaption
        btnLooncode.BackgroundImageLayout = ImageLayout.None
        btnLooncode.FlatAppearance.BorderSize = 0
        btnLooncode.FlatStyle = FlatStyle.Flat
        btnLooncode.Font = New Font("Tahoma", 9.75F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        btnLooncode.ForeColor = Color.White
        btnLooncode.Image = My.Resources.Resources.Looncode76
        btnLooncode.Location = New Point(760, 21)
        btnLooncode.Margin = New Padding(0)
        btnLooncode.Name = "btnLooncode"
        btnLooncode.Size = New Size(95, 95)
        btnLooncode.TabIndex = 13
        btnLooncode.Text = "&Looncode"
        btnLooncode.TextAlign = ContentAlignment.BottomCenter
        btnLooncode.TextImageRelation = TextImageRelation.ImageAboveText
        myTooltip.SetToolTip(btnLooncode, "Loonemolumenten")
        btnLooncode.UseVisualStyleBackColor = False
        ' 
        ' btnJournaal
        ' 
        btnJournaal.BackColor = SystemColors.ActiveCaption
        btnJournaal.BackgroundImageLayout = ImageLayout.None
        btnJournaal.FlatAppearance.BorderSize = 0
        btnJournaal.FlatStyle = FlatStyle.Flat
        btnJournaal.Font = New Font("Tahoma", 9.75F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        btnJournaal.ForeColor = Color.White
        btnJournaal.Image = My.Resources.Resources.Journaal76
        btnJournaal.Location = New Point(475, 21)
        btnJournaal.Margin = New Padding(0)
        btnJournaal.Name = "btnJournaal"
        btnJournaal.Size = New Size(95, 95)
        btnJournaal.TabIndex = 10
        btnJournaal.Text = "&Journaal"
        btnJournaal.TextAlign = ContentAlignment.BottomCenter
        btnJournaal.TextImageRelation = TextImageRelation.ImageAboveText
        myTooltip.SetToolTip(btnJournaal, "Samenstellen journaal voor boekhouding")
        btnJournaal.UseVisualStyleBackColor = False
        ' 
        ' btnLA
        ' 
        btnLA.BackColor = SystemColors.ActiveCaption
        btnLA.BackgroundImageLayout = ImageLayout.None
        btnLA.FlatAppearance.BorderSize = 0
        btnLA.FlatStyle = FlatStyle.Flat
        btnLA.Font = New Font("Tahoma", 9.75F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        btnLA.ForeColor = Color.White
        btnLA.Image = My.Resources.Resources.La76
        btnLA.Location = New Point(380, 21)
        btnLA.Margin = New Padding(0)
        btnLA.Name = "btnLA"
        btnLA.Size = New Size(95, 95)
        btnLA.TabIndex = 9
        btnLA.Text = "Loon&aangifte"
        btnLA.TextAlign = ContentAlignment.BottomCenter
        btnLA.TextImageRelation = TextImageRelation.ImageAboveText
        myTooltip.SetToolTip(btnLA, "Loonaangifte")
        btnLA.UseVisualStyleBackColor = False
        ' 
        ' btnWkr
        ' 
        btnWkr.BackColor = SystemColors.ActiveCaption
        btnWkr.BackgroundImageLayout = ImageLayout.None
        btnWkr.FlatAppearance.BorderSize = 0
        btnWkr.FlatStyle = FlatStyle.Flat
        btnWkr.Font = New Font("Tahoma", 9.75F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        btnWkr.ForeColor = Color.White
        btnWkr.Image = My.Resources.Resources.Paww76
        btnWkr.Location = New Point(285, 21)
        btnWkr.Margin = New Padding(0)
        btnWkr.Name = "btnWkr"
        btnWkr.Size = New Size(95, 95)
        btnWkr.TabIndex = 8
        btnWkr.Text = "PA&WW"
        btnWkr.TextAlign = ContentAlignment.BottomCenter
        btnWkr.TextImageRelation = TextImageRelation.ImageAboveText
        myTooltip.SetToolTip(btnWkr, "PAWW")
        btnWkr.UseVisualStyleBackColor = False
        ' 
        ' btnBetalen
        ' 
        btnBetalen.BackColor = SystemColors.ActiveCaption
        btnBetalen.BackgroundImageLayout = ImageLayout.None
        btnBetalen.FlatAppearance.BorderSize = 0
        btnBetalen.FlatStyle = FlatStyle.Flat
        btnBetalen.Font = New Font("Tahoma", 9.75F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        btnBetalen.ForeColor = Color.White
        btnBetalen.Image = My.Resources.Resources.Euro76
        btnBetalen.Location = New Point(190, 21)
        btnBetalen.Margin = New Padding(0)
        btnBetalen.Name = "btnBetalen"
        btnBetalen.Size = New Size(95, 95)
        btnBetalen.TabIndex = 7
        btnBetalen.Text = "Be&talen"
        btnBetalen.TextAlign = ContentAlignment.BottomCenter
        btnBetalen.TextImageRelation = TextImageRelation.ImageAboveText
        myTooltip.SetToolTip(btnBetalen, "Betaalstaat Sepa")
        btnBetalen.UseVisualStyleBackColor = False
        ' 
        ' BtnPrintenSlips
        ' 
        BtnPrintenSlips.BackColor = SystemColors.ActiveCaption
        BtnPrintenSlips.BackgroundImageLayout = ImageLayout.None
        BtnPrintenSlips.FlatAppearance.BorderSize = 0
        BtnPrintenSlips.FlatStyle = FlatStyle.Flat
        BtnPrintenSlips.Font = New Font("Tahoma", 9.75F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        BtnPrintenSlips.ForeColor = Color.White
        BtnPrintenSlips.Image = My.Resources.Resources.Printer76
        BtnPrintenSlips.Location = New Point(95, 21)
        BtnPrintenSlips.Margin = New Padding(0)
        BtnPrintenSlips.Name = "BtnPrintenSlips"
        BtnPrintenSlips.Size = New Size(95, 95)
        BtnPrintenSlips.TabIndex = 6
        BtnPrintenSlips.Text = "&Printen Slips"
        BtnPrintenSlips.TextAlign = ContentAlignment.BottomCenter
        BtnPrintenSlips.TextImageRelation = TextImageRelation.ImageAboveText
        myTooltip.SetToolTip(BtnPrintenSlips, "Printen (e-mailen, ESS)  Salarisspecificaties en of Kostprijsspecificaties")
        BtnPrintenSlips.UseVisualStyleBackColor = False
        ' 
        ' btnBereken
        ' 
        btnBereken.BackColor = SystemColors.ActiveCaption
        btnBereken.BackgroundImageLayout = ImageLayout.None
        btnBereken.FlatAppearance.BorderSize = 0
        btnBereken.FlatStyle = FlatStyle.Flat
        btnBereken.Font = New Font("Tahoma", 9.75F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        btnBereken.ForeColor = Color.White
        btnBereken.Image = My.Resources.Resources.Plussen76
        btnBereken.Location = New Point(0, 21)
        btnBereken.Margin = New Padding(0)
        btnBereken.Name = "btnBereken"
        btnBereken.Size = New Size(95, 95)
        btnBereken.TabIndex = 5
        btnBereken.Text = "&Bereken"
        btnBereken.TextAlign = ContentAlignment.BottomCenter
        btnBereken.TextImageRelation = TextImageRelation.ImageAboveText
        myTooltip.SetToolTip(btnBereken, "Berekenen Boeken Wijzigen Serie")
        btnBereken.UseVisualStyleBackColor = False
        ' 
        ' btnExit
        ' 
        btnExit.BackColor = SystemColors.ActiveCaption
        btnExit.BackgroundImageLayout = ImageLayout.None
        btnExit.FlatAppearance.BorderSize = 0
        btnExit.FlatStyle = FlatStyle.Flat
        btnExit.Font = New Font("Tahoma", 9.75F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        btnExit.ForeColor = Color.White
        btnExit.Image = My.Resources.Resources.Einde76
        btnExit.Location = New Point(1045, 21)
        btnExit.Margin = New Padding(0)
        btnExit.Name = "btnExit"
        btnExit.Size = New Size(95, 95)
        btnExit.TabIndex = 16
        btnExit.Text = "E&xit"
        btnExit.TextAlign = ContentAlignment.BottomCenter
        btnExit.TextImageRelation = TextImageRelation.ImageAboveText
        btnExit.UseVisualStyleBackColor = False
        ' 
        ' btnEmp
        ' 
        btnEmp.BackColor = SystemColors.ActiveCaption
        btnEmp.BackgroundImageLayout = ImageLayout.None
        btnEmp.FlatAppearance.BorderSize = 0
        btnEmp.FlatStyle = FlatStyle.Flat
        btnEmp.Font = New Font("Tahoma", 9.75F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        btnEmp.ForeColor = Color.White
        btnEmp.Image = My.Resources.Resources.Employee76
        btnEmp.Location = New Point(665, 21)
        btnEmp.Margin = New Padding(0)
        btnEmp.Name = "btnEmp"
        btnEmp.Size = New Size(95, 95)
        btnEmp.TabIndex = 12
        btnEmp.Text = "W&erknemer"
        btnEmp.TextAlign = ContentAlignment.BottomCenter
        btnEmp.TextImageRelation = TextImageRelation.ImageAboveText
        btnEmp.UseVisualStyleBackColor = False
        ' 
        ' btnWg
        ' 
        btnWg.BackColor = SystemColors.ActiveCaption
        btnWg.BackgroundImageLayout = ImageLayout.None
        btnWg.FlatAppearance.BorderSize = 0
        btnWg.FlatStyle = FlatStyle.Flat
        btnWg.Font = New Font("Tahoma", 9.75F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        btnWg.ForeColor = Color.White
        btnWg.Image = My.Resources.Resources.Wg76
        btnWg.Location = New Point(570, 21)
        btnWg.Margin = New Padding(0)
        btnWg.Name = "btnWg"
        btnWg.Size = New Size(95, 95)
        btnWg.TabIndex = 11
        btnWg.Text = "Werk&gever"
        btnWg.TextAlign = ContentAlignment.BottomCenter
        btnWg.TextImageRelation = TextImageRelation.ImageAboveText
        btnWg.UseVisualStyleBackColor = False
        ' 
        ' frm_HoofdMenu
        ' 
        AutoScaleDimensions = New SizeF(6F, 13F)
        AutoScaleMode = AutoScaleMode.Font
        BackColor = Color.White
        BackgroundImageLayout = ImageLayout.None
        ClientSize = New Size(1215, 164)
        Controls.Add(btnExit)
        Controls.Add(btnHelp)
        Controls.Add(btnVerwijder)
        Controls.Add(btnLooncode)
        Controls.Add(btnEmp)
        Controls.Add(btnWg)
        Controls.Add(btnJournaal)
        Controls.Add(btnLA)
        Controls.Add(btnWkr)
        Controls.Add(btnBetalen)
        Controls.Add(BtnPrintenSlips)
        Controls.Add(btnBereken)
        Controls.Add(StatusStrip1)
        Controls.Add(mnu_HoofdMenu)
        Icon = CType(resources.GetObject("$this.Icon"), Icon)
        KeyPreview = True
        MainMenuStrip = mnu_HoofdMenu
        Name = "frm_HoofdMenu"
        StartPosition = FormStartPosition.Manual
        Text = "LogiSal"
        mnu_HoofdMenu.ResumeLayout(False)
        mnu_HoofdMenu.PerformLayout()
        StatusStrip1.ResumeLayout(False)
        StatusStrip1.PerformLayout()
        ResumeLayout(False)
        PerformLayout()
    End Sub

End Class
