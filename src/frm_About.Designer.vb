<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frm_About
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        lblTitel = New Label()
        lblVersie = New Label()
        lblBoekjaar = New Label()
        lblLicentiehouder = New Label()
        btnOK = New Button()
        SuspendLayout()
        lblTitel.Font = New Font("Tahoma", 11.0F, FontStyle.Bold)
        lblTitel.Location = New Point(12, 12)
        lblTitel.Name = "lblTitel"
        lblTitel.Size = New Size(360, 24)
        lblVersie.Location = New Point(12, 48)
        lblVersie.Name = "lblVersie"
        lblVersie.Size = New Size(360, 20)
        lblBoekjaar.Location = New Point(12, 72)
        lblBoekjaar.Name = "lblBoekjaar"
        lblBoekjaar.Size = New Size(360, 20)
        lblLicentiehouder.Location = New Point(12, 96)
        lblLicentiehouder.Name = "lblLicentiehouder"
        lblLicentiehouder.Size = New Size(360, 20)
        btnOK.DialogResult = DialogResult.OK
        btnOK.Location = New Point(287, 128)
        btnOK.Name = "btnOK"
        btnOK.Size = New Size(85, 25)
        btnOK.Text = "OK"
        AcceptButton = btnOK
        CancelButton = btnOK
        ClientSize = New Size(384, 165)
        Controls.AddRange(New Control() {lblTitel, lblVersie, lblBoekjaar, lblLicentiehouder, btnOK})
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        Name = "frm_About"
        StartPosition = FormStartPosition.CenterScreen
        Text = "Versie en informatie"
        ResumeLayout(False)
    End Sub

    Friend WithEvents lblTitel As Label
    Friend WithEvents lblVersie As Label
    Friend WithEvents lblBoekjaar As Label
    Friend WithEvents lblLicentiehouder As Label
    Friend WithEvents btnOK As Button
End Class
