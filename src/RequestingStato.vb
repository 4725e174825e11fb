''' <summary>
''' Holds a Codice string in a property with a backing field and no validation.
''' </summary>
Public Class RequestingStato
    Private _Codice As String

    Public Property Codice() As String
        Get
            Return Me._Codice
        End Get
        Set(ByVal Value As String)
            Me._Codice = Value
        End Set
    End Property

End Class
