''' <summary>
''' Rows of the tests' own, put in the database that the page reads.
''' </summary>
Friend Module TestData
    ''' <summary>
    ''' Shared by the tests so that dates format the same on any machine culture.
    ''' </summary>
    Friend ReadOnly Invariant As CultureInfo = CultureInfo.InvariantCulture

    ''' <summary>
    ''' Runs one statement on its own connection, binding the values in order as p0, p1 and onward,
    ''' so each call commits by itself.
    ''' </summary>
    Private Sub Execute(ByVal sql As String, ByVal ParamArray values As Object())
        Using conn As New NpgsqlConnection(Configuration.ConfigurationManager.ConnectionStrings("EMR").ConnectionString)
            conn.Open()
            Using cmd As New NpgsqlCommand(sql, conn)
                For i As Integer = 0 To values.Length - 1
                    cmd.Parameters.AddWithValue("p" & i, values(i))
                Next
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>Puts the patient in anew, without diagnoses.</summary>
    Friend Sub AddPatient(ByVal patientNo As String, ByVal name As String)
        ' Diagnoses are deleted before the patient row so that no rows are left pointing at a
        ' removed patient.
        Execute("DELETE FROM ip_diagnosis WHERE pt_no = @p0", patientNo)
        Execute("DELETE FROM patient WHERE pt_no = @p0", patientNo)
        ' Every test patient gets the same gender and age, which the page tests expect.
        Execute("INSERT INTO patient VALUES (@p0, @p1, 'Female', 52)", patientNo, name)
        ' The shared code and user rows are inserted once, and ON CONFLICT DO NOTHING lets every
        ' later call pass.
        Execute("INSERT INTO icd_code VALUES ('T01', 'Test diagnosis') ON CONFLICT DO NOTHING")
        Execute("INSERT INTO app_user VALUES ('TU', 'Test User') ON CONFLICT DO NOTHING")
    End Sub

    Friend Sub AddDiagnosis(ByVal patientNo As String, ByVal ipNo As String, ByVal doCode As String, ByVal entryDate As Date, Optional ByVal primary As String = "1", Optional ByVal report As String = "1")
        ' Every diagnosis uses the shared code and user so that the list query's joins find them.
        Execute("INSERT INTO ip_diagnosis (ip_no, pt_no, icd_code, primary_flag, odn_report, do_code, entry_date, usc_code) VALUES (@p0, @p1, 'T01', @p2, @p3, @p4, @p5, 'TU')",
                ipNo, patientNo, primary, report, doCode, entryDate)
    End Sub
End Module
