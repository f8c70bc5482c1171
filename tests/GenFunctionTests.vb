Imports System.Globalization
Imports System.Threading
Imports Xunit

Public Class GenFunctionTests
    <Fact>
    Public Sub ConvertToDateParsesOnlyTextInTheFormat()
        Dim result As Date
        ' "09/12/2026" read as dd/MM/yyyy gives day 9 of month 12, so the day comes first.
        Assert.True(New GenFunction().ConvertToDate("09/12/2026", result, "dd/MM/yyyy"))
        Assert.Equal(New Date(2026, 12, 9), result)
        ' 31 February fits the pattern but is no real date, so parsing fails and the method
        ' returns False.
        Assert.False(New GenFunction().ConvertToDate("31/02/2026", result, "dd/MM/yyyy"))
    End Sub

    <Fact>
    Public Sub GetDateStringKeepsTheFormatInAnyCulture()
        Dim culture As CultureInfo = Thread.CurrentThread.CurrentCulture
        ' German uses "." between date parts. The invariant culture keeps "/" and day-first order,
        ' so the thread's culture must not leak into the result.
        Thread.CurrentThread.CurrentCulture = New CultureInfo("de-DE")
        Try
            Assert.Equal("09/12/2026", New GenFunction().GetDateString(New Date(2026, 12, 9, 23, 59, 0), "dd/MM/yyyy"))
        Finally
            ' Restoring the culture keeps the change from reaching later tests that run on the
            ' same thread.
            Thread.CurrentThread.CurrentCulture = culture
        End Try
    End Sub
End Class
