Imports System.Drawing.Printing
Imports System.Windows
Imports System.Windows.Forms
Imports C1.C1Report
Imports C1.Win.C1Report
Imports System.Threading.Thread

Partial Public Class frm_HoofdMenu
    Inherits System.Windows.Forms.Form

#Region " Menu Items"

#End Region

End Class
