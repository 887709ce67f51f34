Imports Xunit
Public Class PayrollCalcTests

    <Fact>
    Public Sub ComputesPayAndVacationLeft()
        ' 500 is 12.5 times 40, and 11 is the allotment of 15 less the 4 used.
        Dim calc As New PayrollCalc(12.5D, 15, 4)
        Assert.Equal(500D, calc.AvgeragePay)
        Assert.Equal(11, calc.VacationLeft)

        ' The totals follow values set after construction, also through the empty constructor.
        calc.HourlyRate = 20D
        ' Raising the rate to 20 gives 20 times 40, so the pay is worked out from the current rate
        ' rather than fixed at construction.
        Assert.Equal(800D, calc.AvgeragePay)
        Dim calcSet As New PayrollCalc With {.HourlyRate = 12.5D, .VacAllot = 15, .VacUsed = 4}
        Assert.Equal(500D, calcSet.AvgeragePay)
        Assert.Equal(11, calcSet.VacationLeft)
    End Sub

    ''' <summary>
    ''' Each row makes just one value invalid, a zero rate or a negative vacation figure, and
    ''' expects the exception's ProblemField to name that field.
    ''' </summary>
    <Theory>
    <InlineData(0, 15, 4, "Hourly Rate")>
    <InlineData(12.5, -1, 4, "Vacation Allowance")>
    <InlineData(12.5, 15, -1, "Vacation Used")>
    Public Sub BadValueThrowsNamingField(ByVal decRate As Decimal, ByVal intAllot As Integer, ByVal intUsed As Integer, ByVal strField As String)
        Dim ex = Assert.Throws(Of PayrollException)(Function() New PayrollCalc(decRate, intAllot, intUsed))
        Assert.Equal(strField, ex.ProblemField)
    End Sub

End Class
