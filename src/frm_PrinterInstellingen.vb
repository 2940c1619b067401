Imports System.Drawing.Printing
Imports LogiSal.GeneralFunctions

''' <summary>
''' Kiest uit de geïnstalleerde printers de standaardprinter (instellingen.printerNaam).
''' </summary>
Public Class frm_PrinterInstellingen

    Private Sub frm_PrinterInstellingen_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Fase = 1
            ErBnaam = ""
            ' InstalledPrinters yields the printer names as strings, in the order the system lists
            ' them.
            For Each printer As String In PrinterSettings.InstalledPrinters
                lstPrinters.Items.Add(printer)
            Next
            ' If the stored name is not among the installed printers, nothing is selected, and OK
            ' then asks for a choice.
            lstPrinters.SelectedItem = instellingen.printerNaam
        Catch ex As Exception
            ErModule = "LS_LogiSalStart - frm_PrinterInstellingen - frm_PrinterInstellingen_Load"
            ErPres()
        End Try
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Try
            Fase = 2
            If lstPrinters.SelectedItem Is Nothing Then
                MessageBox.Show("Kies eerst een printer.", "LogiSal", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            ' SelectedItem is an Object holding one of the printer names added in Load, and it is
            ' assigned to the string setting.
            instellingen.printerNaam = lstPrinters.SelectedItem
            instellingen.WriteFile(gebruiker)
            ' Setting DialogResult closes the modal dialog with OK.
            DialogResult = DialogResult.OK
        Catch ex As Exception
            ErModule = "LS_LogiSalStart - frm_PrinterInstellingen - btnOK_Click"
            ErPres()
        End Try
    End Sub

End Class
