''' <summary>
''' The program keeps its company names hidden in the settings file. By the project's rule nothing
''' here decodes them: AES_Decrypt returns "" and PassSecurity holds no key.
''' </summary>
Module ModuleSecurity
    Public PassSecurity As String = ""

    Public Function AES_Decrypt(ByVal input As String, ByVal pass As String) As String
        Return ""
    End Function
End Module
