Imports System.Collections.Generic
Imports System.IO
Imports System.Net
Imports System.Net.Http
Imports System.Reflection
Imports System.Security.Cryptography
Imports System.Text
Imports LogiSal
Imports LogiSal.GeneralFunctions
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Public Class LmaResponse
    Public Property IsSuccess As Boolean
    Public Property EmpEmail As List(Of String)
    Public Property EmpFirstName As List(Of String)
    Public Property EmpLastName As List(Of String)
    Public Property EmpBirthDate As List(Of String)
    Public Property EmpHashedBsnNr As List(Of String)
    Public Property EmployerName As List(Of String)
    Public Property EmployerLoonhefNr As List(Of String)
    Public Property LogisalKlantNr As List(Of String)
    Public Property DocPeriod As List(Of String)
    Public Property EmpEmployedSince As List(Of String)
    Public Property DocDate As List(Of String)
    Public Property IsJaaropgave As List(Of String)
    Public Property SlipSerial As List(Of String)
    Public Property FileCounter As List(Of String)

End Class

Public Class UpdateEmail
    Public Property EmpEmail As String
    Public Property EmpHashedBsnNr As String
    Public Property LogisalKlantNr As String
End Class

Public Class UpdateEmailResponse
    Public Property IsSuccess As Boolean
    Public Property EmpEmail As List(Of String)
    Public Property EmpHashedBsnNr As List(Of String)
    Public Property LogisalKlantNr As List(Of String)
End Class

