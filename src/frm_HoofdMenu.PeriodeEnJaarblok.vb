' Menu handlers for the main form that mostly start a separate program from the folder in Pad,
' passing the current login name as the command-line argument. Each handler sets Fase before its
' risky steps and, on any exception, names itself in ErModule and calls ErPres. Several handlers
' first reload settings, store a keuzeMenu code with instellingen.WriteFile and only then start
' the program, so the code is stored before the launch. The loonstaat.exe handlers append a report
' number after the login name, and two handlers show instructions only.
Imports LogiSal

Partial Public Class frm_HoofdMenu
    Inherits System.Windows.Forms.Form

    Private Sub BetalenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BetalenToolStripMenuItem.Click
        ' The catch block leaves Fase untouched, so after a failure it still holds the number of
        ' the last step reached.
        Try
            Fase = 720
            ErBnaam = ""
            ' Pad is joined without a separator, so it must already end with one for the path to
            ' resolve.
            ErBnaam = Pad & "betalen.exe"
            ' If the executable is missing or cannot start, Process.Start throws and the catch
            ' below reports it instead of the menu crashing.
            Process.Start(ErBnaam, gebruiker.loginNaam)
        Catch ex As Exception
            ErModule = ("LS_LogiSalStart - frm_HoofdMenu - BetalenToolStripMenuItem_Click")
            ErPres()
        End Try
    End Sub

    Private Sub LoonaangifteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LoonaangifteToolStripMenuItem.Click
        Try
            Fase = 722
            ' Clearing ErBnaam first means that a failure in the check or download below leaves it
            ' empty instead of holding a path left by an earlier handler.
            ErBnaam = ""

            'WAARSCHUWINGSSCHERMPJE LOONAANGIFTE REEDS OPEN

            Fase = 800
            ' The check runs before the download, so a second instance is neither started nor
            ' triggers a download.
            If CheckModuleAlInGebruik("loonaangifte") = True Then
                ' The OK or Cancel result is ignored; the handler exits either way.
                MessageBox.Show("LogiSal Loonaangifte staat al open. Klik op OK en activeer Loonaangifte in uw taakbalk.", "Module dubbel", MessageBoxButtons.OKCancel, MessageBoxIcon.Warning)
                Exit Sub
            End If

            ' Separate Fase values 806 and 809 tell a failed download apart from a failed launch.
            Fase = 806
            ' The download call returns before the launch below, so the program is started only
            ' after it finishes without throwing.
            DownloadNieuwsteVersieBerichtenverkeer("LA")

            Fase = 809
            ErBnaam = Pad & "loonaangifte.exe"
            Process.Start(ErBnaam, gebruiker.loginNaam)
        Catch ex As Exception
            ErModule = ("LS_LogiSalStart - frm_HoofdMenu - LoonaangifteToolStripMenuItem_Click")
            ErPres()
        End Try
    End Sub

    Private Sub JounaalToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles JounaalToolStripMenuItem.Click
        Try
            Fase = 723
            ErBnaam = ""
            ErBnaam = Pad & "Journaal.exe"
            Process.Start(ErBnaam, gebruiker.loginNaam)
        Catch ex As Exception
            ErModule = ("LS_LogiSalStart - frm_HoofdMenu - JounaalToolStripMenuItem_Click")
            ErPres()
        End Try
    End Sub

    Private Sub ProformaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ProformaToolStripMenuItem.Click
        Try
            Fase = 724
            ErBnaam = ""
            ' No program is started; the handler only points the user to where Proforma is found.
            MessageBox.Show("Ga naar Bereken." & Environment.NewLine & "Als u de berekening (bruto/netto) in het scherm heeft staan vindt u rechtsonder een knop Proforma." & Environment.NewLine & "U kunt deze printen (eerst naar scherm) zonder de boeking te maken." & Environment.NewLine & Environment.NewLine & "Achteraf (na het boeken) kan ook. Ga naar Printen Slips." & Environment.NewLine & "Selecteer de werknemer en klik op de knop Kostprijs.", "LogiSal Proforma", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            ErModule = ("LS_LogiSalStart - frm_HoofdMenu - ProformaToolStripMenuItem_Click")
            ErPres()
        End Try
    End Sub

    Private Sub SpecificatieVanDeKostprijsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SpecificatieVanDeKostprijsToolStripMenuItem.Click
        Try
            Fase = 725
            ErBnaam = ""
            ' Shows instructions only, under the same caption as the Proforma message.
            MessageBox.Show("Een specificatie van de kostprijs wordt gepresenteerd bij de boeking" & Environment.NewLine & "Maar het kan ook achteraf (na de boeking)." & Environment.NewLine & "Ga naar Printen Slips en selecteer de werknemer die u wenst." & Environment.NewLine & "Klik daarna op de knop Kostprijs.", "LogiSal Proforma", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            ErModule = ("LS_LogiSalStart - frm_HoofdMenu - SpecificatieVanDeKostprijsToolStripMenuItem_Click")
            ErPres()
        End Try
    End Sub

    Private Sub CorrigerenWerkgeverspremiesEnToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CorrigerenWerkgeverspremiesEnToolStripMenuItem.Click
        Try
            Fase = 726
            ' ErBnaam is assigned before anything can throw, so no reset to an empty string is
            ' needed here.
            ErBnaam = Pad & "premiekorr.exe"
            Process.Start(ErBnaam, gebruiker.loginNaam)
        Catch ex As Exception
            ErModule = ("LS_LogiSalStart - frm_HoofdMenu - CorrigerenWerkgeverspremiesEnToolStripMenuItem_Click")
            ErPres()
        End Try
    End Sub

    Private Sub WijzigenPeriodedatumInBoekingenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles WijzigenPeriodedatumInBoekingenToolStripMenuItem.Click
        Try
            Fase = 727
            ErBnaam = Pad & "wijzigdatum.exe"
            Process.Start(ErBnaam, gebruiker.loginNaam)
        Catch ex As Exception
            ErModule = ("LS_LogiSalStart - frm_HoofdMenu - WijzigenPeriodedatumInBoekingenToolStripMenuItem_Click")
            ErPres()
        End Try
    End Sub

    Private Sub AOOLPToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AOOLPToolStripMenuItem.Click
        Try
            Fase = 729
            ErBnaam = ""
            ' Exactly one of two reads runs before the write: when multiUser equals "199959" the
            ' per-user read gets instellingen and the login name, otherwise instellingen reads
            ' itself.
            If instellingen.multiUser = "199959" Then
                gebruiker.ReadFile(instellingen, gebruiker.loginNaam)
            Else
                instellingen.ReadFile()
            End If
            ' The menu code is set after the read so the read cannot overwrite it, and written
            ' before the launch.
            instellingen.keuzeMenu = "67"
            instellingen.WriteFile(gebruiker)
            ' Fase 809 is also used in the Loonaangifte handler, so the Fase value alone does not
            ' identify the handler; ErModule does.
            Fase = 809
            ' The "DIV" download finishes before PloDiv.exe is started, as with the "LA" download
            ' for Loonaangifte.
            DownloadNieuwsteVersieBerichtenverkeer("DIV")
            Fase = 810
            ErBnaam = Pad & "PloDiv.exe"
            Process.Start(ErBnaam, gebruiker.loginNaam)
        Catch ex As Exception
            ErModule = ("LS_LogiSalStart - frm_HoofdMenu - AOOLPToolStripMenuItem_Click")
            ErPres()
        End Try
    End Sub

    Private Sub LoonstaatTipToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LoonstaatTipToolStripMenuItem.Click
        Try
            Fase = 731
            ErBnaam = ""
            ' On a case-insensitive file system this is the same executable that the handlers
            ' further down start as loonstaat.exe, but here without a report number.
            ErBnaam = Pad & "LoonStaat.exe"
            Process.Start(ErBnaam, gebruiker.loginNaam)
        Catch ex As Exception
            ErModule = ("LS_LogiSalStart - frm_HoofdMenu - LoonstaatTipToolStripMenuItem_Click")
            ErPres()
        End Try
    End Sub

    Private Sub OverzichtGrondslagenEnPremiesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OverzichtGrondslagenEnPremiesToolStripMenuItem.Click
        Try
            Fase = 730
            ErBnaam = Pad & "grondies.exe"
            Process.Start(ErBnaam, gebruiker.loginNaam)
        Catch ex As Exception
            ErModule = ("LS_LogiSalStart - frm_HoofdMenu - OverzichtGrondslagenEnPremiesToolStripMenuItem_Click")
            ErPres()
        End Try
    End Sub

    Private Sub VerzamelloonstaatToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VerzamelloonstaatToolStripMenuItem.Click
        Try
            Fase = 732
            ErBnaam = ""
            ErBnaam = Pad & "VerzamelLoonStaat.exe"
            Process.Start(ErBnaam, gebruiker.loginNaam)
        Catch ex As Exception
            ErModule = ("LS_LogiSalStart - frm_HoofdMenu - VerzamelloonstaatToolStripMenuItem_Click")
            ErPres()
        End Try
    End Sub

    ''' <summary>
    ''' This handler and the Eindheffing handler start the same eindheffing.exe; they differ only in
    ''' the keuzeMenu code they store.
    ''' </summary>
    Private Sub AfdrachtverminderingNietLoongerelateerdToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AfdrachtverminderingNietLoongerelateerdToolStripMenuItem.Click
        Try
            Fase = 733
            ErBnaam = ""
            If instellingen.multiUser = "199959" Then
                gebruiker.ReadFile(instellingen, gebruiker.loginNaam)
            Else
                instellingen.ReadFile()
            End If
            ' Code "21" here versus "20" in the Eindheffing handler is the only thing that
            ' separates the two menu entries.
            instellingen.keuzeMenu = "21"
            instellingen.WriteFile(gebruiker)
            ErBnaam = Pad & "eindheffing.exe"
            Process.Start(ErBnaam, gebruiker.loginNaam)
        Catch ex As Exception
            ErModule = ("LS_LogiSalStart - frm_HoofdMenu - AfdrachtverminderingNietLoongerelateerdToolStripMenuItem_Click")
            ErPres()
        End Try
    End Sub

    Private Sub EindheffingToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EindheffingToolStripMenuItem.Click
        Try
            Fase = 734
            ErBnaam = ""
            If instellingen.multiUser = "199959" Then
                gebruiker.ReadFile(instellingen, gebruiker.loginNaam)
            Else
                instellingen.ReadFile()
            End If
            instellingen.keuzeMenu = "20"
            ' The write must come before Process.Start so the stored code is already in place when
            ' eindheffing.exe starts.
            instellingen.WriteFile(gebruiker)
            ErBnaam = Pad & "eindheffing.exe"
            Process.Start(ErBnaam, gebruiker.loginNaam)
        Catch ex As Exception
            ErModule = ("LS_LogiSalStart - frm_HoofdMenu - EindheffingToolStripMenuItem_Click")
            ErPres()
        End Try
    End Sub

    Private Sub JaaropgavenWerknemersToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles JaaropgavenWerknemersToolStripMenuItem.Click
        Try
            Fase = 735
            ErBnaam = Pad & "jaaropgaaf.exe"
            Process.Start(ErBnaam, gebruiker.loginNaam)
        Catch ex As Exception
            ErModule = ("LS_LogiSalStart - frm_HoofdMenu - JaaropgavenWerknemersToolStripMenuItem_Click")
            ErPres()
        End Try
    End Sub

    ''' <summary>
    ''' This method has no Handles clause, so no menu item is connected to it automatically.
    ''' </summary>
    Private Sub JaarloonopgaafBelastingdienstToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Try
            Fase = 736
            ErBnaam = ""
            ' PerformClick raises btnLA's Click synchronously, so an exception its handler lets
            ' through is caught and reported here under this method's name.
            btnLA.PerformClick()
        Catch ex As Exception
            ErModule = ("LS_LogiSalStart - frm_HoofdMenu - JaarloonopgaafBelastingdienstToolStripMenuItem_Click")
            ErPres()
        End Try
    End Sub

    Private Sub AutomatischeLoonsverhogingToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AutomatischeLoonsverhogingToolStripMenuItem.Click
        Try
            Fase = 738
            ErBnaam = Pad & "opslag.exe"
            Process.Start(ErBnaam, gebruiker.loginNaam)
        Catch ex As Exception
            ErModule = ("LS_LogiSalStart - frm_HoofdMenu - AutomatischeLoonsverhogingToolStripMenuItem_Click")
            ErPres()
        End Try
    End Sub

    Private Sub BelangrijkNieuwsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BelangrijkNieuwsToolStripMenuItem.Click
        Try
            Fase = 739
            ErBnaam = ""
            ' Delegates to the LeesMij handler with the same sender and arguments, so both menu
            ' entries behave identically.
            LeesMijToolStripMenuItem_Click(sender, e)
        Catch ex As Exception
            ErModule = ("LS_LogiSalStart - frm_HoofdMenu - BelangrijkNieuwsToolStripMenuItem_Click")
            ErPres()
        End Try
    End Sub

    Private Sub ImporterenAdmnistratiesWgWnLogiSalVorigJaarToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ImporterenAdmnistratiesWgWnLogiSalVorigJaarToolStripMenuItem.Click
        Try
            Fase = 741
            ErBnaam = Pad & "impadm.exe"
            Process.Start(ErBnaam, gebruiker.loginNaam)
        Catch ex As Exception
            ErModule = ("LS_LogiSalStart - frm_HoofdMenu - ImporterenAdmnistratiesWgWnLogiSalVorigJaarToolStripMenuItem_Click")
            ErPres()
        End Try
    End Sub

    ''' <summary>
    ''' The four checklist handlers all start instell.exe; only the keuzeMenu code (10, 29, 28 or
    ''' 32) differs between them.
    ''' </summary>
    Private Sub ChecklistAlgemeenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ChecklistAlgemeenToolStripMenuItem.Click
        Try
            Fase = 742
            ErBnaam = ""
            If instellingen.multiUser = "199959" Then
                gebruiker.ReadFile(instellingen, gebruiker.loginNaam)
            Else
                instellingen.ReadFile()
            End If
            ' Code "10" is stored before launch, following the same read, set, write, start order
            ' as the other settings-based handlers.
            instellingen.keuzeMenu = "10"
            instellingen.WriteFile(gebruiker)
            ErBnaam = Pad & "instell.exe"
            Process.Start(ErBnaam, gebruiker.loginNaam)
        Catch ex As Exception
            ErModule = ("LS_LogiSalStart - frm_HoofdMenu - ChecklistAlgemeenToolStripMenuItem_Click")
            ErPres()
        End Try
    End Sub

    Private Sub ChecklistBoekingenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ChecklistBoekingenToolStripMenuItem.Click
        Try
            Fase = 743
            ErBnaam = ""
            If instellingen.multiUser = "199959" Then
                gebruiker.ReadFile(instellingen, gebruiker.loginNaam)
            Else
                instellingen.ReadFile()
            End If
            ' Code "29"; the write must precede the launch for the same reason as above.
            instellingen.keuzeMenu = "29"
            instellingen.WriteFile(gebruiker)
            ErBnaam = Pad & "instell.exe"
            Process.Start(ErBnaam, gebruiker.loginNaam)
        Catch ex As Exception
            ErModule = ("LS_LogiSalStart - frm_HoofdMenu - ChecklistBoekingenToolStripMenuItem_Click")
            ErPres()
        End Try
    End Sub

    Private Sub ChecklistLoonaangiftenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ChecklistLoonaangiftenToolStripMenuItem.Click
        Try
            Fase = 744
            ErBnaam = ""
            If instellingen.multiUser = "199959" Then
                gebruiker.ReadFile(instellingen, gebruiker.loginNaam)
            Else
                instellingen.ReadFile()
            End If
            ' Code "28" is the only difference from the other checklist handlers.
            instellingen.keuzeMenu = "28"
            instellingen.WriteFile(gebruiker)
            ErBnaam = Pad & "instell.exe"
            Process.Start(ErBnaam, gebruiker.loginNaam)
        Catch ex As Exception
            ErModule = ("LS_LogiSalStart - frm_HoofdMenu - ChecklistLoonaangiftenToolStripMenuItem_Click")
            ErPres()
        End Try
    End Sub
    Private Sub ChecklistPensioenaangiftenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ChecklistPensioenaangiftenToolStripMenuItem.Click
        Try
            Fase = 745
            ErBnaam = ""
            If instellingen.multiUser = "199959" Then
                gebruiker.ReadFile(instellingen, gebruiker.loginNaam)
            Else
                instellingen.ReadFile()
            End If
            ' Code "32" is the only difference from the other checklist handlers.
            instellingen.keuzeMenu = "32"
            instellingen.WriteFile(gebruiker)
            ErBnaam = Pad & "instell.exe"
            Process.Start(ErBnaam, gebruiker.loginNaam)
        Catch ex As Exception
            ErModule = ("LS_LogiSalStart - frm_HoofdMenu - ChecklistPensioenaangiftenToolStripMenuItem_Click")
            ErPres()
        End Try
    End Sub

    Private Sub NotitiesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NotitiesToolStripMenuItem.Click
        Try
            Fase = 746
            ErBnaam = ""
            ' Settings are reloaded but neither keuzeMenu nor WriteFile is touched, so whatever
            ' code was loaded stays stored.
            If instellingen.multiUser = "199959" Then
                gebruiker.ReadFile(instellingen, gebruiker.loginNaam)
            Else
                instellingen.ReadFile()
            End If
            ErBnaam = Pad & "notities.exe"
            Process.Start(ErBnaam, gebruiker.loginNaam)
        Catch ex As Exception
            ErModule = ("LS_LogiSalStart - frm_HoofdMenu - NotitiesToolStripMenuItem_Click")
            ErPres()
        End Try
    End Sub

    Private Sub MutatielijstBoekingenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MutatielijstBoekingenToolStripMenuItem.Click
        Try
            Fase = 747
            ErBnaam = ""
            ' loonstaat.exe takes a second argument after the login name; this handler and the
            ' next two differ only in that number (73, 74 or 75).
            ErBnaam = Pad & "loonstaat.exe"
            ' For a login name "jan" the argument string becomes "jan 73".
            Process.Start(ErBnaam, gebruiker.loginNaam + " 73")
        Catch ex As Exception
            ErModule = ("LS_LogiSalStart - frm_HoofdMenu - MutatielijstBoekingenToolStripMenuItem_Click")
            ErPres()
        End Try
    End Sub

    Private Sub BoekingenPerLooncodeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BoekingenPerLooncodeToolStripMenuItem.Click
        Try
            Fase = 748
            ErBnaam = ""
            ErBnaam = Pad & "loonstaat.exe"
            ' In VB + binds tighter than &, so loginNaam + " " is joined first and & then turns 74
            ' into text; for "jan" this gives "jan 74", the same form as the other two handlers.
            Process.Start(ErBnaam, gebruiker.loginNaam + " " & 74)
        Catch ex As Exception
            ErModule = ("LS_LogiSalStart - frm_HoofdMenu - BoekingenPerLooncodeToolStripMenuItem_Click")
            ErPres()
        End Try
    End Sub

    Private Sub DiverseGegevensPerBoekingToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DiverseGegevensPerBoekingToolStripMenuItem.Click
        Try
            Fase = 749
            ErBnaam = ""
            ErBnaam = Pad & "loonstaat.exe"
            ' Report number 75, passed the same way as 73 and 74 above.
            Process.Start(ErBnaam, gebruiker.loginNaam + " 75")
        Catch ex As Exception
            ErModule = ("LS_LogiSalStart - frm_HoofdMenu - DiverseGegevensPerBoekingToolStripMenuItem_Click")
            ErPres()
        End Try
    End Sub

End Class
