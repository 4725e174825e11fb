''' <summary>
''' Holds a guid string in a property with a backing field and no validation.
''' </summary>
Public Class RequestingInvoice
    Private _guid As String

    Public Property guid() As String
        Get
            Return Me._guid
        End Get
        Set(ByVal Value As String)
            Me._guid = Value
        End Set
    End Property
End Class