Public Module LmaModule

    Private Const _uploadUri As String = "https://upload.example/api/file/UploadFile"
    Private Const _requestTokenUri As String = "https://auth.example/api/auth/Token"

    Public Function UploadLma(salarisSpec As objSalarisSpecificatie) As LmaResponse
        Dim response As New LmaResponse

        ' The Using block disposes the multipart content and every part added to it once the post
        ' has finished, so no part may be read after this block.
        Using formContent As New MultipartFormDataContent
            AddSalSpecToFormContent(salarisSpec, formContent)
            ' If the PDF step fails outside developer mode, the request still goes out, carrying
            ' only the essdata part.
            AddDocumentToFormContent(salarisSpec, formContent)
            response = PostAndGetResponse(formContent)
            ' A swallowed post failure, or a body that deserializes to Nothing, is replaced here
            ' by a fresh response with IsSuccess False, so callers always get a non-Nothing
            ' LmaResponse.
            If response Is Nothing Then
                response = New LmaResponse
                response.IsSuccess = False
            End If
        End Using
        Return response
    End Function

    Private Sub AddSalSpecToFormContent(salarisSpec As objSalarisSpecificatie, ByRef formContent As MultipartFormDataContent)
        Dim lmaObject As New Lma
        lmaObject.EmpEmail = salarisSpec.EmpEmail
        lmaObject.EmpFirstName = salarisSpec.EmpFirstName
        lmaObject.EmpLastName = salarisSpec.EmpLastName
        lmaObject.EmpBirthDate = salarisSpec.EmpBirthDate
        ' The BSN is sent as Base64 of its UTF-8 bytes. GetPdfFileName applies the same step, so
        ' this value matches the BSN segment of the PDF name.
        lmaObject.EmpHashedBsnNr = Base64Encode(salarisSpec.BsnNr)
        lmaObject.EmployerName = salarisSpec.EmployerName
        lmaObject.EmployerLoonhefNr = salarisSpec.EmployerLoonhefNr
        lmaObject.LogisalKlantNr = salarisSpec.LogisalKlantNr
        lmaObject.DocPeriod = salarisSpec.DocPeriod
        lmaObject.EmpEmployedSince = salarisSpec.EmpEmployedSince
        lmaObject.DocDate = salarisSpec.DocDate
        lmaObject.IsJaaropgave = salarisSpec.IsJaaropgave
        lmaObject.SlipSerial = salarisSpec.SlipSerial

        Dim lmaJson As String = JsonConvert.SerializeObject(lmaObject)
        Dim lmaContent As New StringContent(lmaJson)
        ' The JSON travels as a plain-text form field named essdata, alongside the file part.
        formContent.Add(lmaContent, "essdata")
    End Sub

    Private Sub AddDocumentToFormContent(salarisSpec As objSalarisSpecificatie, ByRef formContent As MultipartFormDataContent)
        Dim memoryStream As New MemoryStream
        memoryStream.Position = 0
        Dim pdfProvider As New C1.C1Preview.Export.PdfExportProvider
        Dim pdfName As String = GetPdfFileName(salarisSpec)
        Try
            Dim printDocument = GetPopulatedC1PrintDocument(salarisSpec)
            ' The document is rendered straight to PDF in memory. ToArray copies the whole buffer
            ' whatever the stream position is.
            printDocument.Export(memoryStream, pdfProvider)
            Dim pdfBytes As Byte() = memoryStream.ToArray
            Dim fileContent As New ByteArrayContent(pdfBytes)
            formContent.Add(fileContent, "file", pdfName)
        Catch ex As Exception
            ' Outside developer mode the exception is reported through ErPres and swallowed, which
            ' leaves the form without a file part.
            If IsDeveloper() Then Throw ex

            ErModule = "LogisalModule - LmaModule - AddDocumentToFormContent"
            ErPres()
        End Try
    End Sub

    Private Function PostAndGetResponse(formContent As MultipartFormDataContent) As LmaResponse
        ' ORs TLS 1.1 and 1.2 into the process-wide setting and keeps any protocols already
        ' enabled, so it affects every later connection in the process.
        ServicePointManager.SecurityProtocol = ServicePointManager.SecurityProtocol Or SecurityProtocolType.Tls11 Or SecurityProtocolType.Tls12
        Try
            Dim response As LmaResponse
            Using client As New HttpClient()
                ' .Result blocks the calling thread until the reply arrives. The status code is
                ' not inspected: the body of any reply is deserialized, so IsSuccess comes only
                ' from what the service writes.
                Dim uploadResponse = client.PostAsync(_uploadUri, formContent).Result
                Dim responseContent As String = uploadResponse.Content.ReadAsStringAsync().Result
                response = Newtonsoft.Json.JsonConvert.DeserializeObject(Of LmaResponse)(responseContent)
            End Using
            Return response
        Catch ex As Exception
            If IsDeveloper() Then Throw ex

            ErModule = "LogisalModule - LmaModule - PostAndGetResponse"
            ErPres()
        End Try
        ' This line is reached only after a swallowed exception; UploadLma turns this Nothing into
        ' a failed response.
        Return Nothing
    End Function

    Private Function GetPopulatedC1PrintDocument(salarisSpecificatie As objSalarisSpecificatie) As C1.C1Preview.C1PrintDocument
        Dim cPrintDocument As New C1.C1Preview.C1PrintDocument
        Dim lReportLayOutItems As New ReportLayOutItems
        ' General report settings are applied first, then the slip for this specification is
        ' created on the same document and layout items.
        PrintenSlipsGeneral.SetGeneralSettingReport(cPrintDocument, lReportLayOutItems)
        PrintenSlipsGeneral.CreatePdfSlipFile(cPrintDocument, lReportLayOutItems, salarisSpecificatie)
        Return cPrintDocument
    End Function

    Private Function GetAuthenticationToken() As String
        ' The account file is read outside the Try, so a missing lma.fix, or one with fewer than
        ' two lines, throws out of this function even outside developer mode.
        Dim authenticationContent As StringContent = GetUserPwdHttpContent()
        ServicePointManager.SecurityProtocol = ServicePointManager.SecurityProtocol Or SecurityProtocolType.Tls11 Or SecurityProtocolType.Tls12
        Try
            Using client As New HttpClient()
                Dim response = client.PostAsync(_requestTokenUri, authenticationContent).Result
                Dim responseContent As String = response.Content.ReadAsStringAsync().Result
                Dim responseJson As JObject = JObject.Parse(responseContent)
                ' A body that is not JSON, or one that lacks a "token" key, fails inside the Try,
                ' so outside developer mode it also ends in the empty string below.
                Return responseJson.SelectToken("token").Value(Of String)
            End Using
        Catch ex As Exception
            If IsDeveloper() Then Throw ex

            ErModule = "LogisalModule - LmaModule - GetAuthenticationToken"
            ErPres()
        End Try
        Return ""
    End Function

    Private Function GetUserPwdHttpContent() As StringContent
        Dim userPwd As New Dictionary(Of String, String)
        ' The service account is read from lma.fix beside the program: line 1 the user name, line 2
        ' the password.
        Dim account() As String = File.ReadAllLines(Pad & "lma.fix")
        ' Lines after the second are ignored. The keys are written exactly as "username" and
        ' "Password".
        userPwd.Add("username", account(0))
        userPwd.Add("Password", account(1))
        Dim authenticationJson As String = JsonConvert.SerializeObject(userPwd, Formatting.Indented)
        ' Indented formatting only adds whitespace. The body is sent as UTF-8 with an
        ' application/json content type.
        Return New StringContent(authenticationJson, Encoding.UTF8, "application/json")
    End Function

    Private Function GetPdfFileName(salarisSpec As objSalarisSpecificatie) As String
        ' Example: EmployerLoonhefNr "123.45", BsnNr "12", DocPeriod "3" and SlipSerial "7" give
        ' "12345" + "MTI=" + the year + "3" + "7" + ".pdf", joined with no separators.
        Dim employerNr As String = salarisSpec.EmployerLoonhefNr.Replace(".", "")
        Dim empHashedBsn As String = Base64Encode(salarisSpec.BsnNr)
        Dim empBsn As String = Base64Decode(empHashedBsn)
        ' Takes characters 7 to 10 of DocDate, which is the year in a dd-mm-yyyy string. A shorter
        ' DocDate throws ArgumentOutOfRangeException, and that exception escapes because
        ' AddDocumentToFormContent calls this before its Try.
        Dim docYear As String = salarisSpec.DocDate.Substring(6, 4)
        Dim docPeriod As String = salarisSpec.DocPeriod

        Dim pdfName As String = $"{employerNr}{empHashedBsn}{docYear}{docPeriod}{salarisSpec.SlipSerial}.pdf"
        Return pdfName
    End Function
    ''' <summary>
    ''' A Nothing input makes GetBytes throw ArgumentNullException.
    ''' </summary>
    Private Function Base64Encode(ByVal plainText As String) As String
        Dim plainTextBytes = System.Text.Encoding.UTF8.GetBytes(plainText)
        Return System.Convert.ToBase64String(plainTextBytes)
    End Function

    ''' <summary>
    ''' Reverses Base64Encode. Input that is not valid Base64 throws FormatException.
    ''' </summary>
    Private Function Base64Decode(ByVal base64EncodedData As String) As String
        Dim base64EncodedBytes = System.Convert.FromBase64String(base64EncodedData)
        Return System.Text.Encoding.UTF8.GetString(base64EncodedBytes)
    End Function

End Module
