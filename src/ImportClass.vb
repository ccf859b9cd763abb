''' <summary>
''' Holds four independent read-write strings with no logic; each starts as Nothing.
''' </summary>
Public Class ImportClass
    Public Property Posion_Khoi As String
    Public Property Posion_Bo_phan As String
    Public Property Posion_Chuc_vu As String
    Public Property Posion_Posion As String

End Class
