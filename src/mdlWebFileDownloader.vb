Imports System.IO
Imports System.Net

''' <summary>
''' Scarica un file (indirizzo web o percorso di rete/locale) in un file locale, segnalando la
''' dimensione, l'avanzamento, la fine o l'errore con i suoi eventi. Il download avviene sul thread
''' chiamante, quindi i gestori possono aggiornare i controlli della form.
''' </summary>
Public Class mdlWebFileDownloader

    Public Event FileDownloadSizeObtained(ByVal iFileSize As Long)
    Public Event AmountDownloadedChanged(ByVal iNewProgress As Long)
    Public Event FileDownloadComplete()
    Public Event FileDownloadFailed(ByVal ex As Exception)

    Public Function DownloadFileWithProgress(ByVal URL As String, ByVal Location As String) As Boolean
        Dim lngScaricati As Long = 0
        Try
            Dim oRequest As WebRequest = WebRequest.Create(New Uri(URL))
            Using oResponse As WebResponse = oRequest.GetResponse()
                RaiseEvent FileDownloadSizeObtained(oResponse.ContentLength)
                Using oStream As Stream = oResponse.GetResponseStream(), oFile As New FileStream(Location, FileMode.Create)
                    Dim buffer(8191) As Byte
                    Dim nLetti As Integer = oStream.Read(buffer, 0, buffer.Length)
                    While nLetti > 0
                        oFile.Write(buffer, 0, nLetti)
                        lngScaricati += nLetti
                        RaiseEvent AmountDownloadedChanged(lngScaricati)
                        nLetti = oStream.Read(buffer, 0, buffer.Length)
                    End While
                End Using
            End Using
        Catch ex As Exception
            RaiseEvent FileDownloadFailed(ex)
            Return False
        End Try
        RaiseEvent FileDownloadComplete()
        Return True
    End Function

    ''' <summary>Dimensione leggibile: 512 bytes, 1,5 KB, 2,25 MB, 1,00 GB.</summary>
    Public Shared Function FormatFileSize(ByVal Size As Long) As String
        If Size < 1024 Then Return Size & " bytes"
        If Size < 1024L * 1024 Then Return (Size / 1024).ToString("0.00") & " KB"
        If Size < 1024L * 1024 * 1024 Then Return (Size / 1024 / 1024).ToString("0.00") & " MB"
        Return (Size / 1024 / 1024 / 1024).ToString("0.00") & " GB"
    End Function

End Class
