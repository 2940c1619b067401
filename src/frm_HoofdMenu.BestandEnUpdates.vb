' Handles the main menu's housekeeping. It restores and saves the window's size and position as
' one settings string, and it runs a once-a-day update check that can hand over to an external
' updater or, in the demo version, show a tip. It also serves menu items that open dialogs, launch
' companion executables with the login name, or forward to the main buttons. Settings are shared
' through the instellingen and gebruiker objects. When multiUser holds the marker value, they are
' re-read from the user record before any write. Each handler sets Fase and ErModule so that
' ErPres has the stage and location if an exception occurs.
Imports System.Data.OleDb
Imports System.IO
Imports System.Data.SqlClient
Imports System.Net.Mail
Imports System.Security.Permissions
Imports System.Security.Cryptography
Imports LogiSal.DataClasses
Imports LogiSal.GeneralFunctions

Partial Public Class frm_HoofdMenu
    Inherits Form

#Region "Bewerking op het formulier"

    ''' <summary>
    ''' zet de scherminstellingen van het formulier
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub GetSchermInstellingen()
        ' The setting has the form written by SetSchermInstellingen, e.g.
        ' "SM=0/SH=600/SB=800/ST=10/SL=20/".
        Dim schermInstelling As String = LogiSal.GeneralFunctions.instellingen.StartSchermInstelling
        Try

            Me.WindowState = FormWindowState.Normal
            ' Index 3 is the flag right after "SM=". A "1" means the window was maximized, so size
            ' and position are not parsed.
            If schermInstelling.Substring(3, 1) = "1" Then
                Fase = 5
                Me.WindowState = FormWindowState.Maximized
            Else
                Dim schermTop As Integer
                Dim schermLeft As Integer
                Dim start As Integer
                Dim eindig As Integer
                Dim tekst As String

                Fase = 10
                ' InStr is 1-based, so start is the 1-based position of "=", which is the 0-based
                ' index of the first digit. In the example, "/SH=" is found at 5, start = 8, and
                ' the next "/" is at 12. Substring(8, 12-8-1) = "600".
                start = InStr(schermInstelling, "/SH=") + 3
                eindig = InStr(start + 1, schermInstelling, "/")
                tekst = schermInstelling.Substring(start, eindig - start - 1)
                ' A negative height gives 0, which falls below the 100 minimum further on and
                ' makes the window maximize.
                If InStr(tekst, "-") > 0 Then
                    SchermHoogte = 0
                Else
                    SchermHoogte = ConvertToInt32(tekst.Trim())
                End If

                Fase = 20
                start = InStr(schermInstelling, "/SB=") + 3
                eindig = InStr(start + 1, schermInstelling, "/")
                tekst = schermInstelling.Substring(start, eindig - start - 1)
                tekst = tekst.Replace("-", "")
                If InStr(tekst, "-") > 0 Then
                    SchermBreedte = 0
                Else
                    SchermBreedte = ConvertToInt32(tekst.Trim())
                End If

                ' Below 100 pixels in either direction the stored size is treated as unusable. The
                ' window maximizes and top/left are not applied.
                If SchermHoogte < 100 Or SchermBreedte < 100 Then
                    Me.WindowState = FormWindowState.Maximized
                    Exit Sub
                End If

                If Me.WindowState = FormWindowState.Minimized Then
                    Me.WindowState = FormWindowState.Maximized
                Else
                    Me.Height = SchermHoogte
                    Me.Width = SchermBreedte
                End If

                Fase = 30
                ' Top and Left are parsed without the minus check, so negative values are applied
                ' as stored.
                start = InStr(schermInstelling, "/ST=") + 3
                eindig = InStr(start + 1, schermInstelling, "/")
                schermTop = ConvertToInt32(schermInstelling.Substring(start, eindig - start - 1))
                Me.Top = schermTop

                Fase = 40
                start = InStr(schermInstelling, "/SL=") + 3
                eindig = InStr(start + 1, schermInstelling, "/")
                schermLeft = ConvertToInt32(schermInstelling.Substring(start, eindig - start - 1))
                Me.Left = schermLeft
            End If

        Catch ex As Exception
            ' Any parse failure, such as a missing key or a non-numeric value, lands here. Size or
            ' position fields set before the failure stay in effect.
            ErModule = "LS_LogiSalStart - frm_HoofdMenu - GetSchermInstellingen"
            ErPres()
        End Try
    End Sub
    ''' <summary>
    ''' Schrijft de scherminstellingen weg.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SetSchermInstellingen()
        Dim schermInstelling As String

        Try
            Fase = 0
            ' A minimized window is not saved, so the next start restores the last normal or
            ' maximized layout.
            If Me.WindowState = FormWindowState.Minimized Then
                Exit Sub
            End If
            ' The string is built in the same order and format that GetSchermInstellingen parses.
            ' The trailing "/" closes the last value for its InStr search.
            schermInstelling = "SM="
            Fase = 5
            If Me.WindowState = FormWindowState.Maximized Then
                schermInstelling = schermInstelling & "1"
            Else
                schermInstelling = schermInstelling & "0"
            End If

            Fase = 7
            schermInstelling = schermInstelling & "/SH=" & Me.Height.ToString()
            schermInstelling = schermInstelling & "/SB=" & Me.Width.ToString()
            schermInstelling = schermInstelling & "/ST=" & Me.Top.ToString()
            schermInstelling = schermInstelling & "/SL=" & Me.Left.ToString()
            schermInstelling = schermInstelling & "/"

            ' The settings file is written only when the layout has changed since it was loaded.
            If instellingen.StartSchermInstelling <> schermInstelling Then

                Fase = 9
                ErBnaam = ""
                ' The stored settings are re-read before the change, so the write carries current
                ' values rather than stale in-memory ones. With the marker value they come from
                ' the user record, otherwise from the shared settings file.
                If instellingen.multiUser = "199959" Then
                    gebruiker.ReadFile(instellingen, gebruiker.loginNaam)
                Else
                    instellingen.ReadFile()
                End If
                instellingen.StartSchermInstelling = schermInstelling

                Pause(1)
                ' In multi-user mode the layout is also put on the user record, and both are
                ' passed to WriteFile.
                If instellingen.multiUser = "199959" Then
                    gebruiker.startschermInstelling = schermInstelling
                End If
                instellingen.WriteFile(gebruiker)
            End If

        Catch ex As Exception
            ErModule = "LS_LogiSalStart - frm_HoofdMenu - SetSchermInstellingen"
            ' Failures while saving are cleared without calling ErPres, so the user sees no
            ' message.
            Err().Clear()
        End Try
    End Sub
