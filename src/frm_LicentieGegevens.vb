Imports System.IO
Imports LogiSal.GeneralFunctions

''' <summary>
''' Toont en bewaart de gegevens van de licentiehouder in licentie.fix, een waarde per regel in
''' de volgorde van LicGeg.
''' </summary>
Public Class frm_LicentieGegevens

    ''' <summary>
    ''' Load shows LicGeg(i + 1) in velden(i), and btnOpslaan writes velden(i) as line i + 1.
    ''' Reordering this array therefore changes what each line of the file means.
    ''' </summary>
    Private ReadOnly namen() As String = {"Naam", "Contactpersoon", "Adres", "Plaats", "Telefoon", "E-mail", "Postcode", "Klantnummer"}
    Friend velden(namen.Length - 1) As TextBox

    Private Sub frm_LicentieGegevens_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Fase = 1
            ' LicGeg must be filled before the loop reads it.
            LeesLicentieGegevens()
            For i As Integer = 0 To namen.Length - 1
                velden(i) = New TextBox With {.Text = LicGeg(i + 1), .Dock = DockStyle.Fill}
                tblGegevens.Controls.Add(New Label With {.Text = namen(i), .AutoSize = True, .Anchor = AnchorStyles.Left}, 0, i)
                tblGegevens.Controls.Add(velden(i), 1, i)
            Next
        Catch ex As Exception
            ErModule = "LS_LogiSalStart - frm_LicentieGegevens - frm_LicentieGegevens_Load"
            ErPres()
        End Try
    End Sub

    Private Sub btnOpslaan_Click(sender As Object, e As EventArgs) Handles btnOpslaan.Click
        Try
            Fase = 2
            ErBnaam = Pad & "licentie.fix"
            ' WriteAllLines replaces the whole file with one trimmed line per field, in the order
            ' of velden.
            File.WriteAllLines(ErBnaam, velden.Select(Function(v) v.Text.Trim()))
            ' The file is read back so that LicGeg matches what was just written before its first
            ' field, "Naam", is copied to naamKantoor.
            LeesLicentieGegevens()
            ErBnaam = Pad & "instellingen.fix"
            instellingen.naamKantoor = LicGeg(1)
            instellingen.WriteFile(gebruiker)
            Close()
        Catch ex As Exception
            ErModule = "LS_LogiSalStart - frm_LicentieGegevens - btnOpslaan_Click"
            ErPres()
        End Try
    End Sub

    Private Sub btnSluiten_Click(sender As Object, e As EventArgs) Handles btnSluiten.Click
        Close()
    End Sub

End Class
