''' <summary>
''' Holds three string properties, uuid, xml and data. Each has its own private backing field.
''' Values are stored and returned as given, with no parsing or checks.
''' </summary>
Public Class Response

    Private _uuid As String
    Public Property uuid() As String
        Get
            Return Me._uuid
        End Get
        Set(ByVal value As String)
            Me._uuid = value
        End Set
    End Property

    Private _xml As String
    Public Property xml() As String
        Get
            Return Me._xml
        End Get
        Set(ByVal value As String)
            Me._xml = value
        End Set
    End Property

    Private _data As String
    Public Property data() As String
        Get
            Return Me._data
        End Get
        Set(ByVal value As String)
            Me._data = value
        End Set
    End Property
End Class
