Namespace MyTableRowCacheApplication

    ''' <summary>
    ''' Valori di una colonna non associata della griglia (es. la spunta "Select" o
    ''' "AggiornaListino"), conservati per riga con chiave il valore del campo indicato (id_sys).
    ''' Dispose svuota soltanto: la stessa istanza si riusa dopo.
    ''' </summary>
    Public Class MyTableRowCache
        Implements IDisposable

        Private ReadOnly m_KeyField As String
        Private ReadOnly m_Valori As New Dictionary(Of String, Object)

        Public Sub New(ByVal sKeyField As String)
            m_KeyField = sKeyField
        End Sub

        Private Function GetKey(ByVal row As Object) As String
            If row Is Nothing Then Return String.Empty
            Return row(m_KeyField).ToString
        End Function

        ''' <summary>Il valore salvato per la riga, False se non ce n'è.</summary>
        Public Function GetValue(ByVal row As Object) As Object
            Dim oValore As Object = Nothing
            If m_Valori.TryGetValue(GetKey(row), oValore) Then Return oValore
            Return False
        End Function

        Public Sub SetValue(ByVal row As Object, ByVal value As Object)
            m_Valori(GetKey(row)) = value
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            m_Valori.Clear()
        End Sub

    End Class

End Namespace
