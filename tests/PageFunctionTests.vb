Imports System.Globalization
Imports System.Threading
Imports Xunit

''' <summary>
''' The code-behind's formatting functions, reached through a page of its own.
''' </summary>
Public Class PageFunctionTests
    Inherits Radiology_RadiologyPendingList

    ''' <summary>
    ''' The expectations are as follows. Empty text and DBNull give "". A date in 3101 gives the
    ''' literal "Indefinate". True gives dd/MM/yyyy, and False gives a long form with weekday and
    ''' short month name.
    ''' </summary>
    <Fact>
    Public Sub DateConditionFormatsBoundDates()
        Dim culture As CultureInfo = Thread.CurrentThread.CurrentCulture
        ' The invariant culture fixes the weekday and month names of the long form in English.
        Thread.CurrentThread.CurrentCulture = CultureInfo.InvariantCulture
        Try
            Assert.Equal("", dateCondition(""))
            Assert.Equal("", dateCondition(DBNull.Value))
            Assert.Equal("Indefinate", dateCondition(New Date(3101, 1, 1)))
            Assert.Equal("09/12/2026", dateCondition(New Date(2026, 12, 9, 23, 59, 0), True))
            Assert.Equal("Wednesday, 09 Dec 2026", dateCondition(New Date(2026, 12, 9, 23, 59, 0), False))
        Finally
            Thread.CurrentThread.CurrentCulture = culture
        End Try
    End Sub

    <Fact>
    Public Sub TrimDataCutsLongValuesToTwentyCharactersAndTwoDots()
        Assert.Equal("", TrimData(DBNull.Value))
        ' A 29-character remark keeps its first 20 characters plus two dots. A text of exactly 20
        ' comes back whole, so only longer values are cut.
        Assert.Equal("Check for bleeding a..", TrimData("Check for bleeding after fall"))
        Assert.Equal("Exactly twenty chars", TrimData("Exactly twenty chars"))
    End Sub

    <Fact>
    Public Sub TrimStringCutsToTheLengthGiven()
        Assert.Equal("", TrimString(DBNull.Value, 10))
        ' Eleven digits are cut to the first ten with no dots added, unlike TrimData, and ten come
        ' back unchanged.
        Assert.Equal("9876543210", TrimString("98765432101", 10))
        Assert.Equal("9876543210", TrimString("9876543210", 10))
    End Sub
End Class
