''' <summary>
''' One test a job, through the page as run.sh serves it. Each test has patient numbers of its own.
''' </summary>
Public Class PageTests

    ''' <summary>
    ''' Formats a date as dd/MM/yyyy with the invariant culture, which is the form the page's date
    ''' boxes show and accept. This lets the expected defaults be compared as text and follow the
    ''' day the test runs.
    ''' </summary>
    Private Shared Function Day(ByVal value As Date) As String
        Return value.ToString("dd/MM/yyyy", Invariant)
    End Function

    <Fact>
    Public Sub OpenShowsTheLast30DaysAndAnEmptyTable()
        Dim page As New PageSession()
        ' The page opens with a From date 30 days before today and a To date of today.
        Assert.Equal(Day(Date.Today.AddDays(-30)), page.Value("txtDateFrom"))
        Assert.Equal(Day(Date.Today), page.Value("txtDateTo"))
        Assert.Equal("", page.Text("txtPatNo"))
        ' The table header is rendered even with no data, so the header is checked here and the
        ' absence of rows is checked separately.
        Assert.Contains("<th style=""width: 10%"">ICD Code</th>", page.Html)
        Assert.Empty(page.Rows())
        ' jQuery, jQuery Migrate, jQuery UI and its theme, which the date pickers need.
        Dim assets As MatchCollection = Regex.Matches(page.Html, "(?:src|href)=""\.\./(Scripts/[^""]+)""")
        ' Each asset is requested from the host root rather than under the page's folder, because
        ' the page refers to it with ../ and from /EMR/ that resolves to the root.
        Assert.Equal(4, assets.Count)
        For Each asset As Match In assets
            Assert.Equal(HttpStatusCode.OK, New HttpClient().GetAsync("http://127.0.0.1:8080/" & asset.Groups(1).Value).Result.StatusCode)
        Next
    End Sub

    <Fact>
    Public Sub SearchByPatientIdListsThatPatientsDiagnosesInTheRange()
        AddPatient("0000070001", "Ida Searchby")
        AddDiagnosis("0000070001", "IP70001", "D1", #1/10/2025 2:05:09 PM#)
        ' Two of these entries fall inside the searched month, and the third lies past the To day.
        ' This entry passes "0" for both flags, which show as Secondary and Final below, against
        ' Principal and Provisional for the default "1".
        AddDiagnosis("0000070001", "IP70001", "D1", #1/20/2025 8:00:00 AM#, "0", "0")
        AddDiagnosis("0000070001", "IP70001", "D1", #2/1/2025#)
        AddPatient("0000070002", "Other Searchby")
        ' A second patient with an entry inside the range checks that the ID filter keeps other
        ' patients' rows out.
        AddDiagnosis("0000070002", "IP70002", "D1", #1/15/2025#)

        Dim page As New PageSession()
        ' The typed short number is stored as ten digits, so the page writes the padded number
        ' back into the ID box by script in the async delta.
        page.Press("btnSearch", "70001", "", "01/01/2025", "31/01/2025")

        Assert.Contains("$('#txtPatientID').val('0000070001');", page.Html)
        ' Gender and age are the fixed values that AddPatient inserts for every test patient.
        Assert.Equal({"0000070001", "Ida Searchby", "Female", "52"}, {page.Text("txtPatNo"), page.Text("txtPatName"), page.Text("txtSex"), page.Text("txtAge")})
        Dim rows As List(Of String()) = page.Rows()
        ' The rows come newest first and are numbered from 1 in the first cell, and entry times
        ' use a 12-hour clock with AM/PM.
        Assert.Equal(2, rows.Count)
        Assert.Equal({"1", "0000070001", "Ida Searchby", "T01", "Test diagnosis", "Secondary", "Final", "20/01/2025 08:00:00 AM", "Test User"}, rows(0))
        Assert.Equal({"2", "0000070001", "Ida Searchby", "T01", "Test diagnosis", "Principal", "Provisional", "10/01/2025 02:05:09 PM", "Test User"}, rows(1))

        ' A number with no patient leaves no trace of the one before.
        page.Press("btnSearch", "70099", "", "01/01/2025", "31/01/2025")
        Assert.Equal({"", "", "", ""}, {page.Text("txtPatNo"), page.Text("txtPatName"), page.Text("txtSex"), page.Text("txtAge")})
        Assert.Empty(page.Rows())
    End Sub

    <Fact>
    Public Sub SearchByNameWithAnApostropheAndByAdmissionAndDoctor()
        ' The name is searched in lower case with its apostrophe, so the match ignores case and
        ' keeps the quote. This second patient's name lacks the quote and must not match.
        AddPatient("0000070003", "Una O'Testname")
        AddDiagnosis("0000070003", "IP70003A", "D3A", #3/3/2025#)
        AddDiagnosis("0000070003", "IP70003A", "D3B", #3/4/2025#)
        AddDiagnosis("0000070003", "IP70003B", "D3A", #3/5/2025#)
        AddPatient("0000070004", "Una OTestname")
        ' This patient shares the admission and doctor codes with the first one, so only the name
        ' filter keeps it out.
        AddDiagnosis("0000070004", "IP70003A", "D3A", #3/3/2025#)

        Dim page As New PageSession()
        page.Press("btnSearch", "", "o'testname", "01/03/2025", "31/03/2025")
        ' Three rows come from one patient across both admissions and both doctors, newest first,
        ' and only the date part of the entry cell is compared.
        Assert.Equal({"05/03/2025", "04/03/2025", "03/03/2025"}, page.Rows().Select(Function(row) row(7).Substring(0, 10)))
        Assert.All(page.Rows(), Sub(row) Assert.Equal("0000070003", row(1)))

        ' IpNo and DoCode travel in the page's query string, which PageSession keeps for its
        ' postbacks. With both set, only the entry matching that admission and doctor remains.
        page = New PageSession("?IpNo=IP70003A&DoCode=D3A")
        page.Press("btnSearch", "", "o'testname", "01/03/2025", "31/03/2025")
        ' A date-only entry shows as midnight, written 12:00:00 AM.
        Assert.Equal({"03/03/2025 12:00:00 AM"}, page.Rows().Select(Function(row) row(7)))
    End Sub

    <Fact>
    Public Sub WrongDateEmptiesTheListAndSaysSo()
        AddPatient("0000070006", "Wanda Wrongdate")
        AddDiagnosis("0000070006", "IP70006", "D1", #4/10/2025#)
        ' The log path walks up from the test output folder to the site's App_Data/Logs and is
        ' named for today as AddToLogFile names it, so the site's LogFolder setting must point
        ' there.
        Dim log As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "src", "App_Data", "Logs", "Log_" & Date.Today.ToString("yyyyMMdd", Invariant) & ".txt")
        Dim page As New PageSession()
        page.Press("btnSearch", "70006", "", "01/04/2025", "30/04/2025")
        Assert.Single(page.Rows())
        ' The current length is noted so the check below reads only what the failing search
        ' appends.
        Dim logged As Integer = If(File.Exists(log), File.ReadAllText(log).Length, 0)

        ' A year-first From date fails the exact dd/MM/yyyy parse.
        page.Press("btnSearch", "70006", "", "2025-04-01", "30/04/2025")

        Assert.Empty(page.Rows())
        Assert.Equal("Invalid From Date", page.Text("DivIPDiagLogMsg"))
        ' The log entry holds the exception's full type name, then a colon and the message.
        Assert.Contains("Exception: Invalid From Date", File.ReadAllText(log).Substring(logged))

        ' A later valid search must clear the message, and this range has no entries.
        page.Press("btnSearch", "70006", "", "01/05/2025", "31/05/2025")
        Assert.Equal("", page.Text("DivIPDiagLogMsg"))
    End Sub

    <Fact>
    Public Sub ClearBringsBackTheDefaults()
        AddPatient("0000070007", "Clara Clear")
        AddDiagnosis("0000070007", "IP70007", "D1", #5/10/2025#)
        Dim page As New PageSession()
        page.Press("btnSearch", "70007", "Clara", "01/05/2025", "31/05/2025")
        Assert.Single(page.Rows())

        ' The boxes still hold the old values, so the defaults seen afterwards must come from the
        ' page itself.
        page.Press("btnClear", "0000070007", "Clara", "01/05/2025", "31/05/2025")

        Assert.Equal({Day(Date.Today.AddDays(-30)), Day(Date.Today), "", ""}, {page.Value("txtDateFrom"), page.Value("txtDateTo"), page.Value("txtPatientID"), page.Value("txtPatientName")})
        Assert.Equal({"", "", "", ""}, {page.Text("txtPatNo"), page.Text("txtPatName"), page.Text("txtSex"), page.Text("txtAge")})
        Assert.Empty(page.Rows())
    End Sub
End Class
