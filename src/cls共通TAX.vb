Namespace cls共通TAX
    ''' <summary>
    ''' Prices with and without tax. intRounding: 0 truncates (切り捨て), 1 rounds half up
    ''' (四捨五入), 2 rounds up (切り上げ), to intDigits decimals.
    ''' </summary>
    Public Class mcls共通TAX
        Public Function GetPriceWithTax(ByVal decPrice As Decimal, ByVal decRITU As Decimal,
                                        ByVal intDigits As Integer, ByVal intRounding As Integer) As Decimal
            ' Multiplies by (100 + RITU) / 100: 1000 at RITU 10 gives 1100 before rounding.
            Return fncRound(decPrice * (100 + decRITU) / 100, intDigits, intRounding)
        End Function

        Public Function GetPriceWithoutTax(ByVal decPrice As Decimal, ByVal decRITU As Decimal,
                                           ByVal intDigits As Integer, ByVal intRounding As Integer) As Decimal
            ' Divides the rate out: 1000 at RITU 10 with 0 digits gives 909.09..., which truncates
            ' or rounds to 909 and rounds up to 910.
            Return fncRound(decPrice * 100 / (100 + decRITU), intDigits, intRounding)
        End Function

        ''' <summary>
        ''' Ceiling and Truncate act on whole numbers, so the value is scaled by 10^intDigits first
        ''' and scaled back after.
        ''' </summary>
        Private Function fncRound(ByVal decValue As Decimal, ByVal intDigits As Integer, ByVal intRounding As Integer) As Decimal
            Dim decScale As Decimal = CDec(10 ^ intDigits)
            Select Case intRounding
                Case 1
                    Return Math.Round(decValue, intDigits, MidpointRounding.AwayFromZero)
                Case 2
                    ' Ceiling goes toward positive infinity, so -1.25 at 1 digit gives -1.2.
                    Return Math.Ceiling(decValue * decScale) / decScale
                Case Else
                    ' Any kind but 1 or 2 truncates toward zero.
                    Return Math.Truncate(decValue * decScale) / decScale
            End Select
        End Function
    End Class
End Namespace
