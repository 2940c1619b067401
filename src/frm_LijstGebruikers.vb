Imports LogiSal.DataClasses
Imports LogiSal.GeneralFunctions

''' <summary>
''' Beheer van de gebruikers in gebruikers.fix (multi-user-modus).
''' </summary>
Public Class frm_LijstGebruikers

    ''' <summary>
    ''' Kept in the same order as the items of lstGebruikers, because VulLijst adds them one by one.
    ''' A list index therefore points straight into this list.
    ''' </summary>
    Private gebruikers As List(Of objGebruiker)

    Private Sub frm_LijstGebruikers_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Fase = 1
            ErBnaam = Pad & "gebruikers.fix"
            gebruikers = objGebruiker.LeesGebruikers()
            ' Before any user is chosen, the rights box shows the rights a new objGebruiker starts
            ' with, as the default for adding.
            txtRechten.Text = New objGebruiker().rechten
            VulLijst()
        Catch ex As Exception
            ErModule = "LS_LogiSalStart - frm_LijstGebruikers - frm_LijstGebruikers_Load"
            ErPres()
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilding the items clears the selection, so after each save Wijzigen and Verwijderen need
    ''' a new choice.
    ''' </summary>
    Private Sub VulLijst()
        lstGebruikers.Items.Clear()
        For Each g In gebruikers
            lstGebruikers.Items.Add(g.loginNaam)
        Next
    End Sub

    Private Sub lstGebruikers_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstGebruikers.SelectedIndexChanged
        ' An index of -1 means nothing is chosen, as right after VulLijst. The text boxes then
        ' keep their current text.
        If lstGebruikers.SelectedIndex < 0 Then Exit Sub
        Dim g = gebruikers(lstGebruikers.SelectedIndex)
        txtLogin.Text = g.loginNaam
        txtNaam.Text = g.volledigeNaam
        txtWachtwoord.Text = g.wachtwoord
        txtRechten.Text = g.rechten
    End Sub

    Private Function GebruikerGekozen() As Boolean
        If lstGebruikers.SelectedIndex >= 0 Then Return True
        MessageBox.Show("Kies eerst een gebruiker.", "LogiSal", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Return False
    End Function

    Private Sub Bewaar()
        ' The whole list is written each time, then the display is rebuilt so that indexes match
        ' the list again after an add or a removal.
        objGebruiker.SchrijfGebruikers(gebruikers)
        VulLijst()
    End Sub

    Private Sub btnToevoegen_Click(sender As Object, e As EventArgs) Handles btnToevoegen.Click
        Try
            Fase = 2
            Dim login As String = txtLogin.Text.Trim()
            If login = "" Then
                MessageBox.Show("Vul een loginnaam in.", "LogiSal", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            ' The check ignores case, so "Jan" and "jan" count as the same login.
            If gebruikers.Exists(Function(g) String.Equals(g.loginNaam, login, StringComparison.OrdinalIgnoreCase)) Then
                MessageBox.Show("Gebruiker " & login & " bestaat al.", "LogiSal", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            ' The password is kept exactly as typed, while login, name and rights are trimmed.
            gebruikers.Add(New objGebruiker With {.loginNaam = login, .volledigeNaam = txtNaam.Text.Trim(), .wachtwoord = txtWachtwoord.Text, .rechten = txtRechten.Text.Trim()})
            Bewaar()
        Catch ex As Exception
            ErModule = "LS_LogiSalStart - frm_LijstGebruikers - btnToevoegen_Click"
            ErPres()
        End Try
    End Sub

    Private Sub btnWijzigen_Click(sender As Object, e As EventArgs) Handles btnWijzigen.Click
        Try
            Fase = 3
            If Not GebruikerGekozen() Then Exit Sub
            ' txtLogin is not read here, so an existing user's login name cannot be changed. It
            ' can only be removed and added again.
            Dim g = gebruikers(lstGebruikers.SelectedIndex)
            g.volledigeNaam = txtNaam.Text.Trim()
            g.wachtwoord = txtWachtwoord.Text
            g.rechten = txtRechten.Text.Trim()
            Bewaar()
        Catch ex As Exception
            ErModule = "LS_LogiSalStart - frm_LijstGebruikers - btnWijzigen_Click"
            ErPres()
        End Try
    End Sub

    Private Sub btnVerwijderen_Click(sender As Object, e As EventArgs) Handles btnVerwijderen.Click
        Try
            Fase = 4
            If Not GebruikerGekozen() Then Exit Sub
            gebruikers.RemoveAt(lstGebruikers.SelectedIndex)
            Bewaar()
        Catch ex As Exception
            ErModule = "LS_LogiSalStart - frm_LijstGebruikers - btnVerwijderen_Click"
            ErPres()
        End Try
    End Sub

End Class
