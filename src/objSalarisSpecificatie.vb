''' <summary>
''' Een geboekte salarisspecificatie (slip) zoals die naar het werknemersportaal gaat.
''' </summary>
Public Class objSalarisSpecificatie
    ''' <summary>
    ''' Every property is a String, including the dates and the IsJaaropgave flag, and nothing here
    ''' checks their format.
    ''' </summary>
    Public Property EmpEmail As String
    Public Property EmpFirstName As String
    Public Property EmpLastName As String
    Public Property EmpBirthDate As String
    ''' <summary>
    ''' Lma has the same fields except this one, which it replaces with EmpHashedBsnNr.
    ''' </summary>
    Public Property BsnNr As String
    Public Property EmployerName As String
    Public Property EmployerLoonhefNr As String
    Public Property LogisalKlantNr As String
    Public Property DocPeriod As String
    Public Property EmpEmployedSince As String
    Public Property DocDate As String
    Public Property IsJaaropgave As String
    Public Property SlipSerial As String
End Class

''' <summary>
''' De gegevens van een slip zoals die als "essdata" worden verstuurd.
''' </summary>
Public Class Lma
    ''' <summary>
    ''' Apart from BsnNr, it has the same string fields as objSalarisSpecificatie.
    ''' </summary>
    Public Property EmpEmail As String
    Public Property EmpFirstName As String
    Public Property EmpLastName As String
    Public Property EmpBirthDate As String
    ''' <summary>
    ''' Only the hashed BSN is carried here, and nothing in this class computes the hash.
    ''' </summary>
    Public Property EmpHashedBsnNr As String
    Public Property EmployerName As String
    Public Property EmployerLoonhefNr As String
    Public Property LogisalKlantNr As String
    Public Property DocPeriod As String
    Public Property EmpEmployedSince As String
    Public Property DocDate As String
    Public Property IsJaaropgave As String
    Public Property SlipSerial As String
End Class
