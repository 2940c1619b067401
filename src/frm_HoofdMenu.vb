' Declares the controls of a Windows Forms main window, along with three private state fields, as
' one part of a partial class. The DesignerGenerated attribute marks the class as designer-owned,
' so the control fields are normally kept in step with the visual designer rather than edited by
' hand. Each control sits in a Friend WithEvents field. That lets handlers in the same class bind
' to it with Handles clauses, and lets other code in the same assembly reach the control directly.
' The controls are menu items, menu separators, buttons and one tooltip component.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_HoofdMenu
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are WithEvents, removing one, renaming it or dropping the WithEvents
    ''' keyword breaks any handler whose Handles clause names it, and any designer code that assigns
    ''' or configures it. A separator raises no click of interest, but its field is still what the
    ''' designer uses to place it within a menu's item list.
    ''' </summary>
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents LaatsteNieuwsOpLogisalnlToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents LaatsteVersieHelpOpHetInternetToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AfdrachtverminderingNietLoongerelateerdToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EindheffingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JaaropgavenWerknemersToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AutomatischeLoonsverhogingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JaarovergangToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChecklistAlgemeenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChecklistBoekingenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChecklistLoonaangiftenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChecklistPensioenaangiftenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents NotitiesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MutatielijstBoekingenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BoekingenPerLooncodeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DiverseGegevensPerBoekingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MutatielijstReserveringenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents LijstWerknemersDiverseSorteringenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SectorlijstToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FondsenlijstToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ControlelijstKoppelingenMetInhoudingenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FondsenDoorkoppelenNaarAlleInhoudingenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents InformatieOverSectorenbranchesInLogiSalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NieuweAdministratieInEenSectorMakenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SleutelLicentieLogiSalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GegevensLicentiehouderToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WachtwoordToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PrinterstandaardToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EmailInstellingenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LayoutSalarisspecificatieToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ImporterenAdmnistratiesWgWnLogiSalVorigJaarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Declaring the buttons WithEvents means a handler written as Handles btnExit.Click attaches
    ''' as soon as a Button is assigned to the field. If the field is later reassigned, the handler
    ''' moves to the new Button and the old one stops reaching it.
    ''' </summary>
    Friend WithEvents btnEmp As System.Windows.Forms.Button
    Friend WithEvents btnLooncode As System.Windows.Forms.Button
    Friend WithEvents btnVerwijder As System.Windows.Forms.Button
    Friend WithEvents btnHelp As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    ''' <summary>
    ''' A single ToolTip component can supply hover text for many controls, with each control's text
    ''' set through its SetToolTip method. That is why only one ToolTip field is needed for all the
    ''' buttons.
    ''' </summary>
    Friend WithEvents myTooltip As System.Windows.Forms.ToolTip
    Friend WithEvents tsmUPAvoorPGB As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ApgArchitecten As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmUpaVoorAZL As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SpaWW_toolstripmenuitem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsm_Cript As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator20 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Werkkostenregeling As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmSpecLIV As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmUpdateRecent As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmUpaVoorTkp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmLogiPoort As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmLogiSalBestellen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmUpaVoorCentric As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmHerzienWab As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' These declarations use the short name ToolStripMenuItem rather than the fully qualified one.
    ''' They compile only because System.Windows.Forms is imported for this file or project, and
    ''' they name the same type as the fully qualified declarations above.
    ''' </summary>
    Friend WithEvents tsmUpaVoorSAG As ToolStripMenuItem
    Friend WithEvents tsmUpaCap As ToolStripMenuItem
    Friend WithEvents TsmiStp As ToolStripMenuItem
    Friend WithEvents tsmUpaVoorPMT As ToolStripMenuItem

    ''' <summary>
    ''' Dim at class level declares Private fields, visible only inside this class. Until assigned,
    ''' the two Integer fields hold 0 and the Boolean holds False, so any code reading them before
    ''' they are set sees those defaults.
    ''' </summary>
    Dim SchermHoogte As Integer
    Dim SchermBreedte As Integer
    Dim DatumGecontroleerd As Boolean
End Class
