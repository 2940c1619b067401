<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frm_Knoppen
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        lblBreedte = New Label()
        txtBreedte = New TextBox()
        lblHoogte = New Label()
        txtHoogte = New TextBox()
        lblKleuren = New Label()
        pnlKleuren = New FlowLayoutPanel()
        btnOK = New Button()
        btnAnnuleren = New Button()
        SuspendLayout()
        lblBreedte.Location = New Point(12, 15)
        lblBreedte.Size = New Size(120, 20)
        lblBreedte.Text = "Breedte knoppen"
        txtBreedte.Location = New Point(140, 12)
        txtBreedte.Name = "txtBreedte"
        txtBreedte.Size = New Size(60, 20)
        lblHoogte.Location = New Point(12, 41)
        lblHoogte.Size = New Size(120, 20)
        lblHoogte.Text = "Hoogte knoppen"
        txtHoogte.Location = New Point(140, 38)
        txtHoogte.Name = "txtHoogte"
        txtHoogte.Size = New Size(60, 20)
        lblKleuren.Location = New Point(12, 70)
        lblKleuren.Size = New Size(380, 20)
        lblKleuren.Text = "Klik op een knop om de kleur te kiezen"
        pnlKleuren.Location = New Point(12, 92)
        pnlKleuren.Name = "pnlKleuren"
        pnlKleuren.Size = New Size(424, 135)
        btnOK.Location = New Point(260, 232)
        btnOK.Name = "btnOK"
        btnOK.Size = New Size(85, 25)
        btnOK.Text = "OK"
        btnAnnuleren.DialogResult = DialogResult.Cancel
        btnAnnuleren.Location = New Point(351, 232)
        btnAnnuleren.Name = "btnAnnuleren"
        btnAnnuleren.Size = New Size(85, 25)
        btnAnnuleren.Text = "Annuleren"
        AcceptButton = btnOK
        CancelButton = btnAnnuleren
        ClientSize = New Size(448, 269)
        Controls.AddRange(New Control() {lblBreedte, txtBreedte, lblHoogte, txtHoogte, lblKleuren, pnlKleuren, btnOK, btnAnnuleren})
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        Name = "frm_Knoppen"
        StartPosition = FormStartPosition.CenterScreen
        Text = "Kleuren en maten knoppen hoofdmenu"
        ResumeLayout(False)
        PerformLayout()
    End Sub

    Friend WithEvents lblBreedte As Label
    Friend WithEvents txtBreedte As TextBox
    Friend WithEvents lblHoogte As Label
    Friend WithEvents txtHoogte As TextBox
    Friend WithEvents lblKleuren As Label
    Friend WithEvents pnlKleuren As FlowLayoutPanel
    Friend WithEvents btnOK As Button
    Friend WithEvents btnAnnuleren As Button
End Class
