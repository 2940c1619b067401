<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frm_LijstGebruikers
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        lstGebruikers = New ListBox()
        lblLogin = New Label()
        txtLogin = New TextBox()
        lblNaam = New Label()
        txtNaam = New TextBox()
        lblWachtwoord = New Label()
        txtWachtwoord = New TextBox()
        lblRechten = New Label()
        txtRechten = New TextBox()
        btnToevoegen = New Button()
        btnWijzigen = New Button()
        btnVerwijderen = New Button()
        btnSluiten = New Button()
        SuspendLayout()
        lstGebruikers.Location = New Point(12, 12)
        lstGebruikers.Name = "lstGebruikers"
        lstGebruikers.Size = New Size(180, 160)
        lblLogin.Location = New Point(204, 15)
        lblLogin.Size = New Size(90, 20)
        lblLogin.Text = "Loginnaam"
        txtLogin.Location = New Point(300, 12)
        txtLogin.Name = "txtLogin"
        txtLogin.Size = New Size(200, 20)
        lblNaam.Location = New Point(204, 41)
        lblNaam.Size = New Size(90, 20)
        lblNaam.Text = "Volledige naam"
        txtNaam.Location = New Point(300, 38)
        txtNaam.Name = "txtNaam"
        txtNaam.Size = New Size(200, 20)
        lblWachtwoord.Location = New Point(204, 67)
        lblWachtwoord.Size = New Size(90, 20)
        lblWachtwoord.Text = "Wachtwoord"
        txtWachtwoord.Location = New Point(300, 64)
        txtWachtwoord.Name = "txtWachtwoord"
        txtWachtwoord.Size = New Size(200, 20)
        txtWachtwoord.UseSystemPasswordChar = True
        lblRechten.Location = New Point(204, 93)
        lblRechten.Size = New Size(90, 20)
        lblRechten.Text = "Rechten (0/1)"
        txtRechten.Location = New Point(300, 90)
        txtRechten.Name = "txtRechten"
        txtRechten.Size = New Size(300, 20)
        btnToevoegen.Location = New Point(204, 147)
        btnToevoegen.Name = "btnToevoegen"
        btnToevoegen.Size = New Size(85, 25)
        btnToevoegen.Text = "Toevoegen"
        btnWijzigen.Location = New Point(295, 147)
        btnWijzigen.Name = "btnWijzigen"
        btnWijzigen.Size = New Size(85, 25)
        btnWijzigen.Text = "Wijzigen"
        btnVerwijderen.Location = New Point(386, 147)
        btnVerwijderen.Name = "btnVerwijderen"
        btnVerwijderen.Size = New Size(85, 25)
        btnVerwijderen.Text = "Verwijderen"
        btnSluiten.DialogResult = DialogResult.Cancel
        btnSluiten.Location = New Point(515, 147)
        btnSluiten.Name = "btnSluiten"
        btnSluiten.Size = New Size(85, 25)
        btnSluiten.Text = "Sluiten"
        CancelButton = btnSluiten
        ClientSize = New Size(612, 184)
        Controls.AddRange(New Control() {lstGebruikers, lblLogin, txtLogin, lblNaam, txtNaam, lblWachtwoord, txtWachtwoord, lblRechten, txtRechten, btnToevoegen, btnWijzigen, btnVerwijderen, btnSluiten})
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        Name = "frm_LijstGebruikers"
        StartPosition = FormStartPosition.CenterScreen
        Text = "Gebruikers"
        ResumeLayout(False)
        PerformLayout()
    End Sub

    Friend WithEvents lstGebruikers As ListBox
    Friend WithEvents lblLogin As Label
    Friend WithEvents txtLogin As TextBox
    Friend WithEvents lblNaam As Label
    Friend WithEvents txtNaam As TextBox
    Friend WithEvents lblWachtwoord As Label
    Friend WithEvents txtWachtwoord As TextBox
    Friend WithEvents lblRechten As Label
    Friend WithEvents txtRechten As TextBox
    Friend WithEvents btnToevoegen As Button
    Friend WithEvents btnWijzigen As Button
    Friend WithEvents btnVerwijderen As Button
    Friend WithEvents btnSluiten As Button
End Class
