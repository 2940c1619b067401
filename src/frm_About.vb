Imports LogiSal.GeneralFunctions

Public Class frm_About

    Private Sub frm_About_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lblTitel.Text = "LogiSal® Salarisadministratie"
        ' All three values come from the shared instellingen object as held in memory; this form
        ' reads no file.
        lblVersie.Text = "Versie: " & instellingen.versieNummer
        lblBoekjaar.Text = "Boekjaar: " & instellingen.boekJaar
        lblLicentiehouder.Text = "Licentiehouder: " & instellingen.naamKantoor
    End Sub

End Class
