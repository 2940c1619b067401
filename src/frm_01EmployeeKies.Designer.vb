<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frm_01EmployeeKies
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        lblWerkgever = New Label()
        lstSlips = New CheckedListBox()
        lstResultaat = New ListBox()
        btnUploaden = New Button()
        btnSluiten = New Button()
        SuspendLayout()
        lblWerkgever.Location = New Point(12, 9)
        lblWerkgever.Name = "lblWerkgever"
        lblWerkgever.Size = New Size(460, 20)
        lstSlips.CheckOnClick = True
        lstSlips.Location = New Point(12, 32)
        lstSlips.Name = "lstSlips"
        lstSlips.Size = New Size(460, 150)
        lstResultaat.Location = New Point(12, 190)
        lstResultaat.Name = "lstResultaat"
        lstResultaat.Size = New Size(460, 95)
        btnUploaden.Location = New Point(296, 293)
        btnUploaden.Name = "btnUploaden"
        btnUploaden.Size = New Size(85, 25)
        btnUploaden.Text = "Uploaden"
        btnSluiten.DialogResult = DialogResult.Cancel
        btnSluiten.Location = New Point(387, 293)
        btnSluiten.Name = "btnSluiten"
        btnSluiten.Size = New Size(85, 25)
        btnSluiten.Text = "Sluiten"
        CancelButton = btnSluiten
        ClientSize = New Size(484, 330)
        Controls.AddRange(New Control() {lblWerkgever, lstSlips, lstResultaat, btnUploaden, btnSluiten})
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        Name = "frm_01EmployeeKies"
        StartPosition = FormStartPosition.CenterScreen
        Text = "Printen slips - werknemersportaal"
        ResumeLayout(False)
    End Sub

    Friend WithEvents lblWerkgever As Label
    Friend WithEvents lstSlips As CheckedListBox
    Friend WithEvents lstResultaat As ListBox
    Friend WithEvents btnUploaden As Button
    Friend WithEvents btnSluiten As Button
End Class
