Namespace Cylaza.Sysatro.CAS.Domain
    ''' <summary>
    ''' Diagnosis look-ups.
    ''' </summary>
    Public Class DiagnosisBLL

        ''' <summary>
        ''' The inpatient diagnoses entered from fromDate through the whole of toDate, newest first.
        ''' Patient number, IP number and doctor code narrow the list only when given; the name
        ''' (with its single quotes doubled, as the page passes it) narrows it to names that hold it.
        ''' </summary>
        Public Function IPDiagnosisLogList(ByVal patientNo As String, ByVal patientName As String, ByVal ipNo As String, ByVal doCode As String, ByVal fromDate As Date, ByVal toDate As Date) As DataTable
            Dim sql As String = "SELECT d.pt_no AS ""PT_NO"", p.ptc_ptname AS ""PTC_PTNAME"", d.icd_code AS ""ICD_CODE"", i.icc_desc AS ""ICC_DESC""," &
                " d.primary_flag AS ""PRIMARY"", d.odn_report AS ""ODN_REPORT"", d.entry_date AS ""ENTRY_DATE"", u.usc_name AS ""USC_NAME""" &
                " FROM ip_diagnosis d JOIN patient p ON p.pt_no = d.pt_no JOIN icd_code i ON i.icd_code = d.icd_code" &
                " LEFT JOIN app_user u ON u.usc_code = d.usc_code" &
                " WHERE d.entry_date >= @fromDate AND d.entry_date < @toDate AND strpos(lower(p.ptc_ptname), lower(@patientName)) > 0"
            Dim parameters As New List(Of NpgsqlParameter) From {
                New NpgsqlParameter("fromDate", fromDate),
                New NpgsqlParameter("toDate", toDate.AddDays(1)),
                New NpgsqlParameter("patientName", patientName.Replace("''", "'"))}
            Dim narrow = Sub(column As String, value As String)
                             If Not String.IsNullOrEmpty(value) Then
                                 sql &= " AND d." & column & " = @" & column
                                 parameters.Add(New NpgsqlParameter(column, value))
                             End If
                         End Sub
            narrow("pt_no", patientNo)
            narrow("ip_no", ipNo)
            narrow("do_code", doCode)
            Return GetDataTable(sql & " ORDER BY d.entry_date DESC", parameters.ToArray())
        End Function
    End Class
End Namespace
