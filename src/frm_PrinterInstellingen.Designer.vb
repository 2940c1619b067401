<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frm_PrinterInstellingen
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        lblPrinters = New Label()
        lstPrinters = New ListBox()
        btnOK = New Button()
        btnAnnuleren = New Button()
        SuspendLayout()
        lblPrinters.Location = New Point(12, 9)
        lblPrinters.Size = New Size(300, 20)
        lblPrinters.Text = "Kies de standaardprinter voor LogiSal"
        lstPrinters.Location = New Point(12, 32)
        lstPrinters.Name = "lstPrinters"
        lstPrinters.Size = New Size(300, 134)
        btnOK.Location = New Point(136, 175)
        btnOK.Name = "btnOK"
        btnOK.Size = New Size(85, 25)
        btnOK.Text = "OK"
        btnAnnuleren.DialogResult = DialogResult.Cancel
        btnAnnuleren.Location = New Point(227, 175)
        btnAnnuleren.Name = "btnAnnuleren"
        btnAnnuleren.Size = New Size(85, 25)
        btnAnnuleren.Text = "Annuleren"
        AcceptButton = btnOK
        CancelButton = btnAnnuleren
        ClientSize = New Size(324, 212)
        Controls.AddRange(New Control() {lblPrinters, lstPrinters, btnOK, btnAnnuleren})
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        Name = "frm_PrinterInstellingen"
        StartPosition = FormStartPosition.CenterScreen
        Text = "Printer (standaard)"
        ResumeLayout(False)
    End Sub

    Friend WithEvents lblPrinters As Label
    Friend WithEvents lstPrinters As ListBox
    Friend WithEvents btnOK As Button
    Friend WithEvents btnAnnuleren As Button
End Class
