' Stand-in for the vendor's update server and the employee portal's upload server, which cannot be
' reached from here. Kestrel serves HTTPS on 127.0.0.1:443: GET serves the files of the folder
' given as first argument, and POST /api/file/UploadFile stores the "essdata" and "file" parts of
' a slip in its uploads folder. Each upload is answered with an LmaResponse naming the record:
' IsSuccess is false for a record without an e-mail address or without a file, true once stored.
Imports System.IO
Imports System.Net
Imports System.Text.Json
Imports Microsoft.AspNetCore.Builder
Imports Microsoft.AspNetCore.Hosting
Imports Microsoft.AspNetCore.Http
Imports Microsoft.Extensions.FileProviders

Module Program

    Private map As String

    Sub Main(args As String())
        map = Path.GetFullPath(args(0))
        Dim builder = WebApplication.CreateBuilder()
        builder.WebHost.ConfigureKestrel(Sub(k) k.Listen(IPAddress.Loopback, 443, Sub(l) l.UseHttps(args(1), "")))
        Dim app = builder.Build()
        app.UseStaticFiles(New StaticFileOptions With {.FileProvider = New PhysicalFileProvider(map), .ServeUnknownFileTypes = True})
        app.MapPost("/api/file/UploadFile", New RequestDelegate(AddressOf Upload))
        app.Run()
    End Sub

    Private Async Function Upload(context As HttpContext) As Task
        Dim form = Await context.Request.ReadFormAsync()
        Dim essdata As String = form("essdata").ToString()
        Dim bestand = form.Files.GetFile("file")
        Dim record = JsonDocument.Parse(If(essdata = "", "{}", essdata)).RootElement
        Dim email As JsonElement
        Dim antwoord As New Dictionary(Of String, Object) From {{"IsSuccess", False}}
        For Each veld In record.EnumerateObject()
            antwoord(veld.Name) = New List(Of String) From {veld.Value.ToString()}
        Next
        If bestand Is Nothing OrElse Not record.TryGetProperty("EmpEmail", email) OrElse email.ToString().Trim() = "" Then
            Await context.Response.WriteAsJsonAsync(antwoord)
            Return
        End If
        Dim uploads = Path.Combine(map, "uploads")
        Directory.CreateDirectory(uploads)
        Dim naam = Path.GetFileName(bestand.FileName)
        Using uit = File.Create(Path.Combine(uploads, naam))
            Await bestand.CopyToAsync(uit)
        End Using
        File.WriteAllText(Path.Combine(uploads, Path.ChangeExtension(naam, ".json")), essdata)
        antwoord("IsSuccess") = True
        Await context.Response.WriteAsJsonAsync(antwoord)
    End Function

End Module
