Imports Cylaza.Sysatro.CAS.Core

''' <summary>
''' ConvertToDate is checked against the 12-hour text the schedule list produces.
''' </summary>
Public Class GenFunctionTests

    <Fact>
    Public Sub ConvertToDate_ReadsTwelveHourTimeWithAmPm()
        Dim result As DateTime
        ' "02:05:09 PM" must read as hour 14, so the tt designator is applied.
        Assert.True(New GenFunction().ConvertToDate("16/12/2026 02:05:09 PM", result, "dd/MM/yyyy hh:mm:ss tt"))
        Assert.Equal(New DateTime(2026, 12, 16, 14, 5, 9), result)
    End Sub

    ''' <summary>
    ''' An empty string and a yyyy-MM-dd value both fail the exact format and give False.
    ''' </summary>
    <Theory>
    <InlineData("")>
    <InlineData("2026-12-16 14:05:09")>
    Public Sub ConvertToDate_GivesFalseForEmptyOrMalformedValue(value As String)
        Dim result As DateTime
        Assert.False(New GenFunction().ConvertToDate(value, result, "dd/MM/yyyy hh:mm:ss tt"))
    End Sub

End Class
