''' <summary>
''' Holds six public string fields and has no methods.
''' </summary>
Public Class SendAzienda
    Public GuidAzienda As String
    Public PartitaIva As String
    Public CodiceFiscale As String
    Public RagioneSociale As String
    Public Email As String
    Public RiceviEmail As String

End Class
