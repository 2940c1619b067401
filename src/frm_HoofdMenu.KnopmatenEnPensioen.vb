' Lays out the main menu's buttons and handles several of its menu items.
' InstellenKnoppenHoofdmenu reads one packed settings string from instellingen.KnoppenHoofdmenu
' and uses it to set the buttons' size, font, image and back colour and the form's size. Most of
' the menu handlers reload the settings, call DownloadNieuwsteVersieBerichtenverkeer, store a menu
' choice in instellingen.keuzeMenu, write the settings and then start an executable from Pad with
' the login name as its argument. The others show a message or open a help page. All of them share
' the form-level state Fase, ErBnaam and ErModule, and any exception is passed to ErPres after
' ErModule names the routine.
Imports System.Security.Cryptography
Imports C1.Win.C1Report
Imports LogiSal.GeneralFunctions
Imports Newtonsoft.Json.Linq
Imports Newtonsoft.Json
Imports C1.C1Excel
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Net.Http


Partial Public Class frm_HoofdMenu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each value in the settings string sits after a tag and runs up to the next "/". InStr gives
    ''' 1-based positions while Substring takes a 0-based start, so adding the tag length to an
    ''' InStr result lands exactly on the first digit, and the extra -1 in each length drops the
    ''' closing "/".
    ''' </summary>
    Public Sub InstellenKnoppenHoofdmenu()
        Try
            ' Fase is updated before each step, so its value when the Catch runs shows how far the
            ' parse got.
            Fase = 3
            Dim str As String
            str = instellingen.KnoppenHoofdmenu
            Dim BeginPos, EndPos As Integer

            Dim IconenHoogte As Integer = 100
            Dim IconenBreedte As Integer = 100
            Dim Lettertype As Integer = 1

            Fase = 10
            BeginPos = 1
            ' The first value starts at index 1, skipping one leading character. For "W100/B80/",
            ' the "/" is at 1-based position 5, so Substring(1, 3) gives "100".
            EndPos = InStr(BeginPos + 1, str, "/")
            IconenBreedte = ConvertToInt32(str.Substring(BeginPos, EndPos - BeginPos - 1))


            '+++++++++++++ Hieronder wordt positie en afmeting vastgelegd
            Fase = 20
            ' "/B" is matched at its first occurrence, so the height tag must come before any
            ' other tag that starts with "/B". For "W100/B80/", "/B" is at 1-based 5, BeginPos is
            ' 6 (the "8"), the next "/" is at 9, and the length 9-6-1 = 2 gives "80".
            BeginPos = InStr(str, "/B") + 1
            EndPos = InStr(BeginPos + 1, str, "/")
            IconenHoogte = ConvertToInt32(str.Substring(BeginPos, EndPos - BeginPos - 1))

            If Lettertype Then
                btnBereken.Size = New Size(IconenHoogte, IconenBreedte)
                BtnPrintenSlips.Size = New Size(IconenHoogte, IconenBreedte)
                btnBetalen.Size = New Size(IconenHoogte, IconenBreedte)
                btnJournaal.Size = New Size(IconenHoogte, IconenBreedte)
                btnLA.Size = New Size(IconenHoogte, IconenBreedte)
                btnLooncode.Size = New Size(IconenHoogte, IconenBreedte)
                btnExit.Size = New Size(IconenHoogte, IconenBreedte)
                btnHelp.Size = New Size(IconenHoogte, IconenBreedte)
                btnVerwijder.Size = New Size(IconenHoogte, IconenBreedte)
                btnWg.Size = New Size(IconenHoogte, IconenBreedte)
                btnEmp.Size = New Size(IconenHoogte, IconenBreedte)
                btnWkr.Size = New Size(IconenHoogte, IconenBreedte)
                btnVerwijder.Size = New Size(IconenHoogte, IconenBreedte)
                ' Three Font objects are built once and shared by every button; only one of them
                ' is assigned, depending on the height.
                Dim kleinFont As Font = New System.Drawing.Font("Tahoma", 6.5)
                Dim middelFont As Font = New System.Drawing.Font("Tahoma", 8, FontStyle.Bold)
                Dim groteFont As Font = New System.Drawing.Font("Tahoma", 9.5, FontStyle.Bold)
                ' The font follows the height alone. For example, a height of 90 fails the < 80
                ' test and passes the < 100 test, so it gets the 8 pt bold font; 100 or more gets
                ' 9.5 pt bold.
                If IconenHoogte < 80 Then
                    ' Kleine Iconen.. lettertype ook klein maken
                    btnBereken.Font = kleinFont
                    BtnPrintenSlips.Font = kleinFont
                    btnBetalen.Font = kleinFont
                    btnJournaal.Font = kleinFont
                    btnLA.Font = kleinFont
                    btnLooncode.Font = kleinFont
                    btnExit.Font = kleinFont
                    btnHelp.Font = kleinFont
                    btnVerwijder.Font = kleinFont
                    btnWg.Font = kleinFont
                    btnEmp.Font = kleinFont
                    btnWkr.Font = kleinFont
                    btnVerwijder.Font = kleinFont

                ElseIf IconenHoogte < 100 Then
                    ' Middele Iconen.. lettertype
                    btnBereken.Font = middelFont
                    BtnPrintenSlips.Font = middelFont
                    btnBetalen.Font = middelFont
                    btnJournaal.Font = middelFont
                    btnLA.Font = middelFont
                    btnLooncode.Font = middelFont
                    btnExit.Font = middelFont
                    btnHelp.Font = middelFont
                    btnVerwijder.Font = middelFont
                    btnWg.Font = middelFont
                    btnEmp.Font = middelFont
                    btnWkr.Font = middelFont
                    btnVerwijder.Font = middelFont
                Else
                    ' Grote Iconen, dan groot lettertype
                    btnBereken.Font = groteFont
                    BtnPrintenSlips.Font = groteFont
                    btnBetalen.Font = groteFont
                    btnJournaal.Font = groteFont
                    btnLA.Font = groteFont
                    btnLooncode.Font = groteFont
                    btnExit.Font = groteFont
                    btnHelp.Font = groteFont
                    btnVerwijder.Font = groteFont
                    btnWg.Font = groteFont
                    btnEmp.Font = groteFont
                    btnWkr.Font = groteFont
                    btnVerwijder.Font = groteFont
                End If

                ' The image set is chosen from the smaller of the two parsed dimensions, so a 37,
                ' 50 or 76 image is picked to fit both ways.
                Dim KleinsteIcoonMaat As Integer = IconenBreedte
                If IconenHoogte < IconenBreedte Then KleinsteIcoonMaat = IconenHoogte

                ' For example, a width of 100 and a height of 70 give a smallest size of 70. That
                ' is not < 65 but is < 85, so the 50 images are used. A smallest size of 85 or
                ' more takes the 76 set.
                If KleinsteIcoonMaat < 65 Then
                    ' Kleine plaatjes
                    btnBereken.Image = My.Resources.Plussen37
                    BtnPrintenSlips.Image = My.Resources.Printer37
                    btnBetalen.Image = My.Resources.Euro37
                    btnLA.Image = My.Resources.La37
                    btnJournaal.Image = My.Resources.Journaal37
                    btnWkr.Image = My.Resources.Paww37
                    btnWg.Image = My.Resources.Wg37
                    btnEmp.Image = My.Resources.Employee37
                    btnLooncode.Image = My.Resources.looncode37
                    btnVerwijder.Image = My.Resources.Verwijder37
                    btnHelp.Image = My.Resources.Help37
                    btnExit.Image = My.Resources.Einde37
                ElseIf KleinsteIcoonMaat < 85 Then
                    ' Middele plaatjes
                    btnBereken.Image = My.Resources.Plussen50
                    BtnPrintenSlips.Image = My.Resources.Printer50
                    btnBetalen.Image = My.Resources.Euro50
                    btnLA.Image = My.Resources.La50
                    btnJournaal.Image = My.Resources.Journaal50
                    btnWkr.Image = My.Resources.Paww50
                    btnWg.Image = My.Resources.Wg50
                    btnEmp.Image = My.Resources.Employee50
                    btnLooncode.Image = My.Resources.Looncode50
                    btnVerwijder.Image = My.Resources.Verwijder50
                    btnHelp.Image = My.Resources.Help50
                    btnExit.Image = My.Resources.Einde50
                ElseIf KleinsteIcoonMaat >= 85 Then
                    btnBereken.Image = My.Resources.Plussen76
                    BtnPrintenSlips.Image = My.Resources.Printer76
                    btnBetalen.Image = My.Resources.Euro76
                    btnLA.Image = My.Resources.La76
                    btnJournaal.Image = My.Resources.Journaal76
                    btnWkr.Image = My.Resources.Paww76
                    btnWg.Image = My.Resources.Wg76
                    btnEmp.Image = My.Resources.Employee76
                    btnLooncode.Image = My.Resources.Looncode76
                    btnVerwijder.Image = My.Resources.Verwijder76
                    btnHelp.Image = My.Resources.Help76
                    btnExit.Image = My.Resources.Einde76

                End If

            End If

            ' The form is sized from the same two values plus fixed margins. A height of 80 and a
            ' width of 100 give a form of 100 by 200.
            Me.Size = New Size(IconenHoogte + 20, IconenBreedte + 100)

            Fase = 30
            ' The colour tags are three letters long, so "+3" on the "/" position lands on the
            ' first digit. For "/BER255/" with "/" at 1-based p, BeginPos is p+3, the next "/" is
            ' at p+7, and the length 3 gives "255".
            BeginPos = InStr(str, "/BER") + 3
            EndPos = InStr(BeginPos + 1, str, "/")
            ' ColorTranslator.FromOle reads the integer as an OLE colour with red in the lowest
            ' byte, so 255 yields pure red.
            btnBereken.BackColor = ColorTranslator.FromOle(ConvertToInt32(str.Substring(BeginPos, EndPos - BeginPos - 1)))
            Fase = 40
            BeginPos = InStr(str, "/PRI") + 3
            EndPos = InStr(BeginPos + 1, str, "/")
            BtnPrintenSlips.BackColor = ColorTranslator.FromOle(ConvertToInt32(str.Substring(BeginPos, EndPos - BeginPos - 1)))
            Fase = 50
            BeginPos = InStr(str, "/EUR") + 3
            EndPos = InStr(BeginPos + 1, str, "/")
            btnBetalen.BackColor = ColorTranslator.FromOle(ConvertToInt32(str.Substring(BeginPos, EndPos - BeginPos - 1)))
            Fase = 60
            BeginPos = InStr(str, "/WKR") + 3
            EndPos = InStr(BeginPos + 1, str, "/")
            btnWkr.BackColor = ColorTranslator.FromOle(ConvertToInt32(str.Substring(BeginPos, EndPos - BeginPos - 1)))
            ' From here on every colour step uses the same Fase value 60, so Fase alone does not
            ' tell which of these buttons was being set.
            Fase = 60
            BeginPos = InStr(str, "/LOA") + 3
            EndPos = InStr(BeginPos + 1, str, "/")
            btnLA.BackColor = ColorTranslator.FromOle(ConvertToInt32(str.Substring(BeginPos, EndPos - BeginPos - 1)))
            Fase = 60
            BeginPos = InStr(str, "/JOU") + 3
            EndPos = InStr(BeginPos + 1, str, "/")
            btnJournaal.BackColor = ColorTranslator.FromOle(ConvertToInt32(str.Substring(BeginPos, EndPos - BeginPos - 1)))
            Fase = 60
            BeginPos = InStr(str, "/WGE") + 3
            EndPos = InStr(BeginPos + 1, str, "/")
            btnWg.BackColor = ColorTranslator.FromOle(ConvertToInt32(str.Substring(BeginPos, EndPos - BeginPos - 1)))
            Fase = 60
            BeginPos = InStr(str, "/EMP") + 3
            EndPos = InStr(BeginPos + 1, str, "/")
            btnEmp.BackColor = ColorTranslator.FromOle(ConvertToInt32(str.Substring(BeginPos, EndPos - BeginPos - 1)))
            Fase = 60
            BeginPos = InStr(str, "/LCO") + 3
            EndPos = InStr(BeginPos + 1, str, "/")
            btnLooncode.BackColor = ColorTranslator.FromOle(ConvertToInt32(str.Substring(BeginPos, EndPos - BeginPos - 1)))

            Fase = 60
            BeginPos = InStr(str, "/DEL") + 3
            EndPos = InStr(BeginPos + 1, str, "/")
            btnVerwijder.BackColor = ColorTranslator.FromOle(ConvertToInt32(str.Substring(BeginPos, EndPos - BeginPos - 1)))
            Fase = 60
            BeginPos = InStr(str, "/HLP") + 3
            EndPos = InStr(BeginPos + 1, str, "/")
            btnHelp.BackColor = ColorTranslator.FromOle(ConvertToInt32(str.Substring(BeginPos, EndPos - BeginPos - 1)))
            Fase = 60
            BeginPos = InStr(str, "/END") + 3
            EndPos = InStr(BeginPos + 1, str, "/")
            btnExit.BackColor = ColorTranslator.FromOle(ConvertToInt32(str.Substring(BeginPos, EndPos - BeginPos - 1)))


        Catch ex As Exception
            ' A failure in any step jumps here and ends the method. Properties set by earlier
            ' steps stay as they are, and later buttons keep their previous appearance.
            ErModule = "LS_LogiSalStart - frm_HoofdMenu - Sub InstellenKnoppenHoofdmenu"
            ErPres()
        End Try
    End Sub


    ''' <summary>
    ''' quitingApplication is set before Close, so it is already True while the form's closing
    ''' events run.
    ''' </summary>
    Private Sub EindeToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Try
            Fase = 706
            ErBnaam = ""
            quitingApplication = True
            Me.Close()
        Catch ex As Exception
            ErModule = "LS_LogiSalStart - frm_HoofdMenu - EindeToolStripMenuItem_Click"
            ErPres()
        End Try
    End Sub

    ''' <summary>
    ''' The settings are refreshed, updated with keuzeMenu "70" and written back before APG.exe is
    ''' started. The file on disk therefore already holds this choice when the process launches.
    ''' </summary>
    Private Sub LPGAPGToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LPGAPGToolStripMenuItem.Click
        Try
            Fase = 805
            ErBnaam = ""
            ' When multiUser holds "199959", the settings are reloaded per user through
            ' gebruiker.readFile with the login name. Otherwise the shared settings file is read
            ' with instellingen.ReadFile.
            If instellingen.multiUser = "199959" Then
                gebruiker.readFile(instellingen, gebruiker.loginNaam)
            Else
                instellingen.ReadFile()
            End If
            Fase = 806
            ' The download runs before the settings are written and the executable is started, so
            ' any failure here skips the launch through the Catch.
            DownloadNieuwsteVersieBerichtenverkeer("APG")
            Fase = 807
            instellingen.keuzeMenu = "70"
            instellingen.WriteFile(gebruiker)

            ' ErBnaam holds the full executable path just before Process.Start. If the start
            ' throws, ErBnaam therefore names the program that failed, and it stays empty for
            ' failures in the earlier steps.
            ErBnaam = Pad & "APG.exe"
            System.Diagnostics.Process.Start(ErBnaam, gebruiker.loginNaam)
        Catch ex As Exception
            ErModule = "LS_LogiSalStart - frm_HoofdMenu - LPGAPGToolStripMenuItem_Click"
            ErPres()
        End Try
    End Sub

    ''' <summary>
    ''' Follows the same reload, download, write and launch order as the APG item, but with
    ''' keuzeMenu "57" and cordaresolp.exe as the program started. It also passes "APG" to the
    ''' download.
    ''' </summary>
    Private Sub PLOCordaresBouwToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Try
            Fase = 799
            ErBnaam = ""
            If instellingen.multiUser = "199959" Then
                gebruiker.readFile(instellingen, gebruiker.loginNaam)
            Else
                instellingen.ReadFile()
            End If
            Fase = 806
            DownloadNieuwsteVersieBerichtenverkeer("APG")
            Fase = 807
            instellingen.keuzeMenu = "57"
            instellingen.WriteFile(gebruiker)

            ErBnaam = Pad & "cordaresolp.exe"
            System.Diagnostics.Process.Start(ErBnaam, gebruiker.loginNaam)
        Catch ex As Exception
            ErModule = "LS_LogiSalStart - frm_HoofdMenu - PLOCordaresBouwToolStripMenuItem_Click"
            ErPres()
        End Try
    End Sub

    Private Sub PLOSchoonmaakToolStripMenuItem_Click_1(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Only shows an information box. It reads no settings and starts no process.
    ''' </summary>
    Private Sub PLOHorecaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PLOHorecaToolStripMenuItem.Click
        Try
            Fase = 801
            ErBnaam = ""

            MessageBox.Show("Horeca krijgt de loonaangifte van de belastingdienst. U hoeft niets te doen.", "Horeca",
                  MessageBoxButtons.OK, MessageBoxIcon.Information)

        Catch ex As Exception
            ErModule = "LS_LogiSalStart - frm_HoofdMenu - PLOHorecaToolStripMenuItem_Click"
            ErPres()
        End Try
    End Sub

    Private Sub ImporterenWerknemerToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ImporterenWerknemerToolStripMenuItem.Click
        Try
            Fase = 761
            ErBnaam = ""
            ' Opens a knowledge-base web page through Help.ShowHelp with this form as its parent.
            Help.ShowHelp(Me, "https://support.payrollhelp.example/kennisbank/web-invoer-werknemer")
        Catch ex As Exception
            ErModule = "LS_LogiSalStart - frm_HoofdMenu - ImporterenWerknemerToolStripMenuItem_Click"
            ErPres()
        End Try
    End Sub

    ''' <summary>
    ''' Identical to the APG menu item except that keuzeMenu is set to "64". The same APG.exe is
    ''' started with the login name, so the stored menu choice is the only difference between the
    ''' two items.
    ''' </summary>
    Private Sub LpgApgSchoonmaak_Click(sender As Object, e As EventArgs) Handles LpgApgSchoonmaak.Click
        Try
            Fase = 805
            ErBnaam = ""
            If instellingen.multiUser = "199959" Then
                gebruiker.readFile(instellingen, gebruiker.loginNaam)
            Else
                instellingen.ReadFile()
            End If
            Fase = 806
            DownloadNieuwsteVersieBerichtenverkeer("APG")
            Fase = 807
            instellingen.keuzeMenu = "64"
            instellingen.WriteFile(gebruiker)

            ErBnaam = Pad & "APG.exe"
            System.Diagnostics.Process.Start(ErBnaam, gebruiker.loginNaam)
        Catch ex As Exception
            ErModule = "LS_LogiSalStart - frm_HoofdMenu - LPGAPGToolStripMenuItem_Click"
            ErPres()
        End Try
    End Sub

End Class
