' Stand-in for the vendor's licence key validation, which is not part of this program and is not
' rebuilt here. It refuses every key, so the licence check never passes.
Namespace Global.LogiSal

    Public Module SleutelValidatie

        Public Function IsGeldig(sleutel As String) As Boolean
            Return False
        End Function

    End Module

End Namespace
