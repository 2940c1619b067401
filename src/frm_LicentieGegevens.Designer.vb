<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frm_LicentieGegevens
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        tblGegevens = New TableLayoutPanel()
        btnOpslaan = New Button()
        btnSluiten = New Button()
        SuspendLayout()
        tblGegevens.ColumnCount = 2
        tblGegevens.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 110.0F))
        tblGegevens.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100.0F))
        tblGegevens.Location = New Point(12, 12)
        tblGegevens.Name = "tblGegevens"
        tblGegevens.Size = New Size(400, 232)
        btnOpslaan.Location = New Point(236, 252)
        btnOpslaan.Name = "btnOpslaan"
        btnOpslaan.Size = New Size(85, 25)
        btnOpslaan.Text = "Opslaan"
        btnSluiten.DialogResult = DialogResult.Cancel
        btnSluiten.Location = New Point(327, 252)
        btnSluiten.Name = "btnSluiten"
        btnSluiten.Size = New Size(85, 25)
        btnSluiten.Text = "Sluiten"
        CancelButton = btnSluiten
        ClientSize = New Size(424, 289)
        Controls.AddRange(New Control() {tblGegevens, btnOpslaan, btnSluiten})
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        Name = "frm_LicentieGegevens"
        StartPosition = FormStartPosition.CenterScreen
        Text = "Gegevens licentiehouder"
        ResumeLayout(False)
    End Sub

    Friend WithEvents tblGegevens As TableLayoutPanel
    Friend WithEvents btnOpslaan As Button
    Friend WithEvents btnSluiten As Button
End Class
