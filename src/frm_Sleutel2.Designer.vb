<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frm_Sleutel2
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        lblHuidig = New Label()
        lblSleutel = New Label()
        txtSleutel = New TextBox()
        btnOK = New Button()
        btnAnnuleren = New Button()
        SuspendLayout()
        lblHuidig.Location = New Point(12, 12)
        lblHuidig.Name = "lblHuidig"
        lblHuidig.Size = New Size(400, 20)
        lblSleutel.Location = New Point(12, 44)
        lblSleutel.Size = New Size(110, 20)
        lblSleutel.Text = "Nieuwe sleutel"
        txtSleutel.Location = New Point(128, 41)
        txtSleutel.Name = "txtSleutel"
        txtSleutel.Size = New Size(284, 20)
        btnOK.Location = New Point(236, 76)
        btnOK.Name = "btnOK"
        btnOK.Size = New Size(85, 25)
        btnOK.Text = "OK"
        btnAnnuleren.DialogResult = DialogResult.Cancel
        btnAnnuleren.Location = New Point(327, 76)
        btnAnnuleren.Name = "btnAnnuleren"
        btnAnnuleren.Size = New Size(85, 25)
        btnAnnuleren.Text = "Annuleren"
        AcceptButton = btnOK
        CancelButton = btnAnnuleren
        ClientSize = New Size(424, 113)
        Controls.AddRange(New Control() {lblHuidig, lblSleutel, txtSleutel, btnOK, btnAnnuleren})
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        Name = "frm_Sleutel2"
        StartPosition = FormStartPosition.CenterScreen
        Text = "Licentiesleutel LogiSal"
        ResumeLayout(False)
        PerformLayout()
    End Sub

    Friend WithEvents lblHuidig As Label
    Friend WithEvents lblSleutel As Label
    Friend WithEvents txtSleutel As TextBox
    Friend WithEvents btnOK As Button
    Friend WithEvents btnAnnuleren As Button
End Class
