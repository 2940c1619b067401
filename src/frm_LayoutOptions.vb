Imports LogiSal.GeneralFunctions

''' <summary>
''' Wijzigt de lay-out van de salarisspecificatie (layout.fix).
''' </summary>
Public Class frm_LayoutOptions

    ''' <summary>
    ''' Load fills this single instance with Lees, and btnOK changes that same instance before
    ''' calling Schrijf.
    ''' </summary>
    Private ReadOnly layout As New ReportLayOutItems

    Private Sub frm_LayoutOptions_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Fase = 1
            ErBnaam = Pad & "layout.fix"
            layout.Lees()
            txtLetterType.Text = layout.LetterType
            txtGrootte.Text = layout.LetterGrootte.ToString()
            txtLinks.Text = layout.MargeLinks.ToString()
            txtBoven.Text = layout.MargeBoven.ToString()
            txtOnder.Text = layout.MargeOnder.ToString()
        Catch ex As Exception
            ErModule = "LS_LogiSalStart - frm_LayoutOptions - frm_LayoutOptions_Load"
            ErPres()
        End Try
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Try
            Fase = 2
            Dim grootte, links, boven, onder As Double
            ' Only the font size must be above 0, so margins may be zero or negative. TryParse
            ' uses the current culture: on a Dutch system "2,5" reads as 2.5, while "2.5" reads as
            ' 25 because the dot is the group separator there.
            If Not Double.TryParse(txtGrootte.Text, grootte) OrElse Not Double.TryParse(txtLinks.Text, links) OrElse
               Not Double.TryParse(txtBoven.Text, boven) OrElse Not Double.TryParse(txtOnder.Text, onder) OrElse grootte <= 0 Then
                MessageBox.Show("Vul bij lettergrootte en marges een getal in.", "LogiSal", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            ' The font name is not checked, so an empty box is stored as an empty name.
            layout.LetterType = txtLetterType.Text.Trim()
            layout.LetterGrootte = grootte
            layout.MargeLinks = links
            layout.MargeBoven = boven
            layout.MargeOnder = onder
            layout.Schrijf()
            DialogResult = DialogResult.OK
        Catch ex As Exception
            ErModule = "LS_LogiSalStart - frm_LayoutOptions - btnOK_Click"
            ErPres()
        End Try
    End Sub

    ''' <summary>
    ''' This runs on every close, by OK or otherwise, so the "Layout" entry always leaves
    ''' listOpenModules when the form ends.
    ''' </summary>
    Private Sub frm_LayoutOptions_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        instellingen.listOpenModules.Remove("Layout")
    End Sub

End Class
