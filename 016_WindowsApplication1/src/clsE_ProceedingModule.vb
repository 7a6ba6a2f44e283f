''' <summary>
''' Plain data holder for one proceeding entry: six string properties and no behaviour.
''' </summary>
Public Class clsE_ProceedingModule
    Public Property AsseesseeName As String
    Public Property PAN As String
    Public Property AY As String
    Public Property ProceedingName As String
    Public Property ProceedingStatus As String
    Public Property NoticeUS As String

End Class
