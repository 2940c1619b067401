Imports System.IO
Imports System.Net
Imports System.Net.Http
Imports System.Reflection
Imports System.Text
Imports System.Windows.Forms.VisualStyles.VisualStyleElement

Imports LogiSal.GeneralFunctions

Partial Public Class frm_HoofdMenu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Maps a module code to its program file and to year-bound download names, such as
    ''' "la2024.txt" and "la2024.nwe" when ditJaar is 2024. It reads the installed program's product
    ''' version, downloads the version text into Pad and compares the two. Only when the download is
    ''' newer does it fetch the .nwe file, copy it over the program and delete both downloads. Every
    ''' expected failure shows a message and returns normally, so the caller goes on (btnLA_Click
    ''' then starts the program as it is).
    ''' </summary>
    Private Sub DownloadNieuwsteVersieBerichtenverkeer(ByVal ModNaam As String)
        Try
            Dim GedownloadedBestand As String = ""
            Dim mfvMain As String = ""
            Dim TempNieuwVersieNr As String = ""
            Dim ModExplorerNaam As String = ""
            Dim ModExeNaam As String = ""
            Dim ModNweNaam As String = ""
            Dim ModTxtNaam As String = ""
            Dim ModversieTxt As String = ""
            ' - - - - - - - - - -  - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - -
            Fase = 0
            ' Fase holds how far the method got; several catch blocks and the error report read
            ' it, and the values 88/89/91 are reused by both downloads.
            Fase = 2
            ' ErModule is set up front so that an error caught by the outer Catch is reported
            ' under this method's name.
            ErModule = "LS_LogiSalStart - frm_HoofdMenu - DownloadNieuwsteVersieBerichtenverkeer"
            Fase = 4

            ' modTxtNaam is ook de naam van de module als txt (versieinfo). ModversieTxt dient voor de versie.
            Select Case ModNaam
                ' The match is exact and case-sensitive. Any code other than the five listed shows
                ' a message and leaves without downloading anything.
                Case "APG"
                    ModExplorerNaam = "APG"
                    ModExeNaam = "APG.EXE"
                    ModNweNaam = "APG" & ditJaar.ToString & ".NWE"
                    ModTxtNaam = "APG" & ditJaar.ToString & ".TXT"
                    ModversieTxt = "chkAPGversie.txt"
                Case "LA"
                    ModExplorerNaam = "LA"
                    ModExeNaam = "LOONAANGIFTE.EXE"
                    ModNweNaam = "LA" & ditJaar.ToString & ".NWE"
                    ModTxtNaam = "LA" & ditJaar.ToString & ".TXT"
                    ModversieTxt = "chkLAversie.txt"
                Case "PA"
                    ModExplorerNaam = "PA"
                    ModExeNaam = "PensAang.EXE"
                    ModNweNaam = "PA" & ditJaar.ToString & ".NWE"
                    ModTxtNaam = "PA" & ditJaar.ToString & ".TXT"
                    ModversieTxt = "chkPAversie.txt"
                Case "UPA"
                    ModExplorerNaam = "UPA"
                    ModExeNaam = "UPA.EXE"
                    ModNweNaam = "UPA" & ditJaar.ToString & ".NWE"
                    ModTxtNaam = "UPA" & ditJaar.ToString & ".TXT"
                    ModversieTxt = "chkUPAversie.txt"
                Case "DIV"
                    ModExplorerNaam = "DIV"
                    ModExeNaam = "PLODIV.EXE"
                    ModNweNaam = "DIV" & ditJaar.ToString & ".NWE"
                    ModTxtNaam = "DIV" & ditJaar.ToString & ".TXT"
                    ModversieTxt = "chkDIVversie.txt"
                Case Else
                    MessageBox.Show("Naam module klopt niet. Programmafout" & Environment.NewLine & "U kunt wel doorwerken.")
                    Exit Sub
            End Select
            Fase = 5
            ' Only the .nwe and .txt names are lowercased, and they are used both in the download
            ' URL and as local file names; ModExeNaam keeps its case.
            ModNweNaam = ModNweNaam.ToLower
            ModTxtNaam = ModTxtNaam.ToLower
            '
            'Wat is de huidige versie van de module in Pad = RalleLio ?
            Fase = 6
            ' The version string must later parse as a Version. If the program file is missing or
            ' has no product version (ToString on Nothing throws), the fallback is ditJaar &
            ' ".0.0.0", e.g. "2024.0.0.0", which is lower than any 2024 release with a non-zero
            ' part, so an update follows.
            Try
                mfvMain = FileVersionInfo.GetVersionInfo(Pad & ModExeNaam).ProductVersion.ToString  ' voor opmaak, zie Help, Info
            Catch ex As Exception
                mfvMain = ditJaar.ToString + ".0.0.0" ' voor een oude RalleLio zonder tagnr, maar met een Loonaangifte met of zonder tagnr. Dan doet ie anders niks.
            End Try

            '
            'Downloaden van de txt naar RalleLio = de programmapad van de gebruiker
            Fase = 9
            Try
                Dim wclTxt As New System.Net.WebClient
                ' This replaces the process-wide protocol setting with TLS 1.2 alone, which also
                ' affects every later connection made through ServicePointManager in this process.
                ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
                Fase = 88
                wclTxt.Headers.Add("user-agent", "Mozilla/4.0 (compatible; MSIE 6.0; Windows NT 5.2; .NET CLR 1.0.3705;)")
                ' credentials
                Fase = 89
                ' Sends the logged-on Windows user's default credentials with the request.
                wclTxt.Credentials = CredentialCache.DefaultCredentials
                Fase = 91
                ' The server file is saved under the fixed local name in ModversieTxt, overwriting
                ' an earlier copy. Pad is joined by plain concatenation, so it must end with a
                ' path separator.
                wclTxt.DownloadFile("https://updates.vendorsite.example/" & ModTxtNaam, Pad & ModversieTxt)
            Catch ex As Exception
                ' Err.Description carries the text of the exception just caught, as set by Visual
                ' Basic's Err object.
                MessageBox.Show("Downloaden " & ModNaam & "  is NIET gelukt." & Environment.NewLine & _
                                "Fout: " & Err.Description & Environment.NewLine & _
                                "U kunt wel doorwerken.")
                Exit Sub
            End Try

            'Een variabele vullen met het versienummer uit de txt
            ' Als die er niet is, mag er natuurlijk niet bijgewerkt worden.
            Fase = 10
            ' Only the first line of the text file is used as the version. An empty file leaves
            ' TempNieuwVersieNr Nothing.
            Try
                ErBnaam = Pad & ModversieTxt
                Using sr As New StreamReader(ErBnaam)
                    TempNieuwVersieNr = sr.ReadLine
                End Using
            Catch ex As Exception
                MessageBox.Show("Lezen " & Pad & ModversieTxt & " is NIET gelukt." & Environment.NewLine & _
                                "Fout: " & Err.Description & Environment.NewLine & _
                                "U kunt wel doorwerken.")
                Exit Sub
            End Try
            Fase = 11
            ' The first four characters must equal the program year; "2024.3.1.0" passes when
            ' ditJaar is 2024. A line shorter than four characters, or Nothing, makes Substring
            ' throw, which lands in the outer Catch instead of this message.
            If TempNieuwVersieNr.Substring(0, 4) <> ditJaar.ToString Then
                MessageBox.Show("Jaar van nieuwe versie is niet gelijk aan ditjaar van LogiSal. " & ModExplorerNaam & ". Waarschuw de helpdesk. U kunt wel doorwerken. ")
                Exit Sub
            End If

            Fase = 12
            ' Version compares part by part as numbers: "2024.3.1.0" < "2024.10.0.0" because 3 <
            ' 10, where a string comparison would say the opposite. When the installed version is
            ' equal or newer nothing is done, and the downloaded text file stays in Pad.
            If New Version(mfvMain) < New Version(TempNieuwVersieNr) Then

                'downloaden van nwe naar RalleLio = de programmapad van de gebruiker
                Fase = 15
                Try
                    ' ErBnaam is set to the target file before the download so that the error
                    ' report can name it.
                    GedownloadedBestand = Pad & ModNweNaam
                    ErBnaam = GedownloadedBestand
                    Dim wclNwe As New System.Net.WebClient
                    ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
                    Fase = 88
                    wclNwe.Headers.Add("user-agent", "Mozilla/4.0 (compatible; MSIE 6.0; Windows NT 5.2; .NET CLR 1.0.3705;)")
                    ' credentials
                    Fase = 89
                    wclNwe.Credentials = CredentialCache.DefaultCredentials
                    Fase = 91
                    wclNwe.DownloadFile("https://updates.vendorsite.example/" & ModNweNaam, ErBnaam)
                Catch ex As Exception
                    MessageBox.Show("Downloaden " & ModNweNaam & " is NIET gelukt." & Environment.NewLine & _
                                    "Fout: " & Err.Description & Environment.NewLine & _
                                    "U kunt wel doorwerken.")
                    Exit Sub
                End Try

                'bijwerken van de module-exe met de gedownloade *.nwe file.
                Fase = 16
                Try
                    ' Overwrites the program with the downloaded file. btnLA_Click first checks
                    ' that the module is not already running, because Windows keeps a running
                    ' program file locked.
                    System.IO.File.Copy(Pad & ModNweNaam, Pad & ModExeNaam, True)
                Catch ex As Exception
                    MessageBox.Show("Bijgewerkt " & ModExeNaam & " naar nieuwste versie is NIET gelukt. Fase = " & Fase.ToString & Environment.NewLine & _
                                    "Bestand: " & GedownloadedBestand & "." & Environment.NewLine & _
                                    "Fout: " & Err.Description & Environment.NewLine & _
                                    "U kunt wel doorwerken.")
                    Exit Sub
                End Try

                Fase = 18
                'opruimen van de bijgewerkte txt en nwe in RalleLio
                Try
                    ' Cleanup is reached only after a successful copy, and a failed delete is
                    ' ignored because the update itself already succeeded.
                    System.IO.File.Delete(Pad & ModversieTxt)
                    System.IO.File.Delete(Pad & ModNweNaam)
                Catch ex As Exception
                End Try

                MessageBox.Show(ModExeNaam & " bijgewerkt naar nieuwste versie", "LogiSal Update", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

            ' 99 marks that the method ran to its end.
            Fase = 99
        Catch ex As Exception
            ErModule = "LS_LogiSalStart - frm_HoofdMenu - DownloadNieuwsteVersieBerichtenverkeer"
            ErPres()
        End Try

    End Sub

    ''' <summary>
    ''' Lays out eleven buttons from left to right in a fixed order and wraps to a new row when the
    ''' next one would not fit; every button is assumed to be the size of btnBereken. It runs on
    ''' every SizeChanged, and again in Load after the buttons are rebuilt.
    ''' </summary>
    Public Sub RichtHetFormulierIn()
        Try
            Dim Startx As Integer = 1
            Dim Starty As Integer = 21

            Dim BtnBreed As Integer = btnBereken.Width
            Dim BtnHoog As Integer = btnBereken.Height
            Dim Cw As Integer = Me.ClientSize.Width

            ' These tests use the outer Width, not ClientSize: a width of 500 gives Starty 41, a
            ' width of 250 gives 61.
            If Me.Width <= 550 Then Starty += 20  ' het werd niet gezien
            If Me.Width <= 275 Then Starty += 20  ' het werd niet gezien

            ' button 1
            btnBereken.Location = New Point(Startx, Starty)

            ' button 2
            If Startx + BtnBreed + BtnBreed >= Cw Then
                ' A wrap happens when the current x plus two button widths reaches the client
                ' width. With Cw 500 and width 120, x goes 1, 121, 241, 361; then 361+240=601 >=
                ' 500, so the fifth button starts a new row at x 1, giving four buttons per row.
                Starty += BtnHoog
                Startx = 1
            Else
                Startx += BtnBreed
            End If
            BtnPrintenSlips.Location = New Point(Startx, Starty)

            ' button 3
            If Startx + BtnBreed + BtnBreed >= Cw Then
                Starty += BtnHoog
                Startx = 1
            Else
                Startx += BtnBreed
            End If
            btnBetalen.Location = New Point(Startx, Starty)

            ' nieuwe button
            If Startx + BtnBreed + BtnBreed >= Cw Then
                Starty += BtnHoog
                Startx = 1
            Else
                Startx += BtnBreed
            End If
            btnWkr.Location = New Point(Startx, Starty)

            ' nieuwe button
            If Startx + BtnBreed + BtnBreed >= Cw Then
                Starty += BtnHoog
                Startx = 1
            Else
                Startx += BtnBreed
            End If
            btnLA.Location = New Point(Startx, Starty)

            ' nieuwe button
            If Startx + BtnBreed + BtnBreed >= Cw Then
                Starty += BtnHoog
                Startx = 1
            Else
                Startx += BtnBreed
            End If
            btnJournaal.Location = New Point(Startx, Starty)

            ' button 4
            If Startx + BtnBreed + BtnBreed >= Cw Then
                Starty += BtnHoog
                Startx = 1
            Else
                Startx += BtnBreed
            End If
            btnWg.Location = New Point(Startx, Starty)

            ' button 5
            If Startx + BtnBreed + BtnBreed >= Cw Then
                Starty += BtnHoog
                Startx = 1
            Else
                Startx += BtnBreed
            End If
            btnEmp.Location = New Point(Startx, Starty)

            ' button 6
            If Startx + BtnBreed + BtnBreed >= Cw Then
                Starty += BtnHoog
                Startx = 1
            Else
                Startx += BtnBreed
            End If
            btnLooncode.Location = New Point(Startx, Starty)

            ' button 7
            If Startx + BtnBreed + BtnBreed >= Cw Then
                Starty += BtnHoog
                Startx = 1
            Else
                Startx += BtnBreed
            End If
            btnVerwijder.Location = New Point(Startx, Starty)

            ' button 8
            If Startx + BtnBreed + BtnBreed >= Cw Then
                Starty += BtnHoog
                Startx = 1
            Else
                Startx += BtnBreed
            End If
            btnHelp.Location = New Point(Startx, Starty)

            ' button 9
            If Startx + BtnBreed + BtnBreed >= Cw Then
                Starty += BtnHoog
                Startx = 1
            Else
                Startx += BtnBreed
            End If
            btnExit.Location = New Point(Startx, Starty)

        Catch ex As Exception
            ErModule = "LS_LogiSalStart - frm_HoofdMenu - frm_HoofdMenu_ResizeEnd"
            ErPres()
        End Try
    End Sub

    ''' <summary>
    ''' Like most of the buttons, this only triggers the matching menu item, so the button and the
    ''' menu share one handler. Each handler sets its own Fase value and clears ErBnaam so that an
    ''' error report does not show a stale file name.
    ''' </summary>
    Private Sub btnBereken_Click(sender As System.Object, e As System.EventArgs) Handles btnBereken.Click
        Try
            Fase = 790
            ErBnaam = ""
            '
            BerekenenWijzigenBoekenToolStripMenuItem.PerformClick()

        Catch ex As Exception
            ErModule = "LS_LogiSalStart - frm_HoofdMenu - btnBereken_Click"
            ErPres()
        End Try
    End Sub

    Private Sub BtnPrintenSlips_Click(sender As System.Object, e As System.EventArgs) Handles BtnPrintenSlips.Click
        Try
            Fase = 791
            ErBnaam = ""
            '
            PrintenSlipsToolStripMenuItem.PerformClick()

        Catch ex As Exception
            ErModule = "LS_LogiSalStart - frm_HoofdMenu - btnprintenslips_Click"
            ErPres()
        End Try
    End Sub

    Private Sub btnBetalen_Click(sender As System.Object, e As System.EventArgs) Handles btnBetalen.Click
        Try
            Fase = 792
            ErBnaam = ""
            '
            BetalenToolStripMenuItem.PerformClick()

        Catch ex As Exception
            ErModule = "LS_LogiSalStart - frm_HoofdMenu - btnBetalen_Click"
            ErPres()
        End Try
    End Sub

    Private Sub btnWkr_Click(sender As System.Object, e As System.EventArgs) Handles btnWkr.Click
        Try
            Fase = 793
            ErBnaam = ""
            '
            SpaWW_toolstripmenuitem.PerformClick()

        Catch ex As Exception
            ErModule = "LS_LogiSalStart - frm_HoofdMenu - btnWkr_Click"
            ErPres()
        End Try
    End Sub

    ''' <summary>
    ''' Starts the Loonaangifte module: it refuses when the module is already running, tries to
    ''' update it, and then starts it with the user's login name as its argument.
    ''' </summary>
    Private Sub btnLA_Click(sender As System.Object, e As System.EventArgs) Handles btnLA.Click
        Try
            Fase = 737
            ErBnaam = ""
            '
            Fase = 800
            If LogiSalStartGeneral.CheckModuleAlInGebruik("loonaangifte") Then
                ' The result is not read, so both OK and Cancel end the click without starting
                ' anything.
                MessageBox.Show("LogiSal Loonaangifte staat al open. Klik op OK en activeer Loonaangifte in uw taakbalk.", _
                                   "Module dubbel", MessageBoxButtons.OKCancel, MessageBoxIcon.Warning)
                Exit Sub
            End If
            ' - - - - - - - - - -  - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - -
            Fase = 806
            ' Errors inside the update are handled there with messages, so the program below still
            ' starts, possibly at its old version.
            DownloadNieuwsteVersieBerichtenverkeer("LA")
            ' The lowercase name refers to the same file as "LOONAANGIFTE.EXE" because Windows
            ' file names are case-insensitive.
            ErBnaam = Pad & "loonaangifte.exe"
            System.Diagnostics.Process.Start(ErBnaam, gebruiker.loginNaam)

        Catch ex As Exception
            ErModule = "LS_LogiSalStart - frm_HoofdMenu - btnLA_Click"
            ErPres()
        End Try
    End Sub

    Private Sub btnJournaal_Click(sender As System.Object, e As System.EventArgs) Handles btnJournaal.Click
        Try
            Fase = 794
            ErBnaam = ""
            '
            JounaalToolStripMenuItem.PerformClick()

        Catch ex As Exception
            ErModule = "LS_LogiSalStart - frm_HoofdMenu - btnJournaal_Click"
            ErPres()
        End Try
    End Sub

    Private Sub btnWg_Click(sender As System.Object, e As System.EventArgs) Handles btnWg.Click
        Try
            Fase = 709
            ErBnaam = ""
            '
            ErBnaam = Pad & "WgMut.exe"
            ' The login name is passed as the command-line argument. A missing program makes
            ' Process.Start throw, and ErPres is called with ErBnaam still holding the path.
            System.Diagnostics.Process.Start(ErBnaam, gebruiker.loginNaam)

        Catch ex As Exception
            ErModule = "LS_LogiSalStart - frm_HoofdMenu - btnWg_Click"
            ErPres()
        End Try
    End Sub

    Private Sub btnEmp_Click(sender As System.Object, e As System.EventArgs) Handles btnEmp.Click
        Try
            Fase = 707
            ErBnaam = ""
            '
            ErBnaam = Pad & "EmplMut.exe"
            ' Same pattern as the employer button: start the program in Pad with the login name as
            ' its argument.
            System.Diagnostics.Process.Start(ErBnaam, gebruiker.loginNaam)

        Catch ex As Exception
            ErModule = "LS_LogiSalStart - frm_HoofdMenu - btnEmp_Click"
            ErPres()
        End Try
    End Sub

    Private Sub btnVerwijder_Click(sender As System.Object, e As System.EventArgs) Handles btnVerwijder.Click
        Try
            ' No Fase is set here, so an error is reported with whatever Fase value an earlier
            ' step left behind.
            ErBnaam = Pad & "slipkill.exe"
            System.Diagnostics.Process.Start(ErBnaam, gebruiker.loginNaam)

        Catch ex As Exception
            ErModule = "LS_LogiSalStart - frm_HoofdMenu - btnVerwijderen_Click"
            ErPres()
        End Try
    End Sub

    Private Sub btnLooncode_Click(sender As System.Object, e As System.EventArgs) Handles btnLooncode.Click
        Try
            Fase = 795
            ErBnaam = ""
            '
            LooncodesToolStripMenuItem.PerformClick()

        Catch ex As Exception
            ErModule = "LS_LogiSalStart - frm_HoofdMenu - btnLoonCode_Click"
            ErPres()
        End Try
    End Sub

    Private Sub btnHelp_Click(sender As System.Object, e As System.EventArgs) Handles btnHelp.Click
        Try
            Fase = 796
            ErBnaam = ""
            '
            ErBnaam = "https://support.vendorsite.example/"
            ' Process.Start with a web address opens it in the system's default handler.
            System.Diagnostics.Process.Start(ErBnaam)

        Catch ex As Exception
            ' A failure here is not sent to ErPres; the user sees the address instead, and Err is
            ' cleared.
            MessageBox.Show("Deze link werkt niet (meer). Vertel het ons svp. " & ErBnaam)
            Err.Clear()
        End Try
    End Sub

    Private Sub btnExit_Click(sender As System.Object, e As System.EventArgs) Handles btnExit.Click
        Try
            Fase = 706
            ErBnaam = ""
            '
            quitingApplication = True
            Me.Close()

        Catch ex As Exception
            ErModule = "LS_LogiSalStart - frm_HoofdMenu - btnExit_Click"
            ErPres()
        End Try

    End Sub

    ' handle the form shown event
    Private Sub frm_HoofdMenu_Shown(sender As System.Object, e As System.EventArgs) Handles MyBase.Shown
        ' Demo installations skip every notice below, and so does the office name checked next
        ' (trimmed and uppercased before the comparison).
        If DemoVersie Then Exit Sub
        If instellingen.naamKantoor.ToUpper.Trim = "DEMONSTRATIEPAKKET" Then
            Exit Sub
        End If
        ' DemoVersie is always False at this point because of the exit above, so this line always
        ' hides the order item.
        tsmLogiSalBestellen.Visible = DemoVersie

        ' ShowInvoiceMessage returns True only when it has just shown the renewal notice. On that
        ' start the new-year and new-version messages are skipped.
        If Not ShowInvoiceMessage() Then
            ' When customer cancelled his subscription, we should not show following items.
            ShowNewYearMsg()
            ShowNewVersionMessage()
        End If
    End Sub


    ''' <summary>
    ''' From 1 November of ditJaar onward, the renewal notice is shown once, using character 9 of
    ''' opties as the shown-flag. For example, with ditJaar 2024 it stays silent on 15 Oct 2024, and
    ''' on 5 Nov 2024 with flag "0" it shows, stores "1" and returns True. Later starts then return
    ''' False.
    ''' </summary>
    Private Function ShowInvoiceMessage() As Boolean
        Dim invoiceTime = New Date(ditJaar, 11, 1)
        If Date.Compare(Date.Now, invoiceTime) < 0 Then
            Return False
        End If

        ' Meldingstekst Abonnement Factureerbaar
        If Mid(instellingen.opties, 9, 1) = "1" Then
            Return False
        Else
            MessageBox.Show("" _
                        & "Uw abonnement wordt vanaf 1 december verlengd (tenzij opgezegd)." & vbCrLf & vbCrLf _
                        & "U ontvangt begin december een e-mail van ons waarmee u uw nieuwe licentie kunt afrekenen in onze webshop." & vbCrLf & vbCrLf _
                        & "Eventuele wijzigingen (e-mailadres, opzegging) stuurt u naar info@vendorsite.example." _
                        , "LogiSal " & (ditJaar + 1).ToString, MessageBoxButtons.OK, MessageBoxIcon.Information)

            ' remove abonneer
            instellingen.opties = VervangDeelString(instellingen.opties, 9, "1")
            instellingen.WriteFile(gebruiker)
            Return True
        End If
    End Function

    ''' <summary>
    ''' The message can appear only from 1 January 00:00 of the next year up to 9 January 00:00,
    ''' because the end date has no time. 8 January 15:00 shows it; 9 January 10:00 does not.
    ''' </summary>
    Private Sub ShowNewYearMsg()
        Dim newyear = ditJaar + 1
        Dim newYearStartDate As DateTime = New DateTime(newyear, 1, 1)
        Dim newYearEndDate As DateTime = New DateTime(newyear, 1, 9)
        If Date.Compare(Date.Now, newYearEndDate) > 0 OrElse Date.Compare(Date.Now, newYearStartDate) < 0 Then

            Return
        End If

        Dim subKey = "Logisal" & ditJaar.ToString
        ' The flag lives in a registry subkey named after ditJaar, so each program year has its
        ' own once-only marker.
        If Methods.RegistryRead(subKey, "isNewYearMsgShown") = "1" Then
            Return
        End If

        ' The flag is written before the dialog is shown, so closing or crashing during the dialog
        ' still counts as shown.
        Methods.RegistryWrite(subKey, "isNewYearMsgShown", "1")

        Dim msg = New StringBuilder()
        Dim sl_year = ditJaar.ToString
        Dim newYearString = (ditJaar + 1).ToString

        msg.AppendLine("De allerbeste wensen voor het nieuwe jaar.")
        msg.AppendLine()
        msg.AppendLine("Afgelopen maand heeft u een e-mail ontvangen met daarin de uitleg voor verlenging van LogiSal voor " & newYearString & ". Wanneer u deze e-mail niet heeft ontvangen, wilt u dit dan mailen naar helpdesk@vendorsite.example?")
        msg.AppendLine()
        msg.AppendLine("Vanaf 10 januari is LogiSal " & newYearString & " te downloaden vanaf onze website www.payrollsoftware.example.")
        Dim caption = "LogiSal " & sl_year
        MessageBox.Show(msg.ToString, caption, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub


    ''' <summary>
    ''' From 10 January of the next year, asks once whether to open the download page. The answer
    ''' does not matter: position 11 of opties is set to "1" either way and saved through
    ''' instellingen.WriteFile.
    ''' </summary>
    Private Sub ShowNewVersionMessage()
        ' From Jan.10 on, ask the user once to download and install the new version
        If Date.Compare(Date.Now, New Date(ditJaar + 1, 1, 10)) < 0 Then
            Return
        End If
        ' Check if we already alerted user this year
        ' Flag (1=true) is stored at the 11th char
        Do While instellingen.opties.Length < 11
            ' Pads opties with "0" up to eleven characters so that Mid and VervangDeelString have
            ' a character at position 11 to read and replace.
            instellingen.opties &= "0"
        Loop

        If Mid(instellingen.opties, 11, 1) <> "1" Then
            Dim msg = ""
            msg &= "LogiSal" & (ditJaar + 1).ToString & " is beschikbaar."
            msg &= Environment.NewLine & "Wilt u LogiSal" & (ditJaar + 1).ToString() & " nu installeren via de website? "
            msg &= Environment.NewLine & "Deze vraag komt maar 1 keer. U kunt altijd via de website installeren"
            Dim res = MessageBox.Show(msg, "LogiSal " & (ditJaar + 1).ToString(), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If res = DialogResult.Yes Then
                System.Diagnostics.Process.Start("https://payrollsoftware.example/downloads/download-app/")
            End If
            ' Leg de code en berichtteller in het object
            instellingen.opties = VervangDeelString(instellingen.opties, 11, "1")
            instellingen.WriteFile(gebruiker)
        End If
    End Sub


    ''' <summary>
    ''' Returns True only when the licence postcode in LicGeg(7) starts with four characters whose
    ''' numeric value is above 0 and, without spaces, is at least six long: "1234 AB" gives 1234 and
    ''' "1234AB", so True. A value under four characters makes Substring throw, and the empty Catch
    ''' leaves the result False.
    ''' </summary>
    Private Function CheckPostcodeLicentiehouder() As Boolean
        CheckPostcodeLicentiehouder = False
        Try
            LeesLicentieGegevens()
            Fase = 332
            Dim TempPostcode As String = LicGeg(7).Substring(0, 4)
            Dim pca = LicGeg(7).Replace(" ", "")
            ' And evaluates both sides, which is harmless here because neither side can throw.
            If Val(TempPostcode) > 0 And pca.Length >= 6 Then
                Return True
            End If
            Fase = 334
        Catch
            Err.Clear()
        End Try

    End Function

    Private Sub frm_HoofdMenu_SizeChanged(sender As Object, e As EventArgs) Handles MyBase.SizeChanged
        ' Any size change, including one set in code during Load, re-runs the layout so that the
        ' buttons wrap to the new width.
        RichtHetFormulierIn()
    End Sub


End Class
