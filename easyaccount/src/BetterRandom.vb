''' <summary>
''' Random whole amounts for the cash adjustment entries (AcAdjustment): one shared generator, so
''' instances made one after another do not repeat the same numbers.
''' </summary>
Public Class BetterRandom
    Private Shared ReadOnly Generator As New Random()

    ''' <summary>A number from MinValue to MaxValue, both included.</summary>
    Public Function GetNextInteger(ByVal MinValue As Integer, ByVal MaxValue As Integer) As Integer
        Return Generator.Next(MinValue, MaxValue + 1)
    End Function
End Class
