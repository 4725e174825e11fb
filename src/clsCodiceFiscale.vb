''' <summary>
''' Controllo del codice fiscale: 16 caratteri (persona fisica) con il carattere di controllo finale,
''' oppure 11 cifre (società, come la partita IVA) con la cifra di controllo finale.
''' </summary>
Public Class clsCodiceFiscale

    ' Valori dei caratteri in posizione dispari (1ª, 3ª, ...) per 0-9 e A-Z
    Private Shared ReadOnly m_Dispari() As Integer = {1, 0, 5, 7, 9, 13, 15, 17, 19, 21, 2, 4, 18, 20, 11, 3, 6, 8, 12, 14, 16, 10, 22, 25, 24, 23}

    Public Function Check(ByVal sCodice As String) As Boolean
        sCodice = sCodice.Trim.ToUpper
        If sCodice.Length = 11 Then Return CheckNumerico(sCodice)
        If sCodice.Length <> 16 Then Return False

        Dim nSomma As Integer = 0
        For i As Integer = 0 To 14
            Dim c As Char = sCodice(i)
            Dim nIndice As Integer
            If Char.IsDigit(c) Then
                nIndice = AscW(c) - AscW("0"c)
            ElseIf c >= "A"c And c <= "Z"c Then
                nIndice = AscW(c) - AscW("A"c)
            Else
                Return False
            End If
            ' i parte da 0: i pari sono le posizioni dispari del codice
            If i Mod 2 = 0 Then
                nSomma += m_Dispari(nIndice)
            Else
                nSomma += nIndice
            End If
        Next
        Return sCodice(15) = ChrW(AscW("A"c) + nSomma Mod 26)
    End Function

    Private Function CheckNumerico(ByVal sCodice As String) As Boolean
        Dim nSomma As Integer = 0
        For i As Integer = 0 To 9
            If Not Char.IsDigit(sCodice(i)) Then Return False
            Dim n As Integer = AscW(sCodice(i)) - AscW("0"c)
            If i Mod 2 = 1 Then
                n *= 2
                If n > 9 Then n -= 9
            End If
            nSomma += n
        Next
        Return Char.IsDigit(sCodice(10)) AndAlso (10 - nSomma Mod 10) Mod 10 = AscW(sCodice(10)) - AscW("0"c)
    End Function

End Class
