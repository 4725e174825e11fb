''' <summary>
''' Holds six public string fields for a license request, with no logic.
''' </summary>
Public Class RequestingLicense
    Public PartitaIva As String
    Public CodiceFiscale As String
    Public RagioneSociale As String
    Public CodiceDestinatario As String
    Public Email As String
    Public Piattaforma As String
End Class

''' <summary>
''' Defaults start as a failed, empty result: Success False, Error empty, dates empty and both
''' counters zero.
''' </summary>
Public Class ResponseGetLicense
    Public Success As Boolean = False
    Public [Error] As String = ""

    'FATTURE ELETTRONICHE
    Public sdiDataAttivazione As String = ""
    Public sdiFattureAttivate As Integer = 0
    Public sdiFattureCount As Integer = 0
End Class
