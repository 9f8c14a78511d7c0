Namespace Cylaza.Sysatro.CAS.Domain
    ''' <summary>
    ''' Patient look-ups.
    ''' </summary>
    Public Class PatientBLL
        Private Const PatientNumberLength As Integer = 10

        ''' <summary>
        ''' The patient with that number: PT_NO, PTC_PTNAME, Gender and PTN_YEARAGE, or no row.
        ''' The four further strings are taken for the callers' form; every caller passes them empty.
        ''' </summary>
        Public Function GetPatientById(ByVal patientNo As String, ByVal extra1 As String, ByVal extra2 As String, ByVal extra3 As String, ByVal extra4 As String) As DataTable
            Return GetDataTable("SELECT pt_no AS ""PT_NO"", ptc_ptname AS ""PTC_PTNAME"", gender AS ""Gender"", ptn_yearage AS ""PTN_YEARAGE"" FROM patient WHERE pt_no = @patientNo",
                                New NpgsqlParameter("patientNo", patientNo))
        End Function

        ''' <summary>
        ''' The stored form of a typed patient number: numbers are stored as 10 digits, so a
        ''' shorter number gets leading zeros. Other text comes back trimmed.
        ''' </summary>
        Public Function PatientNumberConvert(ByVal typed As String) As String
            Dim number As String = typed.Trim()
            If number.Length > 0 AndAlso number.Length < PatientNumberLength AndAlso number.All(AddressOf Char.IsDigit) Then
                Return number.PadLeft(PatientNumberLength, "0"c)
            End If
            Return number
        End Function
    End Class
End Namespace
