''' <summary>
''' Writes an amount of rupees in Indian words: crore, lakh, thousand and hundred, with paise when
''' the amount has a fraction. 1234567.5 gives "Twelve Lakh Thirty Four Thousand Five Hundred
''' Sixty Seven Rupees and Fifty Paise Only".
''' </summary>
Public Class ConvertRupees

    Private Shared ReadOnly Ones() As String = {"", "One", "Two", "Three", "Four", "Five", "Six", "Seven", "Eight", "Nine", "Ten",
        "Eleven", "Twelve", "Thirteen", "Fourteen", "Fifteen", "Sixteen", "Seventeen", "Eighteen", "Nineteen"}
    Private Shared ReadOnly Tens() As String = {"", "", "Twenty", "Thirty", "Forty", "Fifty", "Sixty", "Seventy", "Eighty", "Ninety"}

    Public Function RupeesToWord(ByVal amount As Double) As String
        Dim sign As String = ""
        If amount < 0 Then
            sign = "Minus "
            amount = -amount
        End If
        Dim rupees As Long = CLng(Math.Floor(amount))
        Dim paise As Integer = CInt(Math.Round((amount - rupees) * 100))
        If paise = 100 Then
            rupees += 1
            paise = 0
        End If
        Dim words As String = If(rupees = 0, "Zero", InWords(rupees)) & " Rupees"
        If paise > 0 Then words &= " and " & InWords(paise) & " Paise"
        Return sign & words & " Only"
    End Function

    ' Crore takes everything above ten million, so 1,00,00,00,000 is "One Hundred Crore".
    Private Function InWords(ByVal n As Long) As String
        Dim parts As New List(Of String)
        If n >= 10000000 Then
            parts.Add(InWords(n \ 10000000) & " Crore")
            n = n Mod 10000000
        End If
        If n >= 100000 Then
            parts.Add(BelowHundred(n \ 100000) & " Lakh")
            n = n Mod 100000
        End If
        If n >= 1000 Then
            parts.Add(BelowHundred(n \ 1000) & " Thousand")
            n = n Mod 1000
        End If
        If n >= 100 Then
            parts.Add(Ones(n \ 100) & " Hundred")
            n = n Mod 100
        End If
        If n > 0 Then parts.Add(BelowHundred(n))
        Return String.Join(" ", parts)
    End Function

    Private Function BelowHundred(ByVal n As Long) As String
        If n < 20 Then Return Ones(n)
        Return Trim(Tens(n \ 10) & " " & Ones(n Mod 10))
    End Function

End Class
