''' <summary>
''' The amount in words that the bills and pay slips print, counted the Indian way (thousand, lakh,
''' crore): AmtInWord(125050.5, True) gives "Rupees One Lakh Twenty Five Thousand Fifty and Paise
''' Fifty Only".
''' </summary>
Module AmountInWords
    Private ReadOnly Ones() As String = {"", "One", "Two", "Three", "Four", "Five", "Six", "Seven", "Eight", "Nine", "Ten", "Eleven", "Twelve", "Thirteen", "Fourteen", "Fifteen", "Sixteen", "Seventeen", "Eighteen", "Nineteen"}
    Private ReadOnly Tens() As String = {"", "", "Twenty", "Thirty", "Forty", "Fifty", "Sixty", "Seventy", "Eighty", "Ninety"}

    Public Function AmtInWord(ByVal Amount As Decimal, ByVal WithRupees As Boolean) As String
        Dim Rupees As Long = CLng(Fix(Math.Abs(Amount)))
        Dim Paise As Integer = CInt(Math.Round((Math.Abs(Amount) - Rupees) * 100))
        Dim Text As String = If(Rupees = 0, "Zero", InWords(Rupees))
        If Paise > 0 Then Text &= " and Paise " & InWords(Paise)
        Return If(WithRupees, "Rupees ", "") & Text & " Only"
    End Function

    Private Function InWords(ByVal N As Long) As String
        If N >= 10000000 Then Return Trim(InWords(N \ 10000000) & " Crore " & InWords(N Mod 10000000))
        If N >= 100000 Then Return Trim(InWords(N \ 100000) & " Lakh " & InWords(N Mod 100000))
        If N >= 1000 Then Return Trim(InWords(N \ 1000) & " Thousand " & InWords(N Mod 1000))
        If N >= 100 Then Return Trim(Ones(N \ 100) & " Hundred " & InWords(N Mod 100))
        If N >= 20 Then Return Trim(Tens(N \ 10) & " " & Ones(N Mod 10))
        Return Ones(N)
    End Function
End Module
