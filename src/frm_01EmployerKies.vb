Imports LogiSal.GeneralFunctions

''' <summary>
''' Kiest een werkgever uit wgdex.fix; de keuze wordt instellingen.werkGeverLaatstGeopend.
''' </summary>
Public Class frm_01EmployerKies

    Private Sub frm_01EmployerKies_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Items follow WgDex order, so SelectedIndex in btnOK_Click indexes WgDex directly; an
        ' empty WgDex gives an empty list.
        For Each wg In WgDex
            lstWerkgevers.Items.Add(wg(0) & " - " & wg(1))
        Next
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Try
            Fase = 1
            If lstWerkgevers.SelectedIndex < 0 Then
                MessageBox.Show("Kies eerst een werkgever.", "LogiSal", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            ' Only the employer number, element 0, is stored, not the name.
            instellingen.werkGeverLaatstGeopend = WgDex(lstWerkgevers.SelectedIndex)(0)
            ' Saved before closing; in multi-user mode "199959" WriteFile also copies the value to
            ' the user and rewrites gebruikers.fix.
            instellingen.WriteFile(gebruiker)
            Close()
        Catch ex As Exception
            ErModule = "LS_LogiSalStart - frm_01EmployerKies - btnOK_Click"
            ErPres()
        End Try
    End Sub

    Private Sub btnAnnuleren_Click(sender As Object, e As EventArgs) Handles btnAnnuleren.Click
        Close()
    End Sub

End Class
