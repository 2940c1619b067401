' Stand-in for the suite's other programs (betalen.exe, instell.exe, silentupdate.exe, ...), which
' are not part of this repository. It is laid into the program's folder under every name the menu
' starts. Each run appends one line to modules.log beside it: the name it was started under, its
' arguments and the keuzeMenu it finds in instellingen.fix.
Imports System.IO
Imports System.Text.RegularExpressions

Module Program

    Sub Main(args As String())
        Dim naam As String = Environment.GetCommandLineArgs()(0)
        Dim map As String = Path.GetDirectoryName(Path.GetFullPath(naam))
        Dim instellingen As String = Path.Combine(map, "instellingen.fix")
        Dim keuze As String = ""
        If File.Exists(instellingen) Then keuze = Regex.Match(File.ReadAllText(instellingen), """keuzeMenu""\s*:\s*""([^""]*)""").Groups(1).Value
        File.AppendAllText(Path.Combine(map, "modules.log"), Path.GetFileName(naam) & "|" & String.Join(" ", args) & "|" & keuze & Environment.NewLine)
    End Sub

End Module
