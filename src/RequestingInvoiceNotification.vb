''' <summary>
''' Holds a Uuid string in a property with a backing field and no validation.
''' </summary>
Public Class RequestingInvoiceNotification
    Private _Uuid As String

    Public Property Uuid() As String
        Get
            Return Me._Uuid
        End Get
        Set(ByVal Value As String)
            Me._Uuid = Value
        End Set
    End Property
End Class
