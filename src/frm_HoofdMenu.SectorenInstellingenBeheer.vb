' Menu handlers on the main form that start the salary program's helper executables, open its
' dialogs or redirect to the employer screen. Most handlers launch an executable from the Pad
' folder with the user's login name as the argument. Settings handlers first reload settings,
' store a menu number in instellingen.keuzeMenu and write the file before starting instell.exe.
' Every handler sets the shared Fase and ErBnaam fields while it runs and, on failure, sets
' ErModule and calls ErPres. Only the reorganise and import handlers wait for their child process
' before reloading data.
Imports System.Runtime.CompilerServices
Imports System.Windows

Imports LogiSalClasses
Imports LogiSal.GeneralFunctions
Imports Newtonsoft.Json


Partial Public Class frm_HoofdMenu
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Starts loonstaat.exe with two space-separated arguments, the login name and the literal 76,
	''' in one argument string.
	''' </summary>
	Private Sub MutatielijstReserveringenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MutatielijstReserveringenToolStripMenuItem.Click
		Try
			Fase = 750

			ErBnaam = ""
			' ErBnaam holds the full path before Process.Start, so if the launch throws, the error
			' handling can see which file was being started.
			ErBnaam = Pad & "loonstaat.exe"
			Process.Start(ErBnaam, gebruiker.loginNaam + " 76")
		Catch ex As Exception
			ErModule = "LS_LogiSalStart - frm_HoofdMenu - MutatielijstReserveringenToolStripMenuItem_Click"
			ErPres()
		End Try
	End Sub
	Private Sub LijstWerknemersDiverseSorteringenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LijstWerknemersDiverseSorteringenToolStripMenuItem.Click
		Try
			Fase = 751
			ErBnaam = Pad & "PrintWerknemerGegevens.exe"
			Process.Start(ErBnaam, gebruiker.loginNaam)
		Catch ex As Exception
			ErModule = "LS_LogiSalStart - frm_HoofdMenu - LijstWerknemersDiverseSorteringenToolStripMenuItem_Click"
			ErPres()
		End Try
	End Sub
	''' <summary>
	''' Same sequence as the other instell.exe handlers: reload settings, set keuzeMenu to 27, write
	''' settings, launch.
	''' </summary>
	Private Sub SectorlijstToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SectorlijstToolStripMenuItem.Click
		Try
			Fase = 752

			ErBnaam = ""
			' When multiUser equals this fixed code, settings are read through the user object for
			' this login name. Otherwise the shared settings file is read directly. Either way
			' keuzeMenu is overwritten after the read, so the read value cannot replace the new
			' choice.
			If instellingen.multiUser = "199959" Then
				gebruiker.ReadFile(instellingen, gebruiker.loginNaam)
			Else
				instellingen.ReadFile()
			End If
			instellingen.keuzeMenu = "27"
			' Writing happens before Process.Start, so the file on disk already holds the new
			' keuzeMenu value when instell.exe starts.
			instellingen.WriteFile(gebruiker)
			ErBnaam = Pad & "instell.exe"
			Process.Start(ErBnaam, gebruiker.loginNaam)
		Catch ex As Exception
			ErModule = "LS_LogiSalStart - frm_HoofdMenu - SectorlijstToolStripMenuItem_Click"
			ErPres()
		End Try
	End Sub
	Private Sub FondsenlijstToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FondsenlijstToolStripMenuItem.Click
		Try
			Fase = 753

			ErBnaam = ""
			If instellingen.multiUser = "199959" Then
				gebruiker.ReadFile(instellingen, gebruiker.loginNaam)
			Else
				instellingen.ReadFile()
			End If
			instellingen.keuzeMenu = "26"
			instellingen.WriteFile(gebruiker)
			ErBnaam = Pad & "instell.exe"
			Process.Start(ErBnaam, gebruiker.loginNaam)
		Catch ex As Exception
			ErModule = "LS_LogiSalStart - frm_HoofdMenu - FondsenlijstToolStripMenuItem_Click"
			ErPres()
		End Try
	End Sub
	Private Sub ControlelijstKoppelingenMetInhoudingenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ControlelijstKoppelingenMetInhoudingenToolStripMenuItem.Click
		Try
			Fase = 758

			ErBnaam = ""
			If instellingen.multiUser = "199959" Then
				gebruiker.ReadFile(instellingen, gebruiker.loginNaam)
			Else
				instellingen.ReadFile()
			End If
			instellingen.keuzeMenu = "13"
			instellingen.WriteFile(gebruiker)
			ErBnaam = Pad & "instell.exe"
			Process.Start(ErBnaam, gebruiker.loginNaam)
		Catch ex As Exception
			ErModule = "LS_LogiSalStart - frm_HoofdMenu - ControlelijstKoppelingenMetInhoudingenToolStripMenuItem_Click"
			ErPres()
		End Try
	End Sub
	''' <summary>
	''' Follows the instell.exe pattern with keuzeMenu 30. Unlike the other handlers, it has no
	''' Handles clause.
	''' </summary>
	Private Sub BrancheMasterFondsenlijstToolStripMenuItem_Click(sender As Object, e As EventArgs)
		Try
			Fase = 759

			ErBnaam = ""
			If instellingen.multiUser = "199959" Then
				gebruiker.ReadFile(instellingen, gebruiker.loginNaam)
			Else
				instellingen.ReadFile()
			End If
			instellingen.keuzeMenu = "30"
			instellingen.WriteFile(gebruiker)
			ErBnaam = Pad & "instell.exe"
			Process.Start(ErBnaam, gebruiker.loginNaam)
		Catch ex As Exception
			ErModule = "LS_LogiSalStart - frm_HoofdMenu - BrancheMasterFondsenlijstToolStripMenuItem_Click"
			ErPres()
		End Try
	End Sub
	''' <summary>
	''' Launches instell.exe with keuzeMenu 3, using the same read/set/write order.
	''' </summary>
	Private Sub FondsenDoorkoppelenNaarAlleInhoudingenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FondsenDoorkoppelenNaarAlleInhoudingenToolStripMenuItem.Click
		Try
			Fase = 760

			ErBnaam = ""
			If instellingen.multiUser = "199959" Then
				gebruiker.ReadFile(instellingen, gebruiker.loginNaam)
			Else
				instellingen.ReadFile()
			End If
			instellingen.keuzeMenu = "3"
			instellingen.WriteFile(gebruiker)
			ErBnaam = Pad & "instell.exe"
			Process.Start(ErBnaam, gebruiker.loginNaam)
		Catch ex As Exception
			ErModule = "LS_LogiSalStart - frm_HoofdMenu - FondsenDoorkoppelenNaarAlleInhoudingenToolStripMenuItem_Click"
			ErPres()
		End Try
	End Sub
	Private Sub InformatieOverSectorenbranchesInLogiSalToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles InformatieOverSectorenbranchesInLogiSalToolStripMenuItem.Click
		Try
			Fase = 761

			ErBnaam = ""
			' Opens the help location with this form as the parent. No local file or process is
			' involved.
			Help.ShowHelp(Me, "https://support.example/kennisbank/branches")
		Catch ex As Exception
			ErModule = "LS_LogiSalStart - frm_HoofdMenu - InformatieOverSectorenbranchesInLogiSalToolStripMenuItem_Click"
			ErPres()
		End Try
	End Sub
	Private Sub NieuweAdministratieInEenSectorMakenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NieuweAdministratieInEenSectorMakenToolStripMenuItem.Click
		Try
			Fase = 762

			ErBnaam = ""
			' OK forwards the user to the employer screen by simulating a click on btnWg. Cancel
			' leaves the menu without doing anything.
			If MessageBox.Show("Het maken van een nieuwe administratie vindt u bij WERKGEVER knop NIEUW." & Environment.NewLine &
			 "U bepaalt eerst een uniek administratienummer en kunt dan kiezen uit de lijst met sectoren." & Environment.NewLine &
			 "U wordt doorgeschakeld naar WERKGEVER.", "Nieuwe administratie", MessageBoxButtons.OKCancel, MessageBoxIcon.Information) = DialogResult.OK Then
				btnWg.PerformClick()
			End If
		Catch ex As Exception
			ErModule = "LS_LogiSalStart - frm_HoofdMenu - NieuweAdministratieInEenSectorMakenToolStripMenuItem_Click"
			ErPres()
		End Try
	End Sub
	''' <summary>
	''' Opens the key dialog modally, placed relative to this form.
	''' </summary>
	Private Sub SleutelLicentieLogiSalToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SleutelLicentieLogiSalToolStripMenuItem.Click
		Try
			Fase = 763

			ErBnaam = ""
			Dim frmSleutel1 As New frm_Sleutel2

			' Places the dialog 40 px below and 20 px right of this form unless it would run past
			' the screen bottom. For example, Top 900, dialog height 300 and screen height 1080
			' give 940 + 300 = 1240 > 1080, so nieuwTop becomes 0. The dialog then keeps its
			' default start position.
			Dim nieuwTop As Integer = Me.Top + 40
			If nieuwTop + frmSleutel1.Height > My.Computer.Screen.Bounds.Height Then nieuwTop = 0
			Dim nieuwLeft As Integer = Me.Left + 20

			If nieuwTop <> 0 Then
				frmSleutel1.StartPosition = FormStartPosition.Manual
				frmSleutel1.Top = nieuwTop
				frmSleutel1.Left = nieuwLeft
			End If
			frmSleutel1.ShowDialog()

			' Runs only after ShowDialog returns, so the caption and picture are rebuilt from
			' whatever state the key dialog left behind.
			SetFormCaptionAndPicture()

		Catch ex As Exception
			ErModule = "LS_LogiSalStart - frm_HoofdMenu - SleutelLicentieLogiSalToolStripMenuItem_Click"
			ErPres()
		End Try
	End Sub

	Private Sub GegevensLicentiehouderToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles GegevensLicentiehouderToolStripMenuItem1.Click
		Try
			Fase = 764

			ErBnaam = ""
			Dim frmLic As New frm_LicentieGegevens
			' Show is non-modal, so the main form stays usable while the licence details form is
			' open, unlike the ShowDialog calls in the other handlers.
			frmLic.Show()
		Catch ex As Exception
			ErModule = "LS_LogiSalStart - frm_HoofdMenu - GegevensLicentiehouderToolStripMenuItem1_Click"
			ErPres()
		End Try
	End Sub
	''' <summary>
	''' Opens the password form modally, using the same below-right placement and bottom-of-screen
	''' fallback as the key dialog.
	''' </summary>
	Private Sub WachtwoordToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles WachtwoordToolStripMenuItem.Click
		Try
			Fase = 766

			ErBnaam = ""
			Dim wachtwoord As New frm_WijzigWachtwoord

			Dim nieuwTop As Integer = Me.Top + 40
			If nieuwTop + wachtwoord.Height > My.Computer.Screen.Bounds.Height Then nieuwTop = 0
			Dim nieuwLeft As Integer = Me.Left + 20

			If nieuwTop <> 0 Then
				wachtwoord.StartPosition = FormStartPosition.Manual
				wachtwoord.Top = nieuwTop
				wachtwoord.Left = nieuwLeft
			End If
			wachtwoord.ShowDialog()
		Catch ex As Exception
			ErModule = "LS_LogiSalStart - frm_HoofdMenu - WachtwoordToolStripMenuItem_Click"
			ErPres()
		End Try

	End Sub

	Private Sub EmailInstellingenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EmailInstellingenToolStripMenuItem.Click
		Try
			Fase = 767

			ErBnaam = ""
			' Trim removes the leading space when loginNaam is empty, so an empty login gives
			' "INSTELLINGEN" instead of " INSTELLINGEN".
			Dim param = gebruiker.loginNaam + " INSTELLINGEN"
			param = param.Trim
			Cursor = Cursors.Default
			' Fase is overwritten with 40 just before the launch, so a failure here is recorded
			' under that phase rather than 767.
			Fase = 40
			ErBnaam = Pad & "LogiMail.exe"
			Process.Start(ErBnaam, param)
		Catch ex As Exception
			ErModule = "LS_LogiSalStart - frm_HoofdMenu - EmailInstellingenToolStripMenuItem_Click"
			ErPres()
		End Try
	End Sub

	Private Sub LayoutSalarisspecificatieToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LayoutSalarisspecificatieToolStripMenuItem.Click
		Try
			Fase = 768

			ErBnaam = ""
			' Reads settings without the multi-user branch, then copies the user into settings.
			' "Layout" is added to listOpenModules before the dialog opens, so the entry is
			' already present while the dialog runs.
			instellingen.ReadFile()
			LogiSalStartGeneral.GebruikerNaarInstelling()
			instellingen.listOpenModules.Add("Layout")
			Dim frm_LayoutOptions1 As New frm_LayoutOptions

			Dim nieuwTop As Integer = Me.Top + 40
			If nieuwTop + frm_LayoutOptions1.Height > My.Computer.Screen.Bounds.Height Then nieuwTop = 0
			Dim nieuwLeft As Integer = Me.Left + 20

			If nieuwTop <> 0 Then
				frm_LayoutOptions1.StartPosition = FormStartPosition.Manual
				frm_LayoutOptions1.Top = nieuwTop
				frm_LayoutOptions1.Left = nieuwLeft
			End If
			frm_LayoutOptions1.ShowDialog()
		Catch ex As Exception
			ErModule = "LS_LogiSalStart - frm_HoofdMenu - LayoutSalarisspecificatieToolStripMenuItem_Click"
			ErPres()
		End Try
	End Sub

	''' <summary>
	''' Launches instell.exe with keuzeMenu 9.
	''' </summary>
	Private Sub MinimumlonenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MinimumlonenToolStripMenuItem.Click
		Try
			Fase = 769

			ErBnaam = ""
			If instellingen.multiUser = "199959" Then
				gebruiker.ReadFile(instellingen, gebruiker.loginNaam)
			Else
				instellingen.ReadFile()
			End If
			instellingen.keuzeMenu = "9"
			instellingen.WriteFile(gebruiker)

			ErBnaam = Pad & "instell.exe"
			Process.Start(ErBnaam, gebruiker.loginNaam)
		Catch ex As Exception
			ErModule = "LS_LogiSalStart - frm_HoofdMenu - MinimumlonenToolStripMenuItem_Click"
			ErPres()
		End Try
	End Sub

	''' <summary>
	''' Unlike the other instell.exe handlers, this one blocks until instell.exe exits and then
	''' reloads data, with the form disabled meanwhile.
	''' </summary>
	Private Sub ReorganiserenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ReorganiserenToolStripMenuItem.Click
		Try
			Fase = 770

			ErBnaam = ""
			If instellingen.multiUser = "199959" Then
				gebruiker.ReadFile(instellingen, gebruiker.loginNaam)
			Else
				instellingen.ReadFile()
			End If
			instellingen.keuzeMenu = "4"
			instellingen.WriteFile(gebruiker)

			' Disabling the form keeps the user from starting other actions while reorganising
			' runs. The Catch block re-enables it, so an exception does not leave the menu locked.
			Enabled = False
			ErBnaam = Pad & "instell.exe"
			Dim myProcess As Process = Process.Start(ErBnaam, gebruiker.loginNaam)
			Dim i As Integer = 1
			Fase = 888
			' i never changes, so the loop condition is always true and the only exit is
			' HasExited. Refresh updates the process state between checks, with a Pause(0.5)
			' interval.
			Do
				If myProcess.HasExited = True Then Exit Do
				myProcess.Refresh()
				Pause(0.5)
			Loop While i = 1

			' LeesWgDex runs only after instell.exe has exited, so it reads the data as the
			' reorganisation left it.
			LeesWgDex()
			' Setting TopMost to true and then false, around the re-enable and BringToFront, lifts
			' the form in front of other windows without keeping it permanently on top.
			TopMost = True
			Refresh()
			Enabled = True
			BringToFront()
			TopMost = False
		Catch ex As Exception
			Enabled = True
			ErModule = "LS_LogiSalStart - frm_HoofdMenu - ReorganiserenToolStripMenuItem_Click"
			ErPres()
		End Try
	End Sub

	''' <summary>
	''' Starts the helpdesk executable from Pad with the login name. This is the only handler that
	''' does not set Fase.
	''' </summary>
	Private Sub HelpdeskVerbindingToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HelpdeskVerbindingToolStripMenuItem.Click
		Try

			ErBnaam = Pad & "TeamViewerQS_nl.exe"
			Process.Start(ErBnaam, gebruiker.loginNaam)
		Catch ex As Exception
			ErModule = "LS_LogiSalStart - frm_HoofdMenu - HelpdeskVerbindingToolStripMenuItem_Click"
			ErPres()
		End Try
	End Sub

	Private Sub VerwijderenSlipsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VerwijderenSlipsToolStripMenuItem.Click
		Try
			Fase = 773
			ErBnaam = Pad & "slipkill.exe"
			Process.Start(ErBnaam, gebruiker.loginNaam)
		Catch ex As Exception
			ErModule = "LS_LogiSalStart - frm_HoofdMenu - VerwijderenSlipsToolStripMenuItem_Click"
			ErPres()
		End Try
	End Sub

	''' <summary>
	''' Launches instell.exe with keuzeMenu 16, using the standard read/set/write order.
	''' </summary>
	Private Sub VerwijderenWerkgeversEnofWerknemersToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VerwijderenWerkgeversEnofWerknemersToolStripMenuItem.Click
		Try
			Fase = 774

			ErBnaam = ""
			If instellingen.multiUser = "199959" Then
				gebruiker.ReadFile(instellingen, gebruiker.loginNaam)
			Else
				instellingen.ReadFile()
			End If
			instellingen.keuzeMenu = "16"
			instellingen.WriteFile(gebruiker)
			ErBnaam = Pad & "instell.exe"
			Process.Start(ErBnaam, gebruiker.loginNaam)
		Catch ex As Exception
			ErModule = "LS_LogiSalStart - frm_HoofdMenu - VerwijderenWerkgeversEnofWerknemersToolStripMenuItem_Click"
			ErPres()
		End Try
	End Sub

	''' <summary>
	''' Shows a message about where export settings and the actual export live. OK forwards to the
	''' employer screen through btnWg.
	''' </summary>
	Private Sub ExporterenJournaalNaarBoekhoudingToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExporterenJournaalNaarBoekhoudingToolStripMenuItem.Click
		Try
			Fase = 775

			ErBnaam = ""
			If MessageBox.Show("Het instellen van uw boekhoudpakket vindt u bij WERKGEVER tab EXPORT subtab BOEKHOUDPAKKET." & Environment.NewLine &
			 "Het daadwerkelijk exporteren zit bij JOURNAAL." & Environment.NewLine &
			 "U wordt doorgeschakeld naar WERKGEVER.", "LogiSal", MessageBoxButtons.OKCancel, MessageBoxIcon.Information) = DialogResult.OK Then
				btnWg.PerformClick()
			End If
		Catch ex As Exception
			ErModule = "LS_LogiSalStart - frm_HoofdMenu - ExporterenJournaalNaarBoekhoudingToolStripMenuItem_Click"
			ErPres()
		End Try
	End Sub

	Private Sub ExporterenDienstverbandAOservicesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExporterenDienstverbandAOservicesToolStripMenuItem.Click
		Try
			Fase = 777

			ErBnaam = ""
			If instellingen.multiUser = "199959" Then
				gebruiker.ReadFile(instellingen, gebruiker.loginNaam)
			Else
				instellingen.ReadFile()
			End If
			' keuzeMenu 67 is written even though the process started afterwards is PloDiv.exe,
			' not instell.exe.
			instellingen.keuzeMenu = "67"
			instellingen.WriteFile(gebruiker)

			Fase = 809
			' The Fase values 809 and 810 bracket the download and the launch, so a failure shows
			' which of the two steps threw. The download runs before PloDiv.exe is started in this
			' sequence.
			DownloadNieuwsteVersieBerichtenverkeer("DIV")
			Fase = 810
			ErBnaam = Pad & "PloDiv.exe"
			Process.Start(ErBnaam, gebruiker.loginNaam)
		Catch ex As Exception
			ErModule = "LS_LogiSalStart - frm_HoofdMenu - ExporterenDienstverbandAOservicesToolStripMenuItem_Click"
			ErPres()
		End Try
	End Sub

	''' <summary>
	''' Starts the same executable with the same argument as the employee-list handler.
	''' </summary>
	Private Sub ExporterenWerknemersNaarWordExcelAsciiToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExporterenWerknemersNaarWordExcelAsciiToolStripMenuItem.Click
		Try
			Fase = 778
			ErBnaam = Pad & "PrintWerknemerGegevens.exe"
			Process.Start(ErBnaam, gebruiker.loginNaam)
		Catch ex As Exception
			ErModule = "LS_LogiSalStart - frm_HoofdMenu - ExporterenWerknemersNaarWordExcelAsciiToolStripMenuItem_Click"
			ErPres()
		End Try
	End Sub

	Private Sub ImporterenAdministratiesWgWnVorigToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ImporterenAdministratiesWgWnVorigToolStripMenuItem.Click
		Try

			Fase = 781
			ErBnaam = Pad & "impadm.exe"
			Process.Start(ErBnaam, gebruiker.loginNaam)

			' The fixed Pause(10) gives impadm.exe time to appear in the process list before
			' polling starts. Without it, the first check could find no process and exit at once.
			Pause(10)

			Fase = 782
			Do
				Fase = 783
				' Polls by the name ImpAdm rather than by the started Process object, checking
				' every Pause(3), until no process with that name remains. The loop has no
				' timeout.
				If Process.GetProcessesByName("ImpAdm").Count > 0 Then
					Pause(3)
				Else
					Exit Do
				End If
			Loop
			Fase = 785
			' Settings are reread only after the import process is gone, so values changed by the
			' import are picked up.
			instellingen.ReadFile()
		Catch ex As Exception
			ErModule = "LS_LogiSalStart - frm_HoofdMenu - ImporterenAdministratiesWgWnVorigToolStripMenuItem_Click"
			ErPres()
		End Try
	End Sub

End Class
