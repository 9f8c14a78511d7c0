' Shows one patient's inpatient diagnosis log in a repeater, filtered by patient number or name, a
' date range, and the inpatient number and doctor code from the query string. The first load sets
' a 30-day range ending today, fills the patient header from Pt_No and binds an empty table.
' Search normalises the typed patient number, loads the log and then refreshes the header from the
' search box. Clear resets filters and header. Failures are logged through the shared helper and,
' in the log lookup, shown in the message div.
Imports System.Data
Imports System.Text
Imports System.Web.UI.WebControls
Imports System.Globalization
Imports System.Web
Imports System.IO
Imports System.Web.UI
Imports Cylaza.Sysatro.CAS.Domain

Partial Class EMR_EMRIPDiagnosisLog
    Inherits System.Web.UI.Page
    ''' <summary>
    ''' Shared helper used here for exception logging and for parsing dd/MM/yyyy text into dates.
    ''' </summary>
    Dim _genFun As New GenFunction

    Private Sub GetPatientDetails()
        Dim PatCode As String = Request("Pt_No")
        Dim objPatientBLL As New PatientBLL
        Dim dat As New DataTable
        Try

            ' Reads the patient number from the query string on first load and from the search box
            ' after it. If no row comes back, Rows(0) throws, the exception is logged, and the
            ' labels are emptied.
            dat = objPatientBLL.GetPatientById(If(IsPostBack, txtPatientID.Value, PatCode), "", "", "", "")
            txtPatNo.Text = dat.Rows(0)("PT_NO")
            txtPatName.InnerText = dat.Rows(0)("PTC_PTNAME")
            txtSex.InnerText = dat.Rows(0)("Gender")
            txtAge.InnerText = dat.Rows(0)("PTN_YEARAGE")
        Catch ex As Exception
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
            txtPatNo.Text = ""
            txtPatName.InnerText = ""
            txtSex.InnerText = ""
            txtAge.InnerText = ""
        End Try
    End Sub
    Private Sub GetIPDiagnosisLog()
        Dim DocCode As String = Request("DoCode")
        Dim IPNo As String = Request("IpNo")
        Dim objDgnBLL As New DiagnosisBLL
        Dim dat As New DataTable
        Dim FromDate As Date
        Dim ToDate As Date
        Try
            ' An empty box skips parsing, so FromDate (and likewise ToDate) keeps Date's default
            ' value when passed to the lookup.
            If txtDateFrom.Value <> "" Then
                If _genFun.ConvertToDate(txtDateFrom.Value.Trim(), FromDate, "dd/MM/yyyy") = False Then
                    ' Thrown into the Catch below, which logs it, empties the repeater and shows
                    ' the message.
                    Throw New Exception("Invalid From Date")
                End If
            End If
            If txtDateTo.Value <> "" Then
                If _genFun.ConvertToDate(txtDateTo.Value.Trim(), ToDate, "dd/MM/yyyy") = False Then
                    Throw New Exception("Invalid To Date")
                End If
            End If

            ' Single quotes in the name are doubled before the call, so O'Neil is sent as O''Neil.
            ' The patient number is passed as typed.
            dat = objDgnBLL.IPDiagnosisLogList(txtPatientID.Value, txtPatientName.Value.Replace("'", "''"), IPNo, DocCode, FromDate, ToDate)
            ' Whichever branch runs, the repeater ends up bound to dat below. The message div is
            ' cleared only when rows are found.
            If dat.Rows.Count = 0 Then
                RptrIPDiagLog.DataSource = ""
                RptrIPDiagLog.DataBind()
            Else
                DivIPDiagLogMsg.InnerHtml = ""
            End If
            RptrIPDiagLog.DataSource = dat
            RptrIPDiagLog.DataBind()
        Catch ex As Exception
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
            RptrIPDiagLog.DataSource = New DataTable
            RptrIPDiagLog.DataBind()
            ' Kept out of the view state, so the message shows with this answer only.
            DivIPDiagLogMsg.EnableViewState = False
            DivIPDiagLogMsg.InnerText = ex.Message
        End Try
    End Sub
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not IsPostBack Then
            ' Formatted with the invariant culture so the text matches the dd/MM/yyyy pattern that
            ' GetIPDiagnosisLog parses on a later search.
            txtDateFrom.Value = System.DateTime.Today.AddDays(-30).ToString("dd/MM/yyyy", CultureInfo.InvariantCulture)
            txtDateTo.Value = System.DateTime.Today.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture)
            GetPatientDetails()
            Dim dat As New DataTable
            RptrIPDiagLog.DataSource = dat
            RptrIPDiagLog.DataBind()
        End If
    End Sub
    Private Sub RunScript(ByVal Script As String, Optional ByVal addScriptTag As Boolean = False)
        If addScriptTag Then
            Script = "$(document).ready(function() {   " & Script & "});"
        End If
        ' The key is the current time to the second plus the next Rnd value, so two blocks
        ' registered in the same second still get different keys.
        ScriptManager.RegisterClientScriptBlock(Me, Me.GetType, Date.Now.ToString("yyyyMMddHHmmss") & Rnd(1500), Script, True)
    End Sub

    Protected Sub btnSearch_ServerClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSearch.ServerClick
        If txtPatientID.Value.Trim.Length > 0 Then
            Dim objPatBll As New PatientBLL
            ' The converted number is written back to the control and echoed to the browser box by
            ' script. JavaScriptStringEncode escapes quotes inside the single-quoted literal.
            txtPatientID.Value = objPatBll.PatientNumberConvert(txtPatientID.Value.Trim)
            RunScript("$('#txtPatientID').val('" & HttpUtility.JavaScriptStringEncode(txtPatientID.Value) & "');")
        End If

        ' GetPatientDetails runs second and, on postback, reads txtPatientID, so it looks up the
        ' converted number.
        GetIPDiagnosisLog()
        GetPatientDetails()
    End Sub

    Protected Sub btnClear_ServerClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClear.ServerClick
        txtDateFrom.Value = System.DateTime.Today.AddDays(-30).ToString("dd/MM/yyyy", CultureInfo.InvariantCulture)
        txtDateTo.Value = System.DateTime.Today.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture)
        txtPatientID.Value = ""
        txtPatientName.Value = ""
        txtPatNo.Text = ""
        txtPatName.InnerText = ""
        txtSex.InnerText = ""
        txtAge.InnerText = ""
        ' This is a postback, so the lookup uses the search box just emptied above.
        GetPatientDetails()
        Dim dat As New DataTable
        RptrIPDiagLog.DataSource = dat
        RptrIPDiagLog.DataBind()
    End Sub
End Class
