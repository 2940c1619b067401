<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frm_LayoutOptions
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        lblLetterType = New Label()
        txtLetterType = New TextBox()
        lblGrootte = New Label()
        txtGrootte = New TextBox()
        lblLinks = New Label()
        txtLinks = New TextBox()
        lblBoven = New Label()
        txtBoven = New TextBox()
        lblOnder = New Label()
        txtOnder = New TextBox()
        btnOK = New Button()
        btnAnnuleren = New Button()
        SuspendLayout()
        lblLetterType.Location = New Point(12, 15)
        lblLetterType.Size = New Size(140, 20)
        lblLetterType.Text = "Lettertype"
        txtLetterType.Location = New Point(160, 12)
        txtLetterType.Name = "txtLetterType"
        txtLetterType.Size = New Size(160, 20)
        lblGrootte.Location = New Point(12, 41)
        lblGrootte.Size = New Size(140, 20)
        lblGrootte.Text = "Lettergrootte"
        txtGrootte.Location = New Point(160, 38)
        txtGrootte.Name = "txtGrootte"
        txtGrootte.Size = New Size(60, 20)
        lblLinks.Location = New Point(12, 67)
        lblLinks.Size = New Size(140, 20)
        lblLinks.Text = "Marge links (mm)"
        txtLinks.Location = New Point(160, 64)
        txtLinks.Name = "txtLinks"
        txtLinks.Size = New Size(60, 20)
        lblBoven.Location = New Point(12, 93)
        lblBoven.Size = New Size(140, 20)
        lblBoven.Text = "Marge boven (mm)"
        txtBoven.Location = New Point(160, 90)
        txtBoven.Name = "txtBoven"
        txtBoven.Size = New Size(60, 20)
        lblOnder.Location = New Point(12, 119)
        lblOnder.Size = New Size(140, 20)
        lblOnder.Text = "Marge onder (mm)"
        txtOnder.Location = New Point(160, 116)
        txtOnder.Name = "txtOnder"
        txtOnder.Size = New Size(60, 20)
        btnOK.Location = New Point(144, 150)
        btnOK.Name = "btnOK"
        btnOK.Size = New Size(85, 25)
        btnOK.Text = "OK"
        btnAnnuleren.DialogResult = DialogResult.Cancel
        btnAnnuleren.Location = New Point(235, 150)
        btnAnnuleren.Name = "btnAnnuleren"
        btnAnnuleren.Size = New Size(85, 25)
        btnAnnuleren.Text = "Annuleren"
        AcceptButton = btnOK
        CancelButton = btnAnnuleren
        ClientSize = New Size(332, 187)
        Controls.AddRange(New Control() {lblLetterType, txtLetterType, lblGrootte, txtGrootte, lblLinks, txtLinks, lblBoven, txtBoven, lblOnder, txtOnder, btnOK, btnAnnuleren})
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        Name = "frm_LayoutOptions"
        StartPosition = FormStartPosition.CenterScreen
        Text = "Lay-out salarisspecificatie"
        ResumeLayout(False)
        PerformLayout()
    End Sub

    Friend WithEvents lblLetterType As Label
    Friend WithEvents txtLetterType As TextBox
    Friend WithEvents lblGrootte As Label
    Friend WithEvents txtGrootte As TextBox
    Friend WithEvents lblLinks As Label
    Friend WithEvents txtLinks As TextBox
    Friend WithEvents lblBoven As Label
    Friend WithEvents txtBoven As TextBox
    Friend WithEvents lblOnder As Label
    Friend WithEvents txtOnder As TextBox
    Friend WithEvents btnOK As Button
    Friend WithEvents btnAnnuleren As Button
End Class
