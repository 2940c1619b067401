Imports System.IO
Imports System.Net
Imports LogiSal.GeneralFunctions

''' <summary>
''' Haalt het updateprogramma silentupdate.exe op in de programmamap.
''' </summary>
Public Class RepositoryDownloadSilentUpdate

    Public Sub UpdateSilentUpdate()
        Try
            Fase = 901
            ErBnaam = Pad & "silentupdate.exe"
            ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
            Using client As New WebClient
                File.WriteAllBytes(ErBnaam, client.DownloadData("https://updates.vendorsite.example/silentupdate.exe"))
            End Using
        Catch ex As Exception
            ErModule = "LS_LogiSalStart - RepositoryDownloadSilentUpdate - UpdateSilentUpdate"
            ErPres()
        End Try
    End Sub

End Class

''' <summary>
''' Haalt de nieuwste fondsen.fix op; lukt dat niet, dan blijft het oude bestand staan.
''' </summary>
Public Class RepositoryFondsenUpdate

    Public Sub UpdateFondsenFix()
        Try
            ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
            Using client As New WebClient
                File.WriteAllBytes(Pad & "fondsen.fix", client.DownloadData("https://updates.vendorsite.example/fondsen.fix"))
            End Using
        Catch ex As Exception
            Err.Clear()
        End Try
    End Sub

End Class
