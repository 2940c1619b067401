Imports LogiSal.GeneralFunctions

''' <summary>
''' Wijzigt het wachtwoord van de gebruiker, bewaard op zijn record in gebruikers.fix.
''' </summary>
Public Class frm_WijzigWachtwoord

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Try
            Fase = 1
            ErBnaam = Pad & "gebruikers.fix"
            ' gebruiker is reloaded for its own login name first, so the comparison below uses
            ' what ReadFile loads rather than the value held since login.
            gebruiker.ReadFile(instellingen, gebruiker.loginNaam)
            ' The checks run in order and only the first failure is shown. The form stays open
            ' after any message.
            If txtHuidig.Text <> gebruiker.wachtwoord Then
                MessageBox.Show("Het huidige wachtwoord klopt niet.", "LogiSal", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ElseIf txtNieuw.Text = "" Then
                MessageBox.Show("Vul een nieuw wachtwoord in.", "LogiSal", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ElseIf txtNieuw.Text <> txtHerhaal.Text Then
                MessageBox.Show("De twee nieuwe wachtwoorden zijn niet gelijk.", "LogiSal", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Else
                gebruiker.wachtwoord = txtNieuw.Text
                ' The new password is written only when all three checks pass, and only then does
                ' the dialog close with OK.
                gebruiker.WriteFile()
                DialogResult = DialogResult.OK
            End If
        Catch ex As Exception
            ErModule = "LS_LogiSalStart - frm_WijzigWachtwoord - btnOK_Click"
            ErPres()
        End Try
    End Sub

End Class
