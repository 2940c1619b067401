<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frm_01EmployerKies
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        lstWerkgevers = New ListBox()
        btnOK = New Button()
        btnAnnuleren = New Button()
        SuspendLayout()
        lstWerkgevers.Location = New Point(12, 12)
        lstWerkgevers.Name = "lstWerkgevers"
        lstWerkgevers.Size = New Size(300, 160)
        btnOK.Location = New Point(136, 180)
        btnOK.Name = "btnOK"
        btnOK.Size = New Size(85, 25)
        btnOK.Text = "OK"
        btnAnnuleren.DialogResult = DialogResult.Cancel
        btnAnnuleren.Location = New Point(227, 180)
        btnAnnuleren.Name = "btnAnnuleren"
        btnAnnuleren.Size = New Size(85, 25)
        btnAnnuleren.Text = "Annuleren"
        AcceptButton = btnOK
        CancelButton = btnAnnuleren
        ClientSize = New Size(324, 217)
        Controls.AddRange(New Control() {lstWerkgevers, btnOK, btnAnnuleren})
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        Name = "frm_01EmployerKies"
        StartPosition = FormStartPosition.CenterScreen
        Text = "Kies werkgever"
        ResumeLayout(False)
    End Sub

    Friend WithEvents lstWerkgevers As ListBox
    Friend WithEvents btnOK As Button
    Friend WithEvents btnAnnuleren As Button
End Class
