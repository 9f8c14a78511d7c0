''' <summary>
''' The rules that the page's jobs rest on, called as the page calls them.
''' </summary>
Public Class RuleTests

    <Fact>
    Public Sub ConvertToDateTakesOnlyRealDatesInTheFormat()
        Dim genFun As New GenFunction
        Dim result As Date
        ' A leap day parses, while an impossible day, a year-first form and dashes all fail
        ' because the parse is exact.
        Assert.True(genFun.ConvertToDate("29/02/2024", result, "dd/MM/yyyy"))
        Assert.Equal(#2/29/2024#, result)
        Assert.False(genFun.ConvertToDate("31/02/2026", result, "dd/MM/yyyy"))
        Assert.False(genFun.ConvertToDate("2026-12-01", result, "dd/MM/yyyy"))
        Assert.False(genFun.ConvertToDate("15-12-2026", result, "dd/MM/yyyy"))
    End Sub

    <Fact>
    Public Sub PatientNumberConvertPadsShortNumbersOnly()
        Dim patients As New PatientBLL
        ' Trace: " 123 " trims to "123", which is three digits and so is padded with seven zeros
        ' to ten. Ten digits stay as they are, and letters get trimming only.
        Assert.Equal("0000000123", patients.PatientNumberConvert(" 123 "))
        Assert.Equal("1234567890", patients.PatientNumberConvert("1234567890"))
        Assert.Equal("AB12", patients.PatientNumberConvert(" AB12"))
    End Sub

    <Fact>
    Public Sub DiagnosisListTakesTheWholeToDayAndOnlyGivenFilters()
        AddPatient("0000070008", "Eddie Edges")
        ' Entries sit one second either side of each range end. The last second of the To day is
        ' kept because the upper bound is the following day, exclusive, and the Nothing filters
        ' are skipped.
        AddDiagnosis("0000070008", "IP70008A", "D8A", #2/28/2025 11:59:59 PM#)
        AddDiagnosis("0000070008", "IP70008A", "D8A", #3/1/2025#)
        AddDiagnosis("0000070008", "IP70008B", "D8B", #3/31/2025 11:59:59 PM#)
        AddDiagnosis("0000070008", "IP70008B", "D8B", #4/1/2025#)

        Dim list As DataTable = New DiagnosisBLL().IPDiagnosisLogList("0000070008", "", Nothing, Nothing, #3/1/2025#, #3/31/2025#)

        Assert.Equal({#3/31/2025 11:59:59 PM#, #3/1/2025#}, list.Rows.Cast(Of DataRow)().Select(Function(row) CDate(row("ENTRY_DATE"))))
    End Sub
End Class
