''' <summary>
''' Holds two string properties, Success and Response, each with its own private backing field.
''' Values are stored and returned unchanged, and Success is text rather than Boolean.
''' </summary>
Public Class RequestingInvoiceResponse


    Private _Success As String

    Public Property Success() As String
        Get
            Return Me._Success
        End Get
        Set(ByVal Value As String)
            Me._Success = Value
        End Set
    End Property

    Private _Response As String

    Public Property Response() As String
        Get
            Return Me._Response
        End Get
        Set(ByVal Value As String)
            Me._Response = Value
        End Set
    End Property
End Class
