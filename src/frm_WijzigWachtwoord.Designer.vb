<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frm_WijzigWachtwoord
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        lblHuidig = New Label()
        txtHuidig = New TextBox()
        lblNieuw = New Label()
        txtNieuw = New TextBox()
        lblHerhaal = New Label()
        txtHerhaal = New TextBox()
        btnOK = New Button()
        btnAnnuleren = New Button()
        SuspendLayout()
        lblHuidig.Location = New Point(12, 15)
        lblHuidig.Size = New Size(140, 20)
        lblHuidig.Text = "Huidig wachtwoord"
        txtHuidig.Location = New Point(160, 12)
        txtHuidig.Name = "txtHuidig"
        txtHuidig.Size = New Size(160, 20)
        txtHuidig.UseSystemPasswordChar = True
        lblNieuw.Location = New Point(12, 41)
        lblNieuw.Size = New Size(140, 20)
        lblNieuw.Text = "Nieuw wachtwoord"
        txtNieuw.Location = New Point(160, 38)
        txtNieuw.Name = "txtNieuw"
        txtNieuw.Size = New Size(160, 20)
        txtNieuw.UseSystemPasswordChar = True
        lblHerhaal.Location = New Point(12, 67)
        lblHerhaal.Size = New Size(140, 20)
        lblHerhaal.Text = "Herhaal nieuw"
        txtHerhaal.Location = New Point(160, 64)
        txtHerhaal.Name = "txtHerhaal"
        txtHerhaal.Size = New Size(160, 20)
        txtHerhaal.UseSystemPasswordChar = True
        btnOK.Location = New Point(144, 98)
        btnOK.Name = "btnOK"
        btnOK.Size = New Size(85, 25)
        btnOK.Text = "OK"
        btnAnnuleren.DialogResult = DialogResult.Cancel
        btnAnnuleren.Location = New Point(235, 98)
        btnAnnuleren.Name = "btnAnnuleren"
        btnAnnuleren.Size = New Size(85, 25)
        btnAnnuleren.Text = "Annuleren"
        AcceptButton = btnOK
        CancelButton = btnAnnuleren
        ClientSize = New Size(332, 135)
        Controls.AddRange(New Control() {lblHuidig, txtHuidig, lblNieuw, txtNieuw, lblHerhaal, txtHerhaal, btnOK, btnAnnuleren})
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        Name = "frm_WijzigWachtwoord"
        StartPosition = FormStartPosition.CenterScreen
        Text = "Wachtwoord wijzigen"
        ResumeLayout(False)
        PerformLayout()
    End Sub

    Friend WithEvents lblHuidig As Label
    Friend WithEvents txtHuidig As TextBox
    Friend WithEvents lblNieuw As Label
    Friend WithEvents txtNieuw As TextBox
    Friend WithEvents lblHerhaal As Label
    Friend WithEvents txtHerhaal As TextBox
    Friend WithEvents btnOK As Button
    Friend WithEvents btnAnnuleren As Button
End Class
