''' <summary>
''' Sets a LoanParameter's value at, inside and just past each bound, then reads isValid after each.
''' </summary>
Public Class LoanParameterTests

    <Fact>
    Public Sub BothBoundsAreInclusiveAndNaNIsInvalid()
        Dim rate As New LoanParameter(1.0#, 100.0#, "##0.000", "out of range")
        ' Each call overwrites the same parameter's value before reading isValid.
        Dim validity = Function(value As Double)
                           rate.value = value
                           Return rate.isValid
                       End Function
        Assert.Equal({False, True, True, True, False, False}, {validity(0.999), validity(1.0#), validity(50.0#), validity(100.0#), validity(100.001), validity(Double.NaN)})
    End Sub

End Class
