''' <summary>
''' Holds one public DataTable field and has no other members.
''' </summary>
Public Class DataResponse
    Public c As DataTable
End Class
