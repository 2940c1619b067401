' Runs the main menu form's startup, help-key and shutdown events. Load sets the colours and
' buttons and restores the screen settings. It then reads the open-module state to warn about a
' second running copy, stops when the year in AP(33) differs from the configured book year, and
' tests the regional date format. On a first run it opens the button dialog and saves a printer
' setting, then checks for updates. Each handler sets Fase before its steps, and in its Catch sets
' ErModule to its own name before calling ErPres.
Imports System.IO
Imports LogiSal.GeneralFunctions

Partial Public Class frm_HoofdMenu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The open-module mark is cleared and the screen settings are saved before QuitApplication
    ''' runs, so a normal close leaves no mark that would trigger the second-instance warning on the
    ''' next start.
    ''' </summary>
    Private Sub frm_HoofdMenu_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            Fase = 857
            ErBnaam = ""
            SchrijfOpenModuleFix(False, "Hoofdmenu")
            SetSchermInstellingen()
            QuitApplication()
        Catch ex As Exception
            ErModule = "LS_LogiSalStart - frm_HoofdMenu - frm_HoofdMenu_FormClosing"
            ErPres()
        End Try
    End Sub

    Private Sub frm_HoofdMenu_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            Fase = 858
            ErBnaam = ""
            ' F1 and F2 both open the help page; setting Handled stops the key from being
            ' processed further by the form.
            If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.F1 Then
                Help.ShowHelp(Me, "https://support.renvofen.example/categorie/logisal")
                e.Handled = True
            End If
        Catch ex As Exception
            ErModule = "LS_LogiSalStart - Hoofdmenu - FormKeyDown"
            ErPres()
        End Try
    End Sub

    Private Function ShowUpaPmt() As Boolean
        ' zichtbaar vanaf 1/1/2024
        If Convert.ToInt32(instellingen.boekJaar) >= 2024 Then
            Return True
        Else
            If instellingen.naamKantoor <> "RENVOFEN" Then Return False
            ' testperiode
            tsmUpaVoorPMT.Text &= " (voor klanten onzichtbaar tot 2024)"
            Return True
        End If
    End Function

    Private Sub frm_HoofdMenu_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        Me.tsmUpaVoorPMT.Visible = ShowUpaPmt()
        ' LeesOpenModule fills this array of three slots (0 to 2); only slots 1 and 2 are read
        ' below.
        Dim st(2) As String
        Try
            Fase = 459
            ErBnaam = ""

            Oude = Pad
            Fase = 461
            mnu_HoofdMenu.BackColor = Color.White
            mnu_HoofdMenu.ForeColor = Color.Black
            Fase = 463
            StatusStrip1.BackColor = Color.White
            Fase = 481
            InstellenKnoppenHoofdmenu()
            Fase = 483
            GetSchermInstellingen()
            Fase = 893
            LeesOpenModule(st)
            Fase = 895
            ' A value of "L" in slot 1 makes the main menu write its own open-module mark.
            If st(1) = "L" Then SchrijfOpenModuleFix(True, "Hoofdmenu")
            Fase = 897
            ' A filled slot 2 means modules are reported open. The warning is skipped for the one
            ' multiUser value that also enables SetControls below.
            If st(2) IsNot Nothing And instellingen.multiUser <> "199959" Then
                If MessageBox.Show("Er staat volgens een controle (nog) programma-modules open." & Environment.NewLine &
                      "U start mogelijk voor de tweede keer LogiSal. Controleer dit " & Environment.NewLine & "in uw taakbalk. " &
                      Environment.NewLine & "Ga alleen door als u zeker weet dat er geen programma-onderdelen" &
                      Environment.NewLine & "van LogiSal in de taakbalk openstaan." & Environment.NewLine & "Wilt u doorgaan?", "LogiSal",
                      MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.Yes Then

                    ' Yes creates an empty openmodu.fix file in Pad, and Close releases the handle
                    ' at once. No quits the application.
                    File.Create(Pad & "openmodu.fix").Close()

                Else
                    QuitApplication()
                End If
            End If
            Fase = 332
            SetFormCaptionAndPicture()

            Oude = Pad

            Fase = 337
            ' End stops the process at once, so FormClosed does not run; the open-module mark is
            ' cleared before it.
            If AP(33) <> ConvertToInt32(instellingen.boekJaar) Then
                MessageBox.Show("Dit programma is voor " & instellingen.boekJaar & " (zie in balk boven) maar de bestanden zijn van " & AP(33).ToString() & "." & Environment.NewLine & "Het programma wordt beëindigd. Bel Renvofen voor hulp.", "LogiSal", MessageBoxButtons.OK, MessageBoxIcon.Error)
                SchrijfOpenModuleFix(False, "Hoofdmenu")
                End
            End If
            Fase = 339
            Try
                ' The flag is set before parsing, so the check runs once per session even when it
                ' fails. CDate uses the current culture, so "31/12/2017" parses only where the day
                ' comes first. With month-first settings, 31 is not a valid month, the call
                ' throws, and the message is shown instead.
                If Not DatumGecontroleerd Then
                    DatumGecontroleerd = True
                    Dim datum As Date = CDate("31/12/2017")
                End If
            Catch ex As Exception
                MsgBox("Uw datum-instellingen staan niet goed. Deze moeten staan op DD/MM/JJJJ." & Environment.NewLine &
                        "Pas dat svp EERST aan anders krijgt u foutmeldingen." & Environment.NewLine &
                       "Sluit LogiSal en ga naar Configuratiescherm > Land en Taal (Region)")
            End Try


            Fase = 340
            If instellingen.multiUser = "199959" Then SetControls()
            Fase = 341

            Fase = 342
            If instellingen.printerNaam = "NIEUW" Then
                Fase = 3421
                Fase = 3422
                Dim bk As New frm_Knoppen()
                Dim y As Integer = Me.Top + 40
                ' Example: Top 900 gives y = 940; with a dialog 300 high on a 1080-high screen,
                ' 1240 exceeds the height, so y becomes 0 and the dialog keeps its own start
                ' position.
                If y + bk.Height > My.Computer.Screen.Bounds.Height Then y = 0
                Dim x As Integer = Me.Left + 20
                If y <> 0 Then
                    bk.StartPosition = FormStartPosition.Manual
                    bk.Top = y
                    bk.Left = x
                End If

                Fase = 3423
                bk.ShowDialog()
                Fase = 3424
                ' The size is captured before InstellenKnoppenHoofdmenu and reapplied after it, so
                ' RichtHetFormulierIn works from the size the form had before the rebuild.
                Dim h As Integer = Me.Height
                Dim w As Integer = Me.Width
                InstellenKnoppenHoofdmenu()
                Me.Width = w
                Me.Height = h
                RichtHetFormulierIn()
                Fase = 3426
                MessageBox.Show("Welkom bij LogiSal." &
                                Environment.NewLine & "Nieuwe klanten: wij adviseren u eerst te gaan naar menu Instellingen > Printer." &
                                Environment.NewLine & "Kies daar een bestaande printer d.m.v. de knop Printer.", "LogiSal", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Fase = 3427
                ' Replacing "NIEUW" and writing the file for this user keeps the first-run dialog
                ' and welcome message from appearing on the next start.
                instellingen.printerNaam = "0"
                instellingen.WriteFile(gebruiker)
            End If
            Fase = 343
            CheckForUpdates()
            UpdateFondsenFile()
            Fase = 344

            Fase = 345
            If quitingApplication Then
                SchrijfOpenModuleFix(False, "Hoofdmenu")
                QuitApplication()
                BeginInvoke(New MethodInvoker(AddressOf Close))
                End
            End If
        Catch ex As Exception
            ErModule = "LS_LogiSalStart - frm_HoofdMenu - frm_HoofdMenu_Load"
            ErPres()
        End Try
    End Sub

    Private Sub UpdateFondsenFile()
        Dim upd As New RepositoryFondsenUpdate
        ' The AppStarting cursor is shown only while UpdateFondsenFix runs.
        Cursor = Cursors.AppStarting
        upd.UpdateFondsenFix()
        Cursor = Cursors.Default

    End Sub

    Private Sub EindeLogisalToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles EindeLogisalToolStripMenuItem.Click
        Try
            Fase = 860
            ErBnaam = ""
            QuitApplication()
        Catch ex As Exception
            ErModule = "LS_LogiSalStart - frm_HoofdMenu - EindeLogisalToolStripMenuItem_Click"
            ErPres()
        End Try
    End Sub

End Class