#End Region


#Region "Controle openingen gebruiker"

    ''' <summary>
    ''' Gebruikerskeuze bepaalt welke functies er beschikbaar zijn.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub GebruikersToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GebruikersToolStripMenuItem.Click
        Try
            Fase = 863
            ErBnaam = ""

            Dim dialoog As New frm_LijstGebruikers()
            ' The dialog opens 40 pixels below and 20 to the right of the main form. If it would
            ' run past the screen bottom, e.g. top 900 + 40 + height 300 > 1080, newtop becomes 0
            ' and the dialog keeps its default start position.
            Dim newtop As Integer = Me.Top + 40
            If newtop + dialoog.Height > My.Computer.Screen.Bounds.Height Then
                newtop = 0
            End If
            Dim newleft As Integer = Me.Left + 20
            If newtop = 0 Then
            Else
                dialoog.StartPosition = FormStartPosition.Manual
                dialoog.Top = newtop
                dialoog.Left = newleft
            End If
            dialoog.ShowDialog()
            dialoog.Dispose()

        Catch ex As Exception
            ErModule = "LS_LogiSalStart - frm_HoofdMenu - GebruikersToolStripMenuItem_Click"
            ErPres()
        End Try
    End Sub


#End Region


#Region "Updates"

    Private Function GetBoekJaar() As Integer
        Try
            Fase = 865
            ErBnaam = ""
            ErBnaam = Pad & "algperc.fix"

            ' The book year is taken from the 33rd line (index 32) of algperc.fix. A shorter file
            ' throws and lands in the Catch, which returns 0.
            Dim Boekjaar As String = IO.File.ReadAllLines(ErBnaam)(32)

            Dim number As Integer = 1
            ' Text that is not an integer gives 0 instead of an exception.
            If Integer.TryParse(Boekjaar, number) Then
                GetBoekJaar = Convert.ToInt16(Boekjaar)
            Else
                GetBoekJaar = 0
            End If

        Catch ex As Exception
            ErModule = "LS_LogiSalStart - frm_HoofdMenu - GetBoekJaar"
            ErPres()
            GetBoekJaar = 0
        End Try
    End Function

    ''' <summary>
    ''' Kijk of er een nieuwe versie van logisal gedownload kan worden.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub CheckForUpdates()
        Try
            Fase = 866
            ErBnaam = ""

            ' A missing or invalid stored date is replaced with 19 December of last year, so the
            ' day difference below is nonzero and the check runs.
            If Not IsDatum(instellingen.laatsteUpdateCheck) Then
                instellingen.laatsteUpdateCheck = "19-12-" & (Date.Today.Year - 1).ToString()
            End If

            ' Today is built as dd-mm-yyyy with zero padding, e.g. 5 March becomes "05-03-"
            ' followed by the year, matching the stored date format.
            Dim datum As String = AddCharToString(Date.Today.Day.ToString(), "0", 2) & "-" & AddCharToString(Date.Today.Month.ToString(), "0", 2) & "-" & Date.Today.Year

            ' The check runs at most once per calendar day unless IsDeveloper is true. The date is
            ' saved before downloading, so a failure later in the block still counts as that day's
            ' check.
            If IsDeveloper() Or DateDifference(instellingen.laatsteUpdateCheck, datum, returnType.dag) <> 0 Then
                instellingen.laatsteUpdateCheck = datum
                instellingen.WriteFile(gebruiker)

                ' UpdateSilentUpdate runs before IsNewVersionAvailable is asked.
                Dim updates As New RepositoryDownloadSilentUpdate
                updates.UpdateSilentUpdate()
                If IsNewVersionAvailable() Then
                    ' GetUpdates starts the updater and ends the application, so nothing after
                    ' this call runs in that case.
                    GetUpdates(True)
                ElseIf (DemoVersie) Then
                    Dim titel As String = ""
                    titel = "LogiSal Tip"

                    ' The tip index comes from the current second (0–59). The loop subtracts 10
                    ' until it is 13 or less, e.g. 47 → 37 → 27 → 17 → 7, so it always selects an
                    ' entry of the 14-element arrays.
                    Dim Dag As Integer = DateAndTime.Second(Now())
                    While Dag > 13
                        Dag = Dag - 10
                    End While

                    ' tips and links are parallel arrays, and the same index picks the text and
                    ' its web page.
                    Dim tips As String() = New String(13) {}
                    Dim links As String() = New String(13) {}

                    '0
                    tips(0) = "Enter en Tab en het gebruik van nummeriek toetsenbord"
                    links(0) = "https://support.payroll.example/kennisbank/bediening-en-sneltoetsen-logisal"
                    '1
                    tips(1) = "De layout van de salarisspecificatie."
                    links(1) = "https://support.payroll.example/kennisbank/salarisspecificatie-in-eigen-huisstijl-inclusief-logo"
                    '2
                    tips(2) = "Gemakklijk een werknemer kopieren. Ook naar een ander bedrijf."
                    links(2) = "https://support.payroll.example/kennisbank/werknemer-kopieren-logisal"
                    '3
                    tips(3) = "Opstartcursus LogiSal."
                    links(3) = "https://www.payroll.example/support/gratis-cursus-salarisadministratie/"
                    '4
                    tips(4) = "Instellen kleuren en grootte van de knoppen van het hoofdmenu"
                    links(4) = "https://support.payroll.example/kennisbank/knoppen-hoofdmenu"
                    '5
                    tips(5) = "Alles over auto van de zaak"
                    links(5) = "https://support.payroll.example/kennisbank/auto-van-de-zaak-logisal"
                    '6
                    tips(6) = "De omschrijving van de looncode eenmalig aanpassen."
                    links(6) = "https://support.payroll.example/kennisbank/looncodes"
                    '7
                    tips(7) = "Opstartcursus LogiSal."
                    links(7) = "https://www.payroll.example/support/cursus-mogelijkheden/"

                    '8
                    tips(8) = "Kosten tegen aantallen verlonen."
                    links(8) = "https://support.payroll.example/kennisbank/kosten-en-aantallen-logisal"
                    '9
                    tips(9) = "Netto overuren."
                    links(9) = "https://support.payroll.example/kennisbank/overuren-logisal"
                    '10
                    tips(10) = "Werken met looncodes."
                    links(10) = "https://support.payroll.example/kennisbank/looncodes-toegepast-logisal"
                    '11
                    tips(11) = "Informatie over branches/sectoren."
                    links(11) = "https://support.payroll.example/kennisbank/branches-logisal"
                    '12
                    tips(12) = "Af en toe een zip maken van de administratie."
                    links(12) = "https://support.payroll.example/kennisbank/kopieren-logisal"
                    '13
                    tips(13) = "Correcties maken in LogiSal"
                    links(13) = "https://support.payroll.example/kennisbank/corrigeren-algemeen-logisal"

                    If Dag > 13 Then
                        Dag = 7
                    End If

                    MessageBox.Show("Tip:" & Environment.NewLine & tips(Dag) & Environment.NewLine _
                                    & Environment.NewLine _
                                    & "In de demonstratieversie geven wij u dagelijks een tip.", titel, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ' The page is opened through the shell. A failure is caught here with its own
                    ' message and does not reach the outer handler.
                    Try
                        ErBnaam = links(Dag)
                        Process.Start(links(Dag))
                    Catch ex As Exception
                        MessageBox.Show("Deze link werkt niet (meer). Vertel het ons svp. " & ErBnaam)
                        Err().Clear()
                    End Try

                End If
            End If
            Fase = 899
        Catch ex As Exception
            ErModule = "LS_LogiSalStart - frm_HoofdMenu - CheckForUpdates"
            ErPres()
        End Try
    End Sub

    Private Sub WerkgeverToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles WerkgeverToolStripMenuItem.Click
        Try
            Fase = 867
            ErBnaam = ""
            ' Forwards to the main-menu button so the menu item and the button share one code
            ' path.
            btnWg.PerformClick()
        Catch ex As Exception
            ErModule = "LS_LogiSalStart - frm_HoofdMenu - WerkgeverToolStripMenuItem_Click"
            ErPres()
        End Try
    End Sub

    ''' <summary>
    '''Download updates.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub GetUpdates(Optional silent As Boolean = False)
        Try
            Fase = 701
            ErBnaam = "Openmodu hoofdmenu"
            ' The open-module state is written before the updater starts and the application
            ' quits.
            SchrijfOpenModuleFix(False, "Hoofdmenu")

            Fase = 705
            Dim file As String
            file = Pad & "silentupdate.exe"
            ErBnaam = file

            Fase = 707
            Dim parameter As String = "totaal"
            ' The updater receives "silent" for the automatic daily check and "totaal" otherwise.
            If silent Then
                parameter = "silent"
            Else
                parameter = "totaal"
            End If

            Process.Start(file, parameter)

            Fase = 709
            ' The flag is set before QuitApplication, and the End statement then terminates the
            ' process at once. No code after it runs.
            quitingApplication = True
            QuitApplication()
            End

        Catch ex As Exception
            ErModule = "LS_LogiSalStart - frm_HoofdMenu - GetUpdates"
            ErPres()
        End Try
    End Sub

    Private Sub VersieEnInformatieToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VersieEnInformatieToolStripMenuItem.Click
        Try
            Fase = 702
            ErBnaam = ""
            ' Uses the same placement rule as the other dialogs: offset from the main form, or the
            ' default position if it would run past the screen bottom.
            Dim dialoog As New frm_About()
            Dim newtop As Integer = Me.Top + 40
            If newtop + dialoog.Height > My.Computer.Screen.Bounds.Height Then
                newtop = 0
            End If
            Dim newleft As Integer = Me.Left + 20
            If newtop = 0 Then
            Else
                dialoog.StartPosition = FormStartPosition.Manual
                dialoog.Top = newtop
                dialoog.Left = newleft
            End If
            dialoog.ShowDialog()
            dialoog.Dispose()
        Catch ex As Exception
            ErModule = "LS_LogiSalStart - frm_HoofdMenu - VersieEnInformatieToolStripMenuItem_Click"
            ErPres()
        End Try
    End Sub


    Private Sub LeveringsvoorwaardenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LeveringsvoorwaardenToolStripMenuItem.Click
        Try
            Fase = 703
            ErBnaam = ""
            ' The PDF opens with whatever program the system associates with it. A failure shows a
            ' fixed message instead of ErPres.
            Process.Start(Pad & "leveringsvoorwaarden.pdf")
        Catch ex As Exception
            ErModule = "LS_LogiSalStart - frm_HoofdMenu - LeveringsvoorwaardenToolStripMenuItem_Click"
            MessageBox.Show("Het lukt niet om de leveringsvoorwaarden in pdf te starten.")
        End Try
    End Sub
#End Region

#Region "Werknemer salarisadministratie"



    ''' <summary>
    ''' Laadt de modules die altijd open zijn.
    ''' </summary>
    ''' <param name="bestanden">De twee bestanden die altijd geopend worden.</param>
    ''' <remarks></remarks>
    Private Sub LeesOpenModule(ByRef bestanden() As String)
        ' Filling starts at index 1, so bestanden(0) is untouched and the caller's array needs an
        ' upper bound of at least 2.
        Dim Aantal As Integer = 1
        Dim bestand As String

        Try
            Fase = 802
            ErBnaam = Pad & "openmodu.fix"
            bestand = ErBnaam
            ' Reads at most the first two lines of openmodu.fix into bestanden(1) and
            ' bestanden(2). A shorter file leaves the remaining entries as they were.
            Using rStreamReader As New StreamReader(bestand)
                While (Not rStreamReader.EndOfStream)
                    bestanden(Aantal) = rStreamReader.ReadLine
                    Aantal = Aantal + 1

                    If Aantal > 2 Then
                        Exit While
                    End If
                End While
            End Using

        Catch ex As Exception
            ErModule = "LS_LogiSalStart - frm_HoofdMenu - LeesOpenModule"
            ErPres()
        End Try
    End Sub


#End Region

#Region "Overige modules"

    ''' <summary>
    '''kopieren en terug
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub CopiërenenTerugToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CopiërenenTerugToolStripMenuItem.Click
        Try
            Fase = 708
            ErBnaam = ""
            ' The settings are refreshed, then keuzeMenu is set to "5" and written, before the
            ' external zip program starts with the login name as its argument.
            If instellingen.multiUser = "199959" Then
                gebruiker.ReadFile(instellingen, gebruiker.loginNaam)
            Else
                instellingen.ReadFile()
            End If
            instellingen.keuzeMenu = "5"
            instellingen.WriteFile(gebruiker)
            ErBnaam = Pad & "LogiZip.exe"
            Process.Start(ErBnaam, gebruiker.loginNaam)

        Catch ex As Exception
            ErModule = "LS_LogiSalStart - frm_HoofdMenu - CopiërenenTerugToolStripMenuItem_Click"
            ' Error number 5 shows the framework-requirement message. Every other error goes to
            ' ErPres.
            If Err().Number = 5 Then
                MessageBox.Show("Module Kopieren vereist Framework 4.5", applicationTitle, MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Else
                ErPres()
            End If
        End Try
    End Sub
#End Region
    Private Sub WerknemerToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles WerknemerToolStripMenuItem.Click
        Try
            Fase = 710
            ErBnaam = ""
            ' Forwards to the employee button so both entry points behave identically.
            btnEmp.PerformClick()
        Catch ex As Exception
            ErModule = "LS_LogiSalStart - frm_HoofdMenu - WerknemerToolStripMenuItem_Click"
            ErPres()
        End Try
    End Sub

    Private Sub WerknemerToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles WerknemerToolStripMenuItem1.Click
        Try
            Fase = 711
            ErBnaam = ""
            ' A second menu entry for the same action, also forwarding to the employee button.
            btnEmp.PerformClick()
        Catch ex As Exception
            ErModule = "LS_LogiSalStart - frm_HoofdMenu - WerknemerToolStripMenuItem1_Click"
            ErPres()
        End Try
    End Sub

    Private Sub WerkgeverToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles WerkgeverToolStripMenuItem1.Click
        Try
            Fase = 712
            ErBnaam = ""
            ' A second menu entry forwarding to the employer button.
            btnWg.PerformClick()
        Catch ex As Exception
            ErModule = "LS_LogiSalStart - frm_HoofdMenu - WerkgeverToolStripMenuItem1_Click"
            ErPres()
        End Try
    End Sub

    Private Sub LooncodesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LooncodesToolStripMenuItem.Click
        Try
            Fase = 713
            ErBnaam = Pad & "looncode.exe"
            ' The external program receives the login name as its only argument.
            Process.Start(ErBnaam, gebruiker.loginNaam)
        Catch ex As Exception
            ErModule = "LS_LogiSalStart - frm_HoofdMenu - LooncodesToolStripMenuItem_Click"
            ErPres()
        End Try
    End Sub

    Private Sub GrootboekToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GrootboekToolStripMenuItem.Click
        Try
            Fase = 714
            ErBnaam = Pad & "grootboek.exe"
            Process.Start(ErBnaam, gebruiker.loginNaam)
        Catch ex As Exception
            ErModule = "LS_LogiSalStart - frm_HoofdMenu - GrootboekToolStripMenuItem_Click"
            ErPres()
        End Try
    End Sub

    Private Sub GegevensLicentiehouderToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GegevensLicentiehouderToolStripMenuItem.Click
        Try
            Fase = 0
            ErBnaam = ""
            ' Shows the licence-holder dialog modally, placed with the same offset rule as the
            ' other dialogs.
            Dim dialoog As New frm_LicentieGegevens()
            Dim newtop As Integer = Me.Top + 40
            If newtop + dialoog.Height > My.Computer.Screen.Bounds.Height Then
                newtop = 0
            End If
            Dim newleft As Integer = Me.Left + 20
            If newtop = 0 Then
            Else
                dialoog.StartPosition = FormStartPosition.Manual
                dialoog.Top = newtop
                dialoog.Left = newleft
            End If
            dialoog.ShowDialog()
            dialoog.Dispose()
        Catch ex As Exception
            ErModule = "LS_LogiSalStart - frm_HoofdMenu - GegevensLicentiehouderToolStripMenuItem_Click"
            ErPres()
        End Try
    End Sub

    Private Sub BerekenenWijzigenBoekenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BerekenenWijzigenBoekenToolStripMenuItem.Click

        Try
            Fase = 716
            ErBnaam = ""


            ' The calculation program starts only when ControleerSleutel returns True.
            If ControleerSleutel() = False Then Exit Sub

            ErBnaam = Pad & "salberD.exe"
            Process.Start(ErBnaam, gebruiker.loginNaam)
        Catch ex As Exception
            ErModule = "LS_LogiSalStart - frm_HoofdMenu - BerekenenWijzigenBoekenToolStripMenuItem_Click"
            ErPres()
        End Try
    End Sub

    Private Sub SerieverwerkingToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SerieverwerkingToolStripMenuItem.Click
        Try
            Fase = 717
            ErBnaam = ""

            ' Starts the same salberD.exe program as the calculate/change/book item, passing the
            ' login name.
            ErBnaam = Pad & "salberD.exe"
            Process.Start(ErBnaam, gebruiker.loginNaam)
        Catch ex As Exception
            ErModule = "LS_LogiSalStart - frm_HoofdMenu - SerieverwerkingToolStripMenuItem_Click"
            ErPres()
        End Try
    End Sub


    Private Sub PrintenSlipsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PrintenSlipsToolStripMenuItem.Click
        Try
            Fase = 718
            ErBnaam = ""
            ' Order matters. The employer index and settings are loaded before the key check, and
            ' the user record is read after it.
            LeesWgDex()

            instellingen.ReadFile()

            If ControleerSleutel() = False Then Exit Sub

            gebruiker.ReadFile(instellingen, gebruiker.loginNaam)
            ' In multi-user mode the last-opened and sort-order choices for employer and employee
            ' are copied from the user record before GebruikerNaarInstelling runs.
            If instellingen.multiUser = "199959" Then
                instellingen.werkGeverLaatstGeopend = gebruiker.werkGeverLaatstGeopend
                instellingen.werkGeverVolgorde = gebruiker.werkGeverVolgorde
                instellingen.werkNemerLaatstGeopend = gebruiker.werkNemerLaatstGeopend
                instellingen.werkNemerVolgorde = gebruiker.werkNemerVolgorde
                GebruikerNaarInstelling()
            End If
            ' The module is added to listOpenModules before its form opens.
            instellingen.listOpenModules.Add("PrintenSlips")

            Dim printSlips As New frm_01EmployeeKies()
            ' Show is non-modal, so the main menu stays usable while the payslip selection form is
            ' open.
            printSlips.Show()

        Catch ex As Exception
            ErModule = "LS_LogiSalStart - frm_HoofdMenu - PrintenSlipsToolStripMenuItem_Click"
            ErPres()
        End Try
    End Sub
End Class
