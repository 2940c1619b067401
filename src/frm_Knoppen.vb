Imports LogiSal.GeneralFunctions

''' <summary>
''' Breedte, hoogte en kleur van de knoppen van het hoofdmenu, bewaard in
''' instellingen.KnoppenHoofdmenu: "H&lt;hoogte&gt;/B&lt;breedte&gt;/" en dan per knop een tag met
''' een OLE-kleur, elk afgesloten met "/".
''' </summary>
Public Class frm_Knoppen

    ' De tags in KnoppenHoofdmenu en de namen van de knoppen, in de volgorde van het menu.
    Private ReadOnly knoppen(,) As String = {{"BER", "Bereken"}, {"PRI", "Printen slips"}, {"EUR", "Betalen"}, {"WKR", "PAWW"},
        {"LOA", "Loonaangifte"}, {"JOU", "Journaal"}, {"WGE", "Werkgever"}, {"EMP", "Werknemer"}, {"LCO", "Looncode"},
        {"DEL", "Verwijder"}, {"HLP", "Help"}, {"END", "Exit"}}

    ''' <summary>
    ''' Returns the text between the tag and the next "/". For "H38/B95/BER255/" and tag "B",
    ''' IndexOf("/B") is 3, begin is 3+1+1 = 5 and the next "/" is at 7, which gives "95". The first
    ''' match wins, so B must stay ahead of the three-letter tags, as btnOK writes it, or "/B" would
    ''' hit "/BER".
    ''' </summary>
    Private Function Waarde(tag As String) As String
        Dim str As String = instellingen.KnoppenHoofdmenu
        Dim begin As Integer = str.IndexOf("/" & tag) + tag.Length + 1
        Return str.Substring(begin, str.IndexOf("/", begin) - begin)
    End Function

    Private Sub frm_Knoppen_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Fase = 1
            ErBnaam = ""
            ' The height is the text between the leading "H" and the first "/", so "H38/B95/"
            ' gives "38". The string must therefore start with the H field.
            txtHoogte.Text = instellingen.KnoppenHoofdmenu.Substring(1, instellingen.KnoppenHoofdmenu.IndexOf("/") - 1)
            txtBreedte.Text = Waarde("B")
            For i As Integer = 0 To knoppen.GetUpperBound(0)
                Dim knop As New Button With {.Text = knoppen(i, 1), .Size = New Size(95, 38), .ForeColor = Color.White, .FlatStyle = FlatStyle.Flat,
                    .BackColor = ColorTranslator.FromOle(ConvertToInt32(Waarde(knoppen(i, 0))))}
                ' Every button shares KiesKleur. The clicked button arrives as sender, and btnOK
                ' later reads its BackColor back.
                AddHandler knop.Click, AddressOf KiesKleur
                pnlKleuren.Controls.Add(knop)
            Next
        Catch ex As Exception
            ErModule = "LS_LogiSalStart - frm_Knoppen - frm_Knoppen_Load"
            ErPres()
        End Try
    End Sub

    Private Sub KiesKleur(sender As Object, e As EventArgs)
        ' sender is typed Object, so BackColor is resolved late-bound at run time. Only the
        ' buttons made in Load are wired to this handler, so sender is always one of them.
        Using kleur As New ColorDialog With {.Color = sender.BackColor}
            If kleur.ShowDialog(Me) = DialogResult.OK Then sender.BackColor = kleur.Color
        End Using
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Try
            Fase = 2
            Dim breedte, hoogte As Integer
            If Not Integer.TryParse(txtBreedte.Text, breedte) OrElse Not Integer.TryParse(txtHoogte.Text, hoogte) OrElse breedte <= 0 OrElse hoogte <= 0 Then
                MessageBox.Show("Vul bij breedte en hoogte een getal groter dan 0 in.", "LogiSal", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            ' With height 38 and width 95 this starts "H38/B95/", and the loop then appends one
            ' tag, OLE colour and "/" per button, e.g. "BER255/".
            Dim str As String = "H" & hoogte & "/B" & breedte & "/"
            For i As Integer = 0 To knoppen.GetUpperBound(0)
                ' Controls(i) is taken to be the button made for knoppen(i) in Load, so pnlKleuren
                ' must hold only those buttons, in that order. Any other control in the panel
                ' would shift the tag-colour pairs.
                str &= knoppen(i, 0) & ColorTranslator.ToOle(pnlKleuren.Controls(i).BackColor) & "/"
            Next
            Fase = 3
            instellingen.KnoppenHoofdmenu = str
            instellingen.WriteFile(gebruiker)
            DialogResult = DialogResult.OK
        Catch ex As Exception
            ErModule = "LS_LogiSalStart - frm_Knoppen - btnOK_Click"
            ErPres()
        End Try
    End Sub

End Class
