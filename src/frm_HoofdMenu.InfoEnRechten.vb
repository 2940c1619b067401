' Handles main-form menu clicks that start helper programs from the application folder, open web
' pages, show information and settings dialogs, and sets the form caption, the status text and
' which menu items and buttons the current user may use. Most handlers set the shared fields Fase
' and ErBnaam before the step that can fail, and in their Catch set ErModule and call ErPres. The
' web-link handlers show a message box with the address instead. SetControls and
' SetFormCaptionAndPicture both write GebruikersToolStripMenuItem.Enabled, so whichever runs last
' decides its state. The user data in gebruiker and the settings in instellingen are read here,
' and one handler writes the settings back before starting an external program.
Option Strict Off
Option Explicit On

Imports System.IO
Imports LogiSal.GeneralFunctions

Partial Public Class frm_HoofdMenu

    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Starts impderden.exe from the folder in Pad and passes the login name as its command-line
    ''' argument, so the started program receives the current user. A missing or unstartable file
    ''' makes Process.Start throw, and the Catch reports it.
    ''' </summary>
    Private Sub ImporterenAdministratiesAnderPakettViaLoonaangifteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ImporterenAdministratiesAnderPakettViaLoonaangifteToolStripMenuItem.Click
        Try
            Fase = 782
            ErBnaam = Pad & "impderden.exe"
            Process.Start(ErBnaam, gebruiker.loginNaam)
        Catch ex As Exception
            ErModule = "LS_LogiSalStart - frm_HoofdMenu - ImporterenAdministratiesAnderPakettViaLoonaangifteToolStripMenuItem_Click"
            ErPres()
        End Try
    End Sub
    Private Sub ImporterenUrenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ImporterenUrenToolStripMenuItem.Click
        Try
            Fase = 783
            ' ErBnaam is cleared so it holds no file name left over from an earlier handler. This
            ' handler only shows a message pointing to the help.
            ErBnaam = ""
            MessageBox.Show("U kunt met LogiSal uren importeren voor een snelle verwerking." & Environment.NewLine &
                            "Druk op F1 en ga naar het boek Importeren en het blad Importeren Uren" & Environment.NewLine &
                            "Daar vindt u uitleg over dit onderwerp.", "LogiSal", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            ErModule = "LS_LogiSalStart - frm_HoofdMenu - ImporterenUrenToolStripMenuItem_Click"
            ErPres()
        End Try
    End Sub
    Private Sub LeesMijToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LeesMijToolStripMenuItem.Click
        Try
            ' The address ends with ditJaar, so the page that opens follows the year. ErBnaam
            ' keeps the full address so the Catch message can show it. No Fase is set here, and
            ' failure is reported by message box rather than through ErPres.
            ErBnaam = "https://support.softwarehuis.example/leesmij/leesmij-" & ditJaar.ToString()
            Process.Start(ErBnaam)
        Catch ex As Exception
            MessageBox.Show("Lezen leesmij van internet niet gelukt " & ErBnaam & " Vertel het ons svp.")
        End Try
    End Sub
    Private Sub LogiSalOpHetWebToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LogiSalOpHetWebToolStripMenuItem.Click
        Try
            Fase = 785
            ErBnaam = "https://www.salarispakket.example"
            ' The address is handed to Process.Start. On failure the user sees it in a message,
            ' and Err.Clear resets the VB Err object so no error state is left behind.
            Process.Start(ErBnaam)
        Catch ex As Exception
            MessageBox.Show("Deze link werkt niet (meer). Vertel het ons svp. " & ErBnaam)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as the handler above, with its own Fase and address.
    ''' </summary>
    Private Sub LaatsteNieuwsOpLogisalnlToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LaatsteNieuwsOpLogisalnlToolStripMenuItem.Click
        Try
            Fase = 787
            ErBnaam = ""
            ErBnaam = "https://www.salarispakket.example/salarisnieuws/"
            Process.Start(ErBnaam)
        Catch ex As Exception
            MessageBox.Show("Deze link werkt niet (meer). Vertel het ons svp. " & ErBnaam)
            Err.Clear()
        End Try
    End Sub
    Private Sub LaatsteVersieHelpOpHetInternetToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LaatsteVersieHelpOpHetInternetToolStripMenuItem.Click
        Try
            Fase = 788
            ErBnaam = "https://support.softwarehuis.example/"
            Process.Start(ErBnaam)
        Catch ex As Exception
            MessageBox.Show("Deze link werkt niet (meer). Vertel het ons svp. " & ErBnaam)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Enables the supervisor items first, then only switches items off according to the rights
    ''' string. Nothing is re-enabled, so an item keeps whatever state it had before this call
    ''' unless a check below turns it off. The highest position read is 46, so rechten must be at
    ''' least 47 characters long. If it is shorter, Substring throws, the Catch runs, and every
    ''' later check is skipped.
    ''' </summary>
    Private Sub SetControls()
        Try

            ' *************************************************************
            ' Gebruikersverwerking
            ' *************************************************************
            Fase = 798
            ErBnaam = ""
            'Rechten Bijstellen
            Dim LNaam As String = gebruiker.loginNaam.ToLower
            Dim VNaam As String = gebruiker.volledigeNaam.ToLower
            ' Login names and full names are lowercased first, so the comparisons ignore case. A
            ' user counts as supervisor when the login is "sup", or when the login is "beh" and
            ' the full name is "sup".
            Dim OkSup As Boolean = (LNaam = "sup")
            Dim OkSup1 As Boolean = (LNaam = "beh") And (VNaam = "sup")
            Dim OkSups As Boolean = OkSup Or OkSup1
            GebruikersToolStripMenuItem.Enabled = OkSups
            SleutelLicentieLogiSalToolStripMenuItem.Enabled = OkSups
            GegevensLicentiehouderToolStripMenuItem.Enabled = OkSups
            GegevensLicentiehouderToolStripMenuItem1.Enabled = OkSups
            ' Each check reads one character of gebruiker.rechten by zero-based position and
            ' disables only when that character is "0". For example, with rechten starting "1101":
            ' position 1 is "1", so calculating stays; position 2 is "0", so slip printing is
            ' disabled; position 3 is "1", so paying stays. Position 0 is never examined.
            If gebruiker.rechten.Substring(1, 1) = "0" Then
                BerekenenWijzigenBoekenToolStripMenuItem.Enabled = False
                SerieverwerkingToolStripMenuItem.Enabled = False
                ' Buttons are handled in two ways: some, like this one, are hidden with Visible,
                ' while others such as btnLA, btnEmp and btnLooncode stay visible but disabled.
                btnBereken.Visible = False
            End If

            If gebruiker.rechten.Substring(2, 1) = "0" Then
                PrintenSlipsToolStripMenuItem.Enabled = False
                BtnPrintenSlips.Visible = False
            End If

            If gebruiker.rechten.Substring(3, 1) = "0" Then
                BetalenToolStripMenuItem.Enabled = False
                btnBetalen.Visible = False
            End If
            If gebruiker.rechten.Substring(4, 1) = "0" Then
                LoonaangifteToolStripMenuItem.Enabled = False
                btnLA.Enabled = False
            End If
            If gebruiker.rechten.Substring(5, 1) = "0" Then
                JounaalToolStripMenuItem.Enabled = False
            End If
            If gebruiker.rechten.Substring(6, 1) = "0" Then
                WerkgeverToolStripMenuItem.Enabled = False
                WerkgeverToolStripMenuItem1.Enabled = False
                ' This item was enabled for supervisors above. Because this check comes later,
                ' position 6 can still switch it off, even for a supervisor.
                GegevensLicentiehouderToolStripMenuItem.Enabled = False
                ExporterenJournaalNaarBoekhoudingToolStripMenuItem.Enabled = False
                NieuweAdministratieInEenSectorMakenToolStripMenuItem.Enabled = False
                btnWg.Visible = False
                btnJournaal.Enabled = False
            End If
            If gebruiker.rechten.Substring(7, 1) = "0" Then
                WerknemerToolStripMenuItem.Enabled = False
                WerknemerToolStripMenuItem1.Enabled = False
                btnEmp.Enabled = False
            End If
            If gebruiker.rechten.Substring(8, 1) = "0" Then
                LooncodesToolStripMenuItem.Enabled = False
                btnLooncode.Enabled = False
            End If
            If gebruiker.rechten.Substring(9, 1) = "0" Then
                GrootboekToolStripMenuItem.Enabled = False
            End If
            If gebruiker.rechten.Substring(10, 1) = "0" Then
                CorrigerenWerkgeverspremiesEnToolStripMenuItem.Enabled = False
            End If

            If gebruiker.rechten.Substring(11, 1) = "0" Then
                EindheffingToolStripMenuItem.Enabled = False
            End If
            If gebruiker.rechten.Substring(12, 1) = "0" Then
                AfdrachtverminderingNietLoongerelateerdToolStripMenuItem.Enabled = False
            End If
            ' One position controls this whole group of ten menu items.
            If gebruiker.rechten.Substring(13, 1) = "0" Then
                PLOHorecaToolStripMenuItem.Enabled = False
                tsmUpaVoorAGH.Enabled = False
                ApgArchitecten.Enabled = False
                LpgApgSchoonmaak.Enabled = False
                LPGAPGToolStripMenuItem.Enabled = False
                tsmUpaVoorAZL.Enabled = False
                tsmUPAvoorPGB.Enabled = False
                tsmUpaVoorZorg.Enabled = False
                AOOLPToolStripMenuItem.Enabled = False
                PLOUitzendStiPPToolStripMenuItem.Enabled = False
            End If
            If gebruiker.rechten.Substring(14, 1) = "0" Then
                SpaWW_toolstripmenuitem.Enabled = False
            End If
            ' Positions 15 to 17, 21, 22, 25 to 27, 30, 32, 33, 35, 36 and 41 are not checked in
            ' this method.
            If gebruiker.rechten.Substring(18, 1) = "0" Then
                LoonstaatTipToolStripMenuItem.Enabled = False
                ChecklistBoekingenToolStripMenuItem.Enabled = False
                ChecklistLoonaangiftenToolStripMenuItem.Enabled = False
                MutatielijstBoekingenToolStripMenuItem.Enabled = False

                DiverseGegevensPerBoekingToolStripMenuItem.Enabled = False
                MutatielijstReserveringenToolStripMenuItem.Enabled = False
                BoekingenPerLooncodeToolStripMenuItem.Enabled = False
            End If
            If gebruiker.rechten.Substring(19, 1) = "0" Then
                OverzichtGrondslagenEnPremiesToolStripMenuItem.Enabled = False
            End If
            If gebruiker.rechten.Substring(20, 1) = "0" Then
                VerzamelloonstaatToolStripMenuItem.Enabled = False
            End If
            If gebruiker.rechten.Substring(23, 1) = "0" Then
                Werkkostenregeling.Enabled = False
                btnWkr.Visible = False
            End If
            If gebruiker.rechten.Substring(24, 1) = "0" Then
                JaaropgavenWerknemersToolStripMenuItem.Enabled = False
            End If
            If gebruiker.rechten.Substring(28, 1) = "0" Then
                FondsenlijstToolStripMenuItem.Enabled = False
            End If
            If gebruiker.rechten.Substring(29, 1) = "0" Then
                FondsenDoorkoppelenNaarAlleInhoudingenToolStripMenuItem.Enabled = False
            End If

            If gebruiker.rechten.Substring(31, 1) = "0" Then
                LayoutSalarisspecificatieToolStripMenuItem.Enabled = False
            End If

            If gebruiker.rechten.Substring(34, 1) = "0" Then
                CopiërenenTerugToolStripMenuItem.Enabled = False
            End If
            If gebruiker.rechten.Substring(37, 1) = "0" Then
                ReorganiserenToolStripMenuItem.Enabled = False
            End If
            If gebruiker.rechten.Substring(38, 1) = "0" Then
                PrinterstandaardToolStripMenuItem.Enabled = False
            End If

            If gebruiker.rechten.Substring(39, 1) = "0" Then
                VerwijderenSlipsToolStripMenuItem.Enabled = False
                WijzigenPeriodedatumInBoekingenToolStripMenuItem.Enabled = False
                btnVerwijder.Visible = False
            End If
            If gebruiker.rechten.Substring(40, 1) = "0" Then
                VerwijderenWerkgeversEnofWerknemersToolStripMenuItem.Enabled = False
            End If


            If gebruiker.rechten.Substring(42, 1) = "0" Then
                ExporterenWerknemersNaarWordExcelAsciiToolStripMenuItem.Enabled = False
            End If
            ' Position 43 switches off the import menu items, including the one whose handler
            ' starts impderden.exe.
            If gebruiker.rechten.Substring(43, 1) = "0" Then
                ImporterenAdministratiesAnderPakettViaLoonaangifteToolStripMenuItem.Enabled = False
                ImporterenAdministratiesAnderPakettViaLoonaangifteToolStripMenuItem.Enabled = False
                ImporterenAdmnistratiesWgWnLogiSalVorigJaarToolStripMenuItem.Enabled = False
                ImporterenAdministratiesWgWnVorigToolStripMenuItem.Enabled = False
            End If
            If gebruiker.rechten.Substring(44, 1) = "0" Then
                LijstWerknemersDiverseSorteringenToolStripMenuItem.Enabled = False
            End If
            If gebruiker.rechten.Substring(45, 1) = "0" Then
                ChecklistAlgemeenToolStripMenuItem.Enabled = False
            End If
            If gebruiker.rechten.Substring(46, 1) = "0" Then
                AutomatischeLoonsverhogingToolStripMenuItem.Enabled = False
            End If

        Catch ex As Exception
            ErModule = "LS_LogiSalStart - frm_HoofdMenu - SetControls"
            ErPres()
        End Try

    End Sub

    Private Sub PrinterstandaardToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PrinterstandaardToolStripMenuItem.Click
        ' The dialog is shown modally and disposed after it closes, because a form closed after
        ' ShowDialog is not disposed automatically.
        Dim PO As New frm_PrinterInstellingen
        Try
            PO.ShowDialog()
            PO.Dispose()

        Catch ex As Exception
            ErModule = "LS_LogiSalStart - frm_HoofdMenu - PrinterstandaardToolStripMenuItem_Click"
            ErPres()
        End Try
    End Sub

    Private Sub PLOUitzendStiPPToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PLOUitzendStiPPToolStripMenuItem.Click
        Try
            Fase = 804
            ErBnaam = ""
            ' When instellingen.multiUser holds this value, the current login's user data is
            ' reread through gebruiker. Otherwise the settings themselves are reread from
            ' instellingen.
            If instellingen.multiUser = "199959" Then
                gebruiker.ReadFile(instellingen, gebruiker.loginNaam)
            Else
                instellingen.ReadFile()
            End If
            ' keuzeMenu is set and written out before PloDiv.exe is started, so the written
            ' settings already carry it when the process launches.
            ' DownloadNieuwsteVersieBerichtenverkeer runs in between with "DIV".
            instellingen.keuzeMenu = "66"
            instellingen.WriteFile(gebruiker)
            Fase = 809
            DownloadNieuwsteVersieBerichtenverkeer("DIV")
            Fase = 810
            ErBnaam = Pad & "PloDiv.exe"
            Process.Start(ErBnaam, gebruiker.loginNaam)
        Catch ex As Exception
            ErModule = "LS_LogiSalStart - frm_HoofdMenu - PLOUitzsendStiPPToolStripMenuItem_Click"
            ErPres()
        End Try
    End Sub
    ''' <summary>
    ''' Returns the first line of checkUpdate.txt in the Pad folder. The Using block closes the
    ''' reader even though Return leaves from inside it. ReadLine gives Nothing for an empty file. A
    ''' missing or unreadable file is reported through ErPres, and the function returns an empty
    ''' string.
    ''' </summary>
    Private Function LeesUpdateFile() As String
        Try
            Fase = 806
            ErBnaam = Pad & "checkUpdate.txt"
            Using file As StreamReader = New StreamReader(ErBnaam)
                Return file.ReadLine
            End Using
        Catch ex As Exception
            ErModule = "LS_LogiSalStart - frm_HoofdMenu - LeesUpdateFile"
            ErPres()
            Return ""
        End Try
    End Function
    Public Sub SetFormCaptionAndPicture()
        Try
            Fase = 808
            ErBnaam = ""
            Fase = 333
            Dim Csalarisadministratie As String = "LogiSal® Salarisadministratie " & instellingen.boekJaar
            ' In this multi-user mode the users menu is enabled and the password item is hidden.
            ' Otherwise the users menu is disabled, and this overrides what SetControls set if it
            ' ran earlier.
            If instellingen.multiUser = "199959" Then
                GebruikersToolStripMenuItem.Enabled = True
                WachtwoordToolStripMenuItem.Visible = False
            Else
                GebruikersToolStripMenuItem.Enabled = False
            End If

            Text = Csalarisadministratie
            Fase = 444
            Dim ver As String = "Versie: " & instellingen.versieNummer &
                        "    Licentiehouder: " & instellingen.naamKantoor.Trim & "    "
            ' In VB, comparing a string with Nothing treats Nothing as an empty string, so the
            ' user part is added only when the login name is neither Nothing nor empty.
            If instellingen.multiUser = "199959" And gebruiker.loginNaam <> Nothing Then
                ver += "Gebruiker: " & gebruiker.loginNaam.ToUpper & "    "
            End If
            ' A single "&" in a ToolStrip label text marks a mnemonic and is not shown, so it is
            ' doubled to display literally. InStr is one-based: for "X&Y" it gives 2, Substring(0,
            ' 1) is "X" and Substring(2, 1) is "Y", which yields "X&&Y". Only the first "&" is
            ' doubled, and Oude is assigned only when one is found.
            Dim p As Integer = InStr(ver, "&")
            If p > 0 Then
                ver = ver.Substring(0, p - 1) & "&&" & ver.Substring(p, ver.Length - p)
                Oude = ver
            End If
            ToolStripStatusLabel1.Text = ver

            Fase = 555
        Catch ex As Exception
            ErModule = "LS_LogiSalStart - frm_HoofdMenu - SetFormCaptionAndPicture"
            ErPres()
        End Try
    End Sub
    Private Sub tmi_InstellenMatenKnoppen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tmi_InstellenMatenKnoppen.Click
        Try
            Dim bk As New frm_Knoppen
            Dim h As Integer = Me.Height
            Dim w As Integer = Me.Width
            ' The button dialog is placed 40 pixels below and 20 to the right of the main form. If
            ' its bottom edge would pass the screen height, t becomes 0 and the dialog keeps its
            ' default start position. For example, with Top 900, a dialog height of 300 and a
            ' screen height of 1080, 940 + 300 is more than 1080, so the default position is used.
            Dim t As Integer = Me.Top + 40
            If t + bk.Height > My.Computer.Screen.Bounds.Height Then t = 0
            Dim l As Integer = Me.Left + 20
            If t <> 0 Then
                bk.StartPosition = FormStartPosition.Manual
                bk.Top = t
                bk.Left = l
            End If
            bk.ShowDialog()
            bk.Dispose()
            InstellenKnoppenHoofdmenu()
            ' The width and height captured before the dialog are restored after
            ' InstellenKnoppenHoofdmenu, so RichtHetFormulierIn always works with the form's size
            ' from before the dialog.
            Me.Width = w
            Me.Height = h
            RichtHetFormulierIn()
        Catch ex As Exception
            ErModule = "LS_LogiSalStart - frm_HoofdMenu - tmi_InstellenMatenKnoppen_Click"
            ErPres()
        End Try
    End Sub

End Class
