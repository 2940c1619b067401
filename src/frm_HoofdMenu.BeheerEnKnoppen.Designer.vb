Partial Class frm_HoofdMenu
    Inherits System.Windows.Forms.Form

    Friend WithEvents MinimumlonenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopiërenenTerugToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReorganiserenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmUpdateTotaal As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator16 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HelpdeskVerbindingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator17 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents VerwijderenSlipsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VerwijderenWerkgeversEnofWerknemersToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportImportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExporterenJournaalNaarBoekhoudingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExporterenDienstverbandAOservicesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExporterenWerknemersNaarWordExcelAsciiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator18 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ImporterenAdministratiesWgWnVorigToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImporterenAdministratiesAnderPakettViaLoonaangifteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImporterenUrenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BelangrijkNieuwsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImporterenAdmnistratiesWgWnSelnoDorVorigJaarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents fbd_FindFolder As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents sfd_FindBapi As System.Windows.Forms.SaveFileDialog
    Friend WithEvents PLOUitzendStiPPToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tmi_InstellenMatenKnoppen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LPGAPGToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PLOHorecaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImporterenWerknemerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LpgApgSchoonmaak As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmUpaVoorZorg As ToolStripMenuItem
    Friend WithEvents tsmUpaVoorAGH As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator19 As ToolStripSeparator
    Friend WithEvents ToolStripTextBox1 As ToolStripTextBox
    Friend WithEvents tsmBerichtenverkeerHelp As ToolStripTextBox
    Friend WithEvents btnBereken As Button
    Friend WithEvents BtnPrintenSlips As Button
    Friend WithEvents btnBetalen As Button
    Friend WithEvents btnWkr As Button
    Friend WithEvents btnLA As Button
    Friend WithEvents btnJournaal As Button
    Friend WithEvents btnWg As Button
End Class
