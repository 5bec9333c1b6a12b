''' <summary>
''' Spells an amount string out in words: rupees in Indian grouping and, when there is a fractional
''' part, paise. Words recurses on the highest group that fits, then spells the remainder after it.
''' </summary>
Public Class rtoW
    Private Shared ones() As String = {"", "One", "Two", "Three", "Four", "Five", "Six", "Seven", "Eight", "Nine", "Ten", _
        "Eleven", "Twelve", "Thirteen", "Fourteen", "Fifteen", "Sixteen", "Seventeen", "Eighteen", "Nineteen"}
    Private Shared tens() As String = {"", "", "Twenty", "Thirty", "Forty", "Fifty", "Sixty", "Seventy", "Eighty", "Ninety"}

    ' Amount in words with Indian grouping (Crore, Lakh, Thousand, Hundred) and paise.
    Public Shared Function RupeesToWord1(ByVal s As String) As String
        Dim amt As Decimal = Math.Round(CDec(Val(s)), 2)
        Dim rs As Long = Fix(amt)
        ' Example: "1234.5" gives amt 1234.50, rs 1234 and ps 50, so the result is "One Thousand
        ' Two Hundred Thirty Four and Fifty Paise".
        Dim ps As Integer = CInt((amt - rs) * 100)
        Dim w As String = IIf(rs = 0, "Zero", Words(rs))
        If ps > 0 Then w = w & " and " & Words(ps) & " Paise"
        Return w
    End Function

    Private Shared Function Words(ByVal n As Long) As String
        ' Trim drops the trailing space left when a remainder is zero, as for 2000, which gives
        ' "Two Thousand".
        If n >= 10000000 Then Return Trim(Words(n \ 10000000) & " Crore " & Words(n Mod 10000000))
        If n >= 100000 Then Return Trim(Words(n \ 100000) & " Lakh " & Words(n Mod 100000))
        If n >= 1000 Then Return Trim(Words(n \ 1000) & " Thousand " & Words(n Mod 1000))
        If n >= 100 Then Return Trim(Words(n \ 100) & " Hundred " & Words(n Mod 100))
        If n >= 20 Then Return Trim(tens(n \ 10) & " " & ones(n Mod 10))
        Return ones(n)
    End Function
End Class
