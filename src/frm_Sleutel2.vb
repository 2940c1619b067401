Imports System.IO
Imports LogiSal.GeneralFunctions

''' <summary>
''' Toont de bewaarde licentiesleutel en neemt een nieuwe in (sleutel.fix), die wordt gecontroleerd
''' zoals ControleerSleutel dat doet.
''' </summary>
Public Class frm_Sleutel2

    Private Sub frm_Sleutel2_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Shows what LeesSleutel returns for the stored key when the dialog opens.
        lblHuidig.Text = "Huidige sleutel: " & LeesSleutel()
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Try
            Fase = 1
            ' A key of only spaces counts as empty.
            If txtSleutel.Text.Trim() = "" Then
                MessageBox.Show("Vul de licentiesleutel in.", "LogiSal", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            ErBnaam = Pad & "sleutel.fix"
            ' The key is saved and the label refreshed before the check. The dialog closes with OK
            ' only when ControleerSleutel returns True; otherwise it stays open with the new key
            ' already written.
            File.WriteAllText(ErBnaam, txtSleutel.Text.Trim())
            lblHuidig.Text = "Huidige sleutel: " & LeesSleutel()
            If ControleerSleutel() Then DialogResult = DialogResult.OK
        Catch ex As Exception
            ErModule = "LS_LogiSalStart - frm_Sleutel2 - btnOK_Click"
            ErPres()
        End Try
    End Sub

End Class
