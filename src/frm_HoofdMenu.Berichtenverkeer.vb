' Menu handlers of the main form that start separate message-exchange programs and open web pages.
' Most handlers follow one path. First they reload settings from disk, either per user or shared
' depending on multiUser. The UPA handlers then stop if that module is already in use. Next comes
' DownloadNieuwsteVersieBerichtenverkeer, then a menu choice is saved in the settings, and finally
' the executable is started from the folder in Pad with the login name as argument. The shared
' fields Fase, ErBnaam and ErModule are set as the steps proceed, and failures go to ErPres; the
' last handler prepares settings and opens the employer selection form instead.
Imports LogiSal

Partial Public Class frm_HoofdMenu
    Inherits System.Windows.Forms.Form

#Region "Berichtenverkeer"

    ''' <summary>
    ''' Refreshes settings, calls the download routine with "APG", saves keuzeMenu "81" and starts
    ''' APG.exe; unlike the UPA handlers it does no in-use check before launching.
    ''' </summary>
    Private Sub ApgArchitecten_Click(sender As Object, e As EventArgs) Handles ApgArchitecten.Click
        Try
            ' Fase is updated before each step, so when the catch runs it holds the last step
            ' reached, for example 806 if the download call threw.
            Fase = 805
            ErBnaam = ""
            ' The settings value decides the source: with multiUser equal to "199959" the per-user
            ' file is read through gebruiker, otherwise the shared settings file is reloaded.
            If instellingen.multiUser = "199959" Then
                gebruiker.ReadFile(instellingen, gebruiker.loginNaam)
            Else
                instellingen.ReadFile()
            End If
            Fase = 806
            Call DownloadNieuwsteVersieBerichtenverkeer("APG")
            Fase = 807
            ' keuzeMenu is set before WriteFile, and both come before Process.Start, so the saved
            ' settings already carry this item's choice when the program launches.
            instellingen.keuzeMenu = "81"
            instellingen.WriteFile(gebruiker)
            ' Pad is joined with no separator, so it must already end with one: with Pad
            ' "D:\Apps\" this gives "D:\Apps\APG.exe". ErBnaam keeps the full path while the
            ' launch runs.
            ErBnaam = Pad & "APG.exe"
            ' The login name is the only command-line argument; if the file is missing
            ' Process.Start throws and control lands in the catch below.
            Process.Start(ErBnaam, gebruiker.loginNaam)
        Catch ex As Exception
            ' ErModule names this handler before ErPres is called, alongside the current Fase and
            ' ErBnaam values.
            ErModule = "LS_LogiSalStart - frm_HoofdMenu - ApgArchitecten_Click"
            Call ErPres()
        End Try
    End Sub

    ''' <summary>
    ''' Starts spaww.exe directly with the login name, with no settings refresh, download or in-use
    ''' check.
    ''' </summary>
    Private Sub SpaWW_toolstripmenuitem_Click(sender As System.Object, e As System.EventArgs) Handles SpaWW_toolstripmenuitem.Click
        Try
            Fase = 770
            ErBnaam = ""
            ErBnaam = Pad & "spaww.exe"
            Process.Start(ErBnaam, gebruiker.loginNaam)
        Catch ex As Exception
            ErModule = "LS_LogiSalStart - frm_HoofdMenu - SpawwToolStripMenuItem_Click"
            Call ErPres()
        End Try
    End Sub

    ''' <summary>
    ''' Starts logicrypt.exe without any argument.
    ''' </summary>
    Private Sub tsm_Cript_Click(sender As System.Object, e As System.EventArgs) Handles tsm_Cript.Click
        Try
            Fase = 770
            ErBnaam = ""
            ErBnaam = Pad & "logicrypt.exe"
            Process.Start(ErBnaam)
        Catch ex As Exception
            ' Any exception from the launch, whatever its cause, is reported to the user as the
            ' program not being found.
            MessageBox.Show("LogiCrypt niet gevonden. ")
        End Try

    End Sub

    ''' <summary>
    ''' Fase 721 is the only marker here, so a failure reports it with ErBnaam holding the wkr.exe
    ''' path.
    ''' </summary>
    Private Sub Werkkostenregeling_Click(sender As Object, e As EventArgs) Handles Werkkostenregeling.Click
        Try
            Fase = 721
            ErBnaam = Pad & "wkr.exe"
            Process.Start(ErBnaam, gebruiker.loginNaam)
        Catch ex As Exception
            ErModule = "LS_LogiSalStart - frm_HoofdMenu - Werkkostenregeling_Click"
            Call ErPres()
        End Try
    End Sub

    ''' <summary>
    ''' Starts LIV.exe with the login name, using the same direct-launch pattern as the SPA and WKR
    ''' items.
    ''' </summary>
    Private Sub tsmSpecLIV_Click(sender As System.Object, e As System.EventArgs) Handles tsmSpecLIV.Click
        Try
            Fase = 791
            ErBnaam = ""
            ErBnaam = Pad & "LIV.exe"
            Process.Start(ErBnaam, gebruiker.loginNaam)
        Catch ex As Exception
            ErModule = "LS_LogiSalStart - frm_HoofdMenu - tsmSpecLIV_Click"
            Call ErPres()
        End Try
    End Sub

    Private Sub tsmBerichtenverkeerHelp_Click(sender As System.Object, e As System.EventArgs) Handles tsmBerichtenverkeerHelp.Click
        Try
            Fase = 618
            ErBnaam = "https://support.salarisleverancier.example/kennisbank/berichtenverkeer-logisal"
            ' Process.Start with a web address hands it to the shell, which opens it in the
            ' default browser.
            Process.Start(ErBnaam)
        Catch ex As Exception
            ' The message appends ErBnaam so the user can see which address failed to open.
            MessageBox.Show("Deze link werkt niet (meer). Vertel het ons svp. " & ErBnaam)
            ' Err.Clear resets the Visual Basic Err object after the message, so no error state
            ' from this failure is left for later code that inspects Err.
            Err.Clear()
        End Try
    End Sub

    Private Sub tsmLogiPoort_Click(sender As System.Object, e As System.EventArgs) Handles tsmLogiPoort.Click
        Try
            ' Fase is not set here, so after a failure it keeps whatever value earlier code left.
            ErBnaam = "https://www.berichtenportaal.example/"
            Process.Start(ErBnaam)
        Catch ex As Exception
            MessageBox.Show("Deze link werkt niet (meer). Vertel het ons svp. " & ErBnaam)
            Err.Clear()
        End Try
    End Sub

    Private Sub tsmLogiSalBestellen_Click(sender As System.Object, e As System.EventArgs) Handles tsmLogiSalBestellen.Click
        Try
            ErBnaam = "https://www.salarisleverancier.example/logisal/mogelijkheden/online-salarissoftware/logisal-bestellen/"
            Process.Start(ErBnaam)
        Catch ex As Exception
            MessageBox.Show("Deze link werkt niet (meer). Vertel het ons svp. " & ErBnaam)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Each UPA handler starts the same upa.exe. They differ only in the keuzeMenu value saved
    ''' first: 84 here, 79 for AGH, 80 for AZL, 78 for PGB, 71 for Zorg, 83 for TKP, 85 for SAG, 87
    ''' for PMT and 86 for CAP.
    ''' </summary>
    Private Sub tsmUpaVoorCentric_Click(sender As Object, e As EventArgs) Handles tsmUpaVoorCentric.Click
        Try
            Fase = 768
            ErBnaam = ""
            If instellingen.multiUser = "199959" Then
                gebruiker.ReadFile(instellingen, gebruiker.loginNaam)
            Else
                instellingen.ReadFile()
            End If
            Fase = 830
            ' When the module is already in use the handler returns after the notice. Nothing is
            ' downloaded, the settings are not rewritten and no second upa.exe is started,
            ' whichever button the user picks.
            If CheckModuleAlInGebruik("UPA") Then
                MessageBox.Show("LogiSal UPA staat al open. Klik op OK en activeer UPA in uw taakbalk.", "Module dubbel", MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation)
                Return
            End If
            Fase = 840
            ' The download call comes after the in-use check, so it is only attempted when the
            ' check reports the module free.
            Call DownloadNieuwsteVersieBerichtenverkeer("UPA")
            instellingen.keuzeMenu = "84"
            instellingen.WriteFile(gebruiker)
            ErBnaam = Pad & "upa.exe"
            Process.Start(ErBnaam, gebruiker.loginNaam)
            ' Fase 899 is only reached if Process.Start returned without throwing.
            Fase = 899
        Catch ex As Exception
            ErModule = "LS_LogiSalStart - frm_HoofdMenu - UpaVoorCentric"
            Call ErPres()
        End Try
    End Sub

    ''' <summary>
    ''' Same steps as the Centric handler, saving keuzeMenu "79", with Fase left at 820 after a
    ''' successful launch.
    ''' </summary>
    Private Sub tsmUpaVoorAGH_Click(sender As Object, e As EventArgs) Handles tsmUpaVoorAGH.Click
        Try
            Fase = 728
            ErBnaam = ""
            If instellingen.multiUser = "199959" Then
                gebruiker.ReadFile(instellingen, gebruiker.loginNaam)
            Else
                instellingen.ReadFile()
            End If
            Fase = 800
            If CheckModuleAlInGebruik("UPA") Then
                MessageBox.Show("LogiSal UPA staat al open. Klik op OK en activeer UPA in uw taakbalk.", "Module dubbel", MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation)
                Return
            End If
            Fase = 810
            Call DownloadNieuwsteVersieBerichtenverkeer("UPA")
            Fase = 820
            instellingen.keuzeMenu = "79"
            instellingen.WriteFile(gebruiker)
            ErBnaam = Pad & "upa.exe"
            Process.Start(ErBnaam, gebruiker.loginNaam)
        Catch ex As Exception
            ErModule = "LS_LogiSalStart - frm_HoofdMenu - UpaVoorAgh"
            Call ErPres()
        End Try

    End Sub

    ''' <summary>
    ''' Same steps as the Centric handler, saving keuzeMenu "80".
    ''' </summary>
    Private Sub tsmUpaVoorAZL_Click(sender As Object, e As EventArgs) Handles tsmUpaVoorAZL.Click
        Try
            Fase = 728
            ErBnaam = ""
            If instellingen.multiUser = "199959" Then
                gebruiker.ReadFile(instellingen, gebruiker.loginNaam)
            Else
                instellingen.ReadFile()
            End If
            Fase = 830
            If CheckModuleAlInGebruik("UPA") Then
                MessageBox.Show("LogiSal UPA staat al open. Klik op OK en activeer UPA in uw taakbalk.", "Module dubbel", MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation)
                Return
            End If
            Fase = 840
            Call DownloadNieuwsteVersieBerichtenverkeer("UPA")
            instellingen.keuzeMenu = "80"
            instellingen.WriteFile(gebruiker)
            ErBnaam = Pad & "upa.exe"
            Process.Start(ErBnaam, gebruiker.loginNaam)
            Fase = 899
        Catch ex As Exception
            ErModule = "LS_LogiSalStart - frm_HoofdMenu - UpaVoorAzl"
            Call ErPres()
        End Try
    End Sub

    Private Sub tsmUPAvoorPGB_Click(sender As Object, e As EventArgs) Handles tsmUPAvoorPGB.Click
        Try
            Fase = 800
            ErBnaam = ""

            Fase = 801
            ' Here the in-use check comes before the settings are read, so when UPA is already
            ' open the settings file is not loaded at all.
            If CheckModuleAlInGebruik("UPA") Then
                MessageBox.Show("LogiSal UPA staat al open. Klik op OK en activeer UPA in uw taakbalk.", "Module dubbel", MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation)
                Return
            End If
            Fase = 803
            If instellingen.multiUser = "199959" Then
                gebruiker.ReadFile(instellingen, gebruiker.loginNaam)
            Else
                instellingen.ReadFile()
            End If
            Fase = 809
            Call DownloadNieuwsteVersieBerichtenverkeer("UPA")
            Fase = 811
            instellingen.keuzeMenu = "78"
            instellingen.WriteFile(gebruiker)
            Fase = 817
            ' UPA.EXE in capitals names the same file as upa.exe, since Windows file names are not
            ' case-sensitive by default.
            ErBnaam = Pad & "UPA.EXE"
            Process.Start(ErBnaam, gebruiker.loginNaam)
        Catch ex As Exception
            ErModule = "LS_LogiSalStart - frm_HoofdMenu - UPAvoorPGB_Click"
            Call ErPres()
        End Try
    End Sub

    Private Sub tsmUpaVoorZorg_Click(sender As Object, e As EventArgs) Handles tsmUpaVoorZorg.Click
        Try
            Fase = 800
            ErBnaam = ""

            Fase = 801
            ' As in the PGB handler, the in-use check precedes the settings read; this handler
            ' saves keuzeMenu "71".
            If CheckModuleAlInGebruik("UPA") Then
                MessageBox.Show("LogiSal UPA staat al open. Klik op OK en activeer UPA in uw taakbalk.", "Module dubbel", MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation)
                Return
            End If
            Fase = 803
            If instellingen.multiUser = "199959" Then
                gebruiker.ReadFile(instellingen, gebruiker.loginNaam)
            Else
                instellingen.ReadFile()
            End If
            Fase = 809
            Call DownloadNieuwsteVersieBerichtenverkeer("UPA")
            Fase = 811
            instellingen.keuzeMenu = "71"
            instellingen.WriteFile(gebruiker)
            Fase = 817
            ErBnaam = Pad & "UPA.EXE"
            Process.Start(ErBnaam, gebruiker.loginNaam)
        Catch ex As Exception
            ErModule = "LS_LogiSalStart - frm_HoofdMenu - UPAvoorPFZW"
            Call ErPres()
        End Try
    End Sub

    ''' <summary>
    ''' Same steps as the Centric handler, saving keuzeMenu "83".
    ''' </summary>
    Private Sub tsmUpaVoorTkp_Click(sender As Object, e As EventArgs) Handles tsmUpaVoorTkp.Click
        Try
            Fase = 731
            ErBnaam = ""
            If instellingen.multiUser = "199959" Then
                gebruiker.ReadFile(instellingen, gebruiker.loginNaam)
            Else
                instellingen.ReadFile()
            End If
            Fase = 830
            If CheckModuleAlInGebruik("UPA") Then
                MessageBox.Show("LogiSal UPA staat al open. Klik op OK en activeer UPA in uw taakbalk.", "Module dubbel", MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation)
                Return
            End If
            Fase = 840
            Call DownloadNieuwsteVersieBerichtenverkeer("UPA")
            instellingen.keuzeMenu = "83"
            instellingen.WriteFile(gebruiker)
            ErBnaam = Pad & "upa.exe"
            Process.Start(ErBnaam, gebruiker.loginNaam)
            Fase = 899
        Catch ex As Exception
            ErModule = "LS_LogiSalStart - frm_HoofdMenu - UpavoorTkp"
            Call ErPres()
        End Try
    End Sub

    Private Sub tsmUpdateTotaal_Click(sender As System.Object, e As System.EventArgs) Handles tsmUpdateTotaal.Click
        Try
            Fase = 771
            ErBnaam = "updatetotaal"
            ' GetUpdates receives False here and True from the recent-update item; this handler
            ' calls it without asking IsNewVersionAvailable first.
            Call GetUpdates(False)
        Catch ex As Exception
            ErModule = "LS_LogiSalStart - frm_HoofdMenu - tsmUpdateTotaal_Click"
            Call ErPres()
        End Try
    End Sub

    Private Sub tsmUpdateRecent_Click(sender As System.Object, e As System.EventArgs) Handles tsmUpdateRecent.Click
        ' GetUpdates(True) only runs when IsNewVersionAvailable reports a newer version; otherwise
        ' the user is told the installed version is already the latest.
        If IsNewVersionAvailable() Then
            Call GetUpdates(True)
        Else
            MessageBox.Show("U heeft reeds de laatste versie van Logisal.")
        End If
    End Sub

    Private Sub tsmHerzienWab_Click(sender As System.Object, e As System.EventArgs) Handles tsmHerzienWab.Click
        Try
            ' wabjaar.exe is started with the login name, with no settings or Fase bookkeeping.
            ErBnaam = Pad & "wabjaar.exe"
            Process.Start(ErBnaam, gebruiker.loginNaam)
        Catch ex As Exception
            ' Any failure to start it is reported as the module not being found, then Err is
            ' cleared.
            MessageBox.Show("Module 30% herziening WAB niet gevonden. ")
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Same steps as the Centric handler, saving keuzeMenu "85".
    ''' </summary>
    Private Sub tsmUpaVoorSAG_Click(sender As Object, e As EventArgs) Handles tsmUpaVoorSAG.Click
        Try
            Fase = 731
            ErBnaam = ""
            If instellingen.multiUser = "199959" Then
                gebruiker.ReadFile(instellingen, gebruiker.loginNaam)
            Else
                instellingen.ReadFile()
            End If
            Fase = 830
            If CheckModuleAlInGebruik("UPA") Then
                MessageBox.Show("LogiSal UPA staat al open. Klik op OK en activeer UPA in uw taakbalk.", "Module dubbel", MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation)
                Return
            End If
            Fase = 840
            Call DownloadNieuwsteVersieBerichtenverkeer("UPA")
            instellingen.keuzeMenu = "85"
            instellingen.WriteFile(gebruiker)
            ErBnaam = Pad & "upa.exe"
            Process.Start(ErBnaam, gebruiker.loginNaam)
            Fase = 899
        Catch ex As Exception
            ErModule = "LS_LogiSalStart - frm_HoofdMenu - UpavoorSAG"
            Call ErPres()
        End Try
    End Sub

    ''' <summary>
    ''' Same steps as the other UPA handlers with keuzeMenu "87", but neither Fase nor ErBnaam is
    ''' updated, so on failure those fields keep values left by earlier code.
    ''' </summary>
    Private Sub TsmUpaVoorPMT_Click(sender As System.Object, e As System.EventArgs) Handles tsmUpaVoorPMT.Click
        Try
            If instellingen.multiUser = "199959" Then
                gebruiker.ReadFile(instellingen, gebruiker.loginNaam)
            Else
                instellingen.ReadFile()
            End If

            If CheckModuleAlInGebruik("UPA") Then
                MessageBox.Show("LogiSal UPA staat al open. Klik op OK en activeer UPA in uw taakbalk.", "Module dubbel", MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation)
                Return
            End If

            DownloadNieuwsteVersieBerichtenverkeer("UPA")
            instellingen.keuzeMenu = "87"
            instellingen.WriteFile(gebruiker)
            Process.Start(Pad & "upa.exe", gebruiker.loginNaam)
        Catch ex As Exception
            ErModule = "LS_LogiSalStart - frm_HoofdMenu - UpaVoorPMT"
            Call ErPres()
        End Try
    End Sub

    ''' <summary>
    ''' Same steps as the Centric handler, saving keuzeMenu "86".
    ''' </summary>
    Private Sub tsmUpaCap_Click(sender As System.Object, e As System.EventArgs) Handles tsmUpaCap.Click
        Try
            Fase = 731
            ErBnaam = ""
            If instellingen.multiUser = "199959" Then
                gebruiker.ReadFile(instellingen, gebruiker.loginNaam)
            Else
                instellingen.ReadFile()
            End If
            Fase = 830
            If CheckModuleAlInGebruik("UPA") Then
                MessageBox.Show("LogiSal UPA staat al open. Klik op OK en activeer UPA in uw taakbalk.", "Module dubbel", MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation)
                Return
            End If
            Fase = 840
            Call DownloadNieuwsteVersieBerichtenverkeer("UPA")
            instellingen.keuzeMenu = "86"
            instellingen.WriteFile(gebruiker)
            ErBnaam = Pad & "upa.exe"
            Process.Start(ErBnaam, gebruiker.loginNaam)
            Fase = 899
        Catch ex As Exception
            ErModule = "LS_LogiSalStart - frm_HoofdMenu - UpavoorCAP"
            Call ErPres()
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Prepares the settings and opens the employer selection form. LeesWgDex runs first, then the
    ''' shared settings are reloaded, because multiUser, which is tested below, comes from that
    ''' file.
    ''' </summary>
    Private Sub TsmiStp_Click(sender As Object, e As EventArgs) Handles TsmiStp.Click
        Try
            Call LeesWgDex()
            instellingen.ReadFile()
            ' A False result from ControleerSleutel ends the handler before user data is read or
            ' the form is shown.
            If Not ControleerSleutel() Then Exit Sub
            ' The per-user file is read in every mode, but its values are only copied into the
            ' settings when multiUser equals "199959".
            gebruiker.ReadFile(instellingen, gebruiker.loginNaam)
            If instellingen.multiUser = "199959" Then
                ' The last-opened employer and employee and their ordering are copied from the
                ' user record, so the settings hold this user's choices before
                ' GebruikerNaarInstelling runs.
                instellingen.werkGeverLaatstGeopend = gebruiker.werkGeverLaatstGeopend
                instellingen.werkGeverVolgorde = gebruiker.werkGeverVolgorde
                instellingen.werkNemerLaatstGeopend = gebruiker.werkNemerLaatstGeopend
                instellingen.werkNemerVolgorde = gebruiker.werkNemerVolgorde
                Call GebruikerNaarInstelling()
            End If
            ' The form is opened with Show, which is modeless, so this handler returns at once and
            ' the main menu stays usable.
            Dim frmKies As New frm_01EmployerKies
            frmKies.Show()
        Catch ex As Exception
            ErModule = "LS_LogiSalStart - frm_HoofdMenu - TsmiStp_Click"
            Call ErPres()
        End Try
    End Sub
End Class
