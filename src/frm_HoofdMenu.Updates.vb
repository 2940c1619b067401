Imports System.Net
Imports LogiSal.GeneralFunctions

Partial Public Class frm_HoofdMenu

    ''' <summary>
    ''' Haalt checkUpdate.txt op; True als die versie nieuwer is dan instellingen.versieNummer.
    ''' </summary>
    Private Function IsNewVersionAvailable() As Boolean
        Try
            Fase = 805
            ErBnaam = Pad & "checkUpdate.txt"
            ' The protocol setting is process-wide, so every later WebClient or HttpWebRequest in
            ' this program also uses only TLS 1.2 unless something sets it again.
            ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
            Using client As New WebClient
                client.DownloadFile("https://updates.vendorsite.example/checkUpdate.txt", ErBnaam)
            End Using
            ' Version compares part by part as numbers, so 1.10 is newer than 1.9. Text that is
            ' not a valid version throws, and the Catch then returns False.
            Return New Version(LeesUpdateFile().Trim()) > New Version(instellingen.versieNummer)
        Catch ex As Exception
            ErModule = "LS_LogiSalStart - frm_HoofdMenu - IsNewVersionAvailable"
            ErPres()
            Return False
        End Try
    End Function

End Class
