Imports Xunit

''' <summary>
''' RadiologyBLL against the sample rows of tests/data.sql.
''' </summary>
Public Class RadiologyBLLTests
    ''' <summary>
    ''' Convert.ToString turns DBNull into "", so missing values compare as empty text.
    ''' </summary>
    Private Shared Function Column(table As DataTable, name As String) As String()
        Return table.Rows.Cast(Of DataRow)().Select(Function(r) Convert.ToString(r(name))).ToArray()
    End Function

    <Fact>
    Public Sub PendingProceduresAreTheOutletsPendingOnesOldestFirst()
        Dim table As DataTable = New RadiologyBLL().GetPendingProcedures("OUT1")
        Assert.Equal({"2", "1", "3", "4"}, Column(table, "KEY_SLNO"))
        ' SlNo follows date order, numbering 1 to 4 while the keys read 2, 1, 3, 4.
        Assert.Equal({"1", "2", "3", "4"}, Column(table, "SlNo"))
        ' OUT2 sees only its own pending request, none of OUT1's.
        Assert.Equal({"6"}, Column(New RadiologyBLL().GetPendingProcedures("OUT2"), "KEY_SLNO"))
    End Sub

    <Fact>
    Public Sub SearchTakesBothDaysWhole()
        ' The 15:00 on the from date is dropped, so the whole of 8 Dec counts. Request 2, from 7
        ' Dec, falls outside.
        Dim table As DataTable = New RadiologyBLL().GetPendingProceduresSrch(New Date(2026, 12, 8, 15, 0, 0), New Date(2026, 12, 10), "OUT1")
        Assert.Equal({"1", "3", "4"}, Column(table, "KEY_SLNO"))
        ' SlNo restarts at 1 inside the searched range.
        Assert.Equal({"1", "2", "3"}, Column(table, "SlNo"))
    End Sub

    <Fact>
    Public Sub AgeIsInWholeYears()
        For Each row As DataRow In New RadiologyBLL().GetPendingProcedures("OUT1").Rows
            ' The query's year part of age() must equal AgeToday's whole-year count for each row.
            Assert.Equal(PageTests.AgeToday(CDate(row("PTD_DOB"))), CInt(row("PTN_YEARAGE")))
        Next
    End Sub
End Class
