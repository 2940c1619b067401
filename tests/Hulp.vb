Imports System.Reflection
Imports LogiSal.DataClasses
Imports LogiSal.GeneralFunctions

''' <summary>
''' Helpers for the tests: a folder of their own as Pad, message boxes and dialogs answered from a
''' Windows Forms timer, and a child process that runs the menu where the code ends the process.
''' </summary>
Public Module Hulp

    Public ReadOnly Root As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", ".."))
    ' Every message box shown: "caption|text".
    Public ReadOnly Berichten As New List(Of String)
    ' Answers for the next message boxes; OK when empty.
    Public ReadOnly Antwoorden As New Queue(Of DialogResult)
    Private ReadOnly acties As New Dictionary(Of Type, Action(Of Form))
    Private WithEvents klok As Timer
    Private kindLog As String

    Public ReadOnly Property Vandaag As String
        Get
            Return Date.Today.ToString("dd-MM-yyyy")
        End Get
    End Property

    ''' <summary>
    ''' A fresh Pad from the folder the test command laid out (shipped data files and module
    ''' stand-ins), settings past the first run and the day's update check, then the start's reading.
    ''' </summary>
    Public Function NieuwePad(Optional login As String = "", Optional instelling As Action(Of objInstellingen) = Nothing) As String
        Dim map As String = Path.Combine(Path.GetTempPath(), "rallelio-" & Guid.NewGuid().ToString("N")) & Path.DirectorySeparatorChar
        Process.Start("cp", "-a """ & Path.Combine(Root, ".run", "pad") & "/."" """ & map & """").WaitForExit()
        Pad = map
        instellingen = New objInstellingen
        instellingen.ReadFile()
        instellingen.printerNaam = "0"
        instellingen.laatsteUpdateCheck = Vandaag
        instelling?.Invoke(instellingen)
        instellingen.WriteFile(Nothing)
        gebruiker = New objGebruiker
        LogiSal.GeneralFunctions.quitingApplication = False
        LogiSalStartGeneral.LeesStartGegevens(login)
        Berichten.Clear()
        Antwoorden.Clear()
        acties.Clear()
        klok = New Timer With {.Interval = 50}
        klok.Start()
        Return map
    End Function

    ''' <summary>
    ''' Runs actie on the next form of type T that opens.
    ''' </summary>
    Public Sub Bij(Of T As Form)(actie As Action(Of T))
        acties(GetType(T)) = Sub(f) actie(DirectCast(f, T))
    End Sub

    Private Sub klok_Tick(sender As Object, e As EventArgs) Handles klok.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If Not f.Visible Then Continue For
            If f.GetType().Name = "MessageBoxForm" Then
                Dim tekst = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)
                Berichten.Add(f.Text & "|" & tekst)
                If kindLog IsNot Nothing Then File.AppendAllText(kindLog, f.Text & "|" & tekst & Environment.NewLine)
                f.DialogResult = If(Antwoorden.Count > 0, Antwoorden.Dequeue(), DialogResult.OK)
            ElseIf acties.ContainsKey(f.GetType()) Then
                Dim actie = acties(f.GetType())
                acties.Remove(f.GetType())
                f.BeginInvoke(Sub() actie(f))
            End If
        Next
    End Sub

    ''' <summary>
    ''' Pumps the message loop until klaar holds or the seconds have passed.
    ''' </summary>
    Public Function WachtOp(klaar As Func(Of Boolean), Optional seconden As Double = 15) As Boolean
        Dim tijd = Stopwatch.StartNew()
        While Not klaar()
            If tijd.Elapsed.TotalSeconds > seconden Then Return False
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
        Return True
    End Function

    ''' <summary>
    ''' The lines the module stand-in wrote: "name|arguments|keuzeMenu".
    ''' </summary>
    Public Function Modules() As String()
        Dim log As String = Pad & "modules.log"
        Return If(File.Exists(log), File.ReadAllLines(log), New String() {})
    End Function

    ' Clicks the menu's item or button of that name.
    Public Sub Klik(menu As frm_HoofdMenu, naam As String)
        menu.GetType().GetProperty(naam, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(menu).PerformClick()
    End Sub

    Public Function OpenMenu() As frm_HoofdMenu
        Dim menu As New frm_HoofdMenu
        menu.Show()
        Application.DoEvents()
        Return menu
    End Function

    Public Function Bevat(fragment As String) As Boolean
        Return Berichten.Any(Function(b) b.Contains(fragment))
    End Function

    ''' <summary>
    ''' Starts this assembly as the menu in a child process on Pad (the code ends the process on
    ''' some paths), clicking menu item klik once it is shown, and waits a minute for it to end, else
    ''' kills it. Its message boxes are answered OK and written to berichten.log.
    ''' </summary>
    Public Function StartKind(Optional klik As String = "") As Boolean
        Dim p = Process.Start(New ProcessStartInfo("mono", """" & New Uri(Assembly.GetExecutingAssembly().CodeBase).LocalPath & """ """ & Pad & """ " & klik) With {.UseShellExecute = False})
        If p.WaitForExit(60000) Then Return True
        p.Kill()
        Return False
    End Function

    Public Function KindBerichten() As String
        Return If(File.Exists(Pad & "berichten.log"), File.ReadAllText(Pad & "berichten.log"), "")
    End Function

    ' The child process of StartKind.
    Public Sub Main(args As String())
        Pad = args(0)
        LogiSalStartGeneral.LeesStartGegevens("")
        kindLog = Pad & "berichten.log"
        klok = New Timer With {.Interval = 50}
        klok.Start()
        Dim menu As New frm_HoofdMenu
        If args.Length > 1 Then AddHandler menu.Shown, Sub() If args(1) = "Close" Then menu.Close() Else Klik(menu, args(1))
        Application.Run(menu)
    End Sub

End Module
