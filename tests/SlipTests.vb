Imports LogiSal.DataClasses
Imports LogiSal.GeneralFunctions
Imports Newtonsoft.Json

Public Class SlipTests

    ''' <summary>
    ''' The folder the upload server stores into: each accepted slip gives a file and a .json
    ''' holding its essdata.
    ''' </summary>
    Private Shared ReadOnly Uploads As String = Path.Combine(Root, ".run", "server", "files", "uploads")

    Private Shared Function Slip(voornaam As String, email As String, serie As String) As objSalarisSpecificatie
        ' serie both ends the nine-digit BsnNr and is the SlipSerial, so the slips differ in BSN
        ' and serial. An empty email is the case the server refuses.
        Return New objSalarisSpecificatie With {.EmpEmail = email, .EmpFirstName = voornaam, .EmpLastName = "Jansen", .EmpBirthDate = "01-02-1980",
            .BsnNr = "12345678" & serie, .EmployerName = "Bakkerij De Bol", .EmployerLoonhefNr = "8123.45.678.L01", .LogisalKlantNr = "4711",
            .DocPeriod = "11", .EmpEmployedSince = "01-01-2020", .DocDate = "30-11-2026", .IsJaaropgave = "0", .SlipSerial = serie}
    End Function

    <Fact>
    Public Sub Layout_DialogShowsStoredLayoutSavesChangeForNextSlipAndRefusesNoNumber()
        NieuwePad()
        ' Font, size 11, left margin 25, top margin 15 and a fifth value. The dialog edits size
        ' and left margin only, so the top margin must survive the save.
        File.WriteAllLines(Pad & "layout.fix", {"DejaVu Sans", "11", "25", "15", "10"})
        Dim getoond As String = Nothing
        Bij(Of frm_LayoutOptions)(Sub(f)
                                      getoond = f.txtGrootte.Text & "/" & f.txtLinks.Text
                                      ' A size that is not a number gives one message and keeps
                                      ' the dialog open.
                                      f.txtGrootte.Text = "groot"
                                      f.btnOK.PerformClick()
                                      f.txtGrootte.Text = "14"
                                      f.txtLinks.Text = "40"
                                      f.btnOK.PerformClick()
                                  End Sub)
        Using menu = OpenMenu()
            menu.LayoutSalarisspecificatieToolStripMenuItem.PerformClick()
        End Using
        Assert.Equal("11/25", getoond)
        Assert.Equal({"LogiSal|Vul bij lettergrootte en marges een getal in."}, Berichten)
        ' Closing the dialog removes its "Layout" mark from listOpenModules.
        Assert.DoesNotContain("Layout", instellingen.listOpenModules)
        Dim doc As New C1.C1Preview.C1PrintDocument
        ' A new document with the saved layout shows the edited size and left margin and the
        ' untouched top margin of 15.
        PrintenSlipsGeneral.SetGeneralSettingReport(doc, New ReportLayOutItems)
        Assert.Equal(14, doc.Style.Font.Size)
        Assert.Equal(40, doc.PageLayout.PageSettings.LeftMargin)
        Assert.Equal(15, doc.PageLayout.PageSettings.TopMargin)
    End Sub

    <Fact>
    Public Sub EmployeeKies_UploadsChosenSlipsAsDataAndPdfAndShowsEachResult()
        NieuwePad()
        ' The form reads the slips of the employer last opened, here slips12.fix.
        instellingen.werkGeverLaatstGeopend = "12"
        File.WriteAllText(Pad & "slips12.fix", JsonConvert.SerializeObject({Slip("Jan", "jan@bol.example", "1"), Slip("Piet", "piet@bol.example", "2"), Slip("Kees", "", "3")}))
        ' Marked open beforehand, so the final assertion shows that closing the form removes the
        ' mark.
        instellingen.listOpenModules.Add("PrintenSlips")
        Using form As New frm_01EmployeeKies
            form.Show()
            Assert.Equal({"11  Jan Jansen", "11  Piet Jansen", "11  Kees Jansen"}, form.lstSlips.Items.Cast(Of String))
            form.btnUploaden.PerformClick()
            Assert.Equal({"LogiSal|Kies eerst een of meer slips."}, Berichten)
            Berichten.Clear()
            form.lstSlips.SetItemChecked(0, True)
            form.lstSlips.SetItemChecked(2, True)
            ' The first slip has an e-mail address and is stored. The third has none, so the
            ' server answers IsSuccess false and the list shows NIET verstuurd, with no message
            ' box.
            form.btnUploaden.PerformClick()
            Assert.Empty(Berichten)
            Assert.Equal({"11  Jan Jansen: verstuurd", "11  Kees Jansen: NIET verstuurd"}, form.lstResultaat.Items.Cast(Of String))
            ' The upload's name is the loonheffingennummer without its dots, then the Base64 of
            ' the BSN, then 2026, period 11 and serial 1.
            Dim naam As String = "812345678L01" & Convert.ToBase64String(Text.Encoding.UTF8.GetBytes("123456781")) & "2026111"
            Dim essdata = JsonConvert.DeserializeObject(Of Lma)(File.ReadAllText(Path.Combine(Uploads, naam & ".json")))
            Assert.Equal("jan@bol.example", essdata.EmpEmail)
            Assert.Equal(Convert.ToBase64String(Text.Encoding.UTF8.GetBytes("123456781")), essdata.EmpHashedBsnNr)
            ' pdftotext turns the uploaded PDF into text so its contents can be checked.
            Dim tekst = Process.Start(New ProcessStartInfo("pdftotext", """" & Path.Combine(Uploads, naam & ".pdf") & """ -") With {
                .UseShellExecute = False, .RedirectStandardOutput = True}).StandardOutput.ReadToEnd()
            Assert.Contains("Werknemer: Jan Jansen", tekst)
            Assert.Contains("Bakkerij De Bol", tekst)
            form.btnSluiten.PerformClick()
            Assert.True(form.IsDisposed)
        End Using
        Assert.DoesNotContain("PrintenSlips", instellingen.listOpenModules)
    End Sub

    <Fact>
    Public Sub EmployeeKies_UnreachablePortalIsReportedAndShownAsFailed()
        NieuwePad()
        instellingen.werkGeverLaatstGeopend = "12"
        File.WriteAllText(Pad & "slips12.fix", JsonConvert.SerializeObject({Slip("Jan", "jan@bol.example", "1")}))
        ' The upload server is killed by its pid so that the post fails.
        Process.Start("kill", File.ReadAllText(Path.Combine(Root, ".run", "server", "server.pid")).Trim()).WaitForExit()
        Try
            Using form As New frm_01EmployeeKies
                form.Show()
                form.lstSlips.SetItemChecked(0, True)
                form.btnUploaden.PerformClick()
                ' The failure is reported in a message naming the module, class and method, and
                ' the slip is listed as not sent.
                Assert.True(Bevat("Module: LogisalModule - LmaModule - PostAndGetResponse"))
                Assert.Equal({"11  Jan Jansen: NIET verstuurd"}, form.lstResultaat.Items.Cast(Of String))
            End Using
        Finally
            ' Restarts the server even when an assertion fails, for the tests that follow.
            Process.Start("bash", Path.Combine(Root, "stubs", "UpdateServer", "start.sh")).WaitForExit()
        End Try
    End Sub

    <Fact>
    Public Sub EmployerKies_ChosenEmployerBecomesLastOpenedAndIsSaved()
        NieuwePad()
        ' Each line is number;name, and LeesWgDex loads them for the form.
        File.WriteAllLines(Pad & "wgdex.fix", {"1;Bakkerij De Bol", "2;Slagerij Vink"})
        LeesWgDex()
        Dim form As New frm_01EmployerKies
        form.Show()
        Assert.Equal({"1 - Bakkerij De Bol", "2 - Slagerij Vink"}, form.lstWerkgevers.Items.Cast(Of String))
        ' Without a selection, OK shows one message and the form stays open.
        form.btnOK.PerformClick()
        Assert.Equal({"LogiSal|Kies eerst een werkgever."}, Berichten)
        form.lstWerkgevers.SelectedIndex = 1
        form.btnOK.PerformClick()
        Assert.True(form.IsDisposed)
        Dim geannuleerd As New frm_01EmployerKies
        geannuleerd.Show()
        ' Annuleren closes the second form without changing the stored choice, which the file read
        ' below still holds as "2".
        geannuleerd.btnAnnuleren.PerformClick()
        Assert.True(geannuleerd.IsDisposed)
        Dim opgeslagen As New objInstellingen
        opgeslagen.ReadFile()
        Assert.Equal("2", opgeslagen.werkGeverLaatstGeopend)
    End Sub

End Class
