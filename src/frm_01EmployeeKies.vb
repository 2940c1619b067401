Imports System.IO
Imports LogiSal.GeneralFunctions
Imports Newtonsoft.Json

''' <summary>
''' Toont de geboekte slips van de laatst geopende werkgever (slips&lt;nummer&gt;.fix) en zet de
''' gekozen slips op het werknemersportaal.
''' </summary>
Public Class frm_01EmployeeKies

    ''' <summary>
    ''' Starts empty, so when the slips file is missing the list box stays empty and nothing can be
    ''' checked for upload.
    ''' </summary>
    Private slips As New List(Of objSalarisSpecificatie)

    Private Sub frm_01EmployeeKies_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Fase = 1
            lblWerkgever.Text = "Werkgever " & instellingen.werkGeverLaatstGeopend
            ' The file name carries the employer number: for employer 12 it is slips12.fix in the
            ' program folder.
            ErBnaam = Pad & "slips" & instellingen.werkGeverLaatstGeopend & ".fix"
            If File.Exists(ErBnaam) Then slips = JsonConvert.DeserializeObject(Of List(Of objSalarisSpecificatie))(File.ReadAllText(ErBnaam))
            For Each slip In slips
                ' Items are added in list order, so a checked index in lstSlips is the same index
                ' in slips during upload.
                lstSlips.Items.Add(slip.DocPeriod & "  " & slip.EmpFirstName & " " & slip.EmpLastName)
            Next
        Catch ex As Exception
            ErModule = "LS_LogiSalStart - frm_01EmployeeKies - frm_01EmployeeKies_Load"
            ErPres()
        End Try
    End Sub

    Private Sub btnUploaden_Click(sender As Object, e As EventArgs) Handles btnUploaden.Click
        Try
            Fase = 2
            If lstSlips.CheckedIndices.Count = 0 Then
                MessageBox.Show("Kies eerst een of meer slips.", "LogiSal", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            ' The cursor is reset both after the loop and in the catch, so an exception does not
            ' leave the wait cursor on.
            Cursor = Cursors.WaitCursor
            For Each i As Integer In lstSlips.CheckedIndices
                ' An unsuccessful response is listed as not sent and the loop goes on; an
                ' exception ends the loop at that slip.
                Dim antwoord As LmaResponse = LmaModule.UploadLma(slips(i))
                lstResultaat.Items.Add(lstSlips.Items(i) & ": " & If(antwoord.IsSuccess, "verstuurd", "NIET verstuurd"))
            Next
            Cursor = Cursors.Default
        Catch ex As Exception
            Cursor = Cursors.Default
            ErModule = "LS_LogiSalStart - frm_01EmployeeKies - btnUploaden_Click"
            ErPres()
        End Try
    End Sub

    Private Sub btnSluiten_Click(sender As Object, e As EventArgs) Handles btnSluiten.Click
        Close()
    End Sub

    Private Sub frm_01EmployeeKies_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' listOpenModules lives only in memory (JsonIgnore), so this removal is never written to
        ' instellingen.fix.
        instellingen.listOpenModules.Remove("PrintenSlips")
    End Sub

End Class
