''' <summary>
''' Holds one public Uuid string field and has no other members.
''' </summary>
Public Class RecevingInvoiceNotificationUuid
    Public Uuid As String
End Class
