Imports Cylaza.Mediware.CAS.Core

Namespace Cylaza.Mediware.CAS.Domain
    ''' <summary>
    ''' Requests are never deleted, only flagged cancelled, and every lookup, update, cancel and
    ''' search below skips cancelled rows.
    ''' </summary>
    Public Class MicroBiologyBLL
        Private Const RequestColumns As String = "pa_history, pa_radiology, pa_endoscopy, pa_clinical, surgery_date, pa_specmen," &
            " pa_spec1, pa_spec2, pa_spec3, pa_spec4, pa_spec5, pa_spec6, pa_spec7, pa_spec8, pa_spec9, comments"

        ' @p0 to @p4: patient, admission, doctor, procedure code, serial number; @p5 to @p20: the columns of RequestColumns.
        Private Function RequestValues(ByVal Request As PathologyRequestDto) As Object()
            ' CObj makes both branches of If Object, so a default date yields Nothing, which
            ' GetDataTable sends as NULL; without it If would be typed as Date and Nothing would
            ' turn back into that default date.
            Return New Object() {Request.PatientNo, Request.Ipno, Request.DoctorCode,
                If(String.IsNullOrEmpty(Request.Pdcode), Nothing, Request.Pdcode), If(String.IsNullOrEmpty(Request.PrSlno), Nothing, Request.PrSlno),
                Request.History, Request.RadioFindngs, Request.Endoscopy, Request.ClinicalDiagnsis,
                If(Request.OperationDate = Nothing, Nothing, CObj(Request.OperationDate)), Request.Specimen,
                Request.SpecimenOne, Request.SpecimenTwo, Request.SpecimenThree, Request.SpecimenFour, Request.SpecimenFive,
                Request.SpecimenSix, Request.SpecimenSeven, Request.SpecimenEight, Request.SpecimenNine, Request.Comments}
        End Function

        ''' <summary>
        ''' The database supplies pa_code because it is not in the column list; RETURNING gives one
        ''' row, and its value is converted implicitly to Integer.
        ''' </summary>
        Public Function SavPathologyRequest(ByVal Request As PathologyRequestDto) As Integer
            Return GetDataTable("INSERT INTO pathology (pt_no, ip_no, do_code, pd_code, pr_slno, " & RequestColumns & ")" &
                " VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, @p9, @p10, @p11, @p12, @p13, @p14, @p15, @p16, @p17, @p18, @p19, @p20)" &
                " RETURNING pa_code", RequestValues(Request)).Rows(0)("pa_code")
        End Function

        Public Function UpdatePathologyRequest(ByVal Request As PathologyRequestDto, ByVal PaCode As Integer) As Boolean
            Dim values As New List(Of Object)(RequestValues(Request))
            values.Add(PaCode)
            Return GetDataTable("UPDATE pathology SET (" & RequestColumns & ")" &
                " = (@p5, @p6, @p7, @p8, @p9, @p10, @p11, @p12, @p13, @p14, @p15, @p16, @p17, @p18, @p19, @p20)" &
                " WHERE NOT cancelled AND pa_code = @p21 RETURNING pa_code", values.ToArray()).Rows.Count > 0
        End Function

        ''' <summary>
        ''' Takes PdCode before DoCode, while CancelPathologyRequest takes DoCode before PdCode;
        ''' each passes them on in FindRequest's order.
        ''' </summary>
        Public Function GetPathologyRequest(ByVal PtNo As String, ByVal IpNo As String, ByVal PdCode As String, ByVal DoCode As String, ByVal PrSlno As String, ByVal PaCode As Integer) As DataTable
            Return FindRequest("SELECT pa_code, " & RequestColumns & " FROM pathology WHERE", PtNo, IpNo, PdCode, DoCode, PrSlno, PaCode)
        End Function

        Public Sub CancelPathologyRequest(ByVal PtNo As String, ByVal IpNo As String, ByVal DoCode As String, ByVal PdCode As String, ByVal PrSlno As String, ByVal PaCode As Integer)
            FindRequest("UPDATE pathology SET cancelled = TRUE WHERE", PtNo, IpNo, PdCode, DoCode, PrSlno, PaCode)
        End Sub

        ' A request by its PA_CODE when one is given, else by the procedure request it was made for.
        Private Function FindRequest(ByVal Sql As String, ByVal PtNo As String, ByVal IpNo As String, ByVal PdCode As String, ByVal DoCode As String, ByVal PrSlno As String, ByVal PaCode As Integer) As DataTable
            ' A positive code alone decides, so the other keys may be blank. Otherwise all five
            ' keys must equal stored values, and a NULL pd_code never compares equal, so a request
            ' saved without a procedure code is found only by its code.
            If PaCode > 0 Then
                Return GetDataTable(Sql & " NOT cancelled AND pa_code = @p0", PaCode)
            End If
            Return GetDataTable(Sql & " NOT cancelled AND pt_no = @p0 AND ip_no = @p1 AND pd_code = @p2 AND do_code = @p3 AND pr_slno = @p4",
                                PtNo, IpNo, PdCode, DoCode, PrSlno)
        End Function

        ' Where is the page's own fragment, starting with " AND ".
        Public Function SearchPathologyRequest(ByVal Where As String) As DataTable
            ' Where goes into the SQL text right after NOT pathology.cancelled, so it must begin
            ' with AND; rows come newest code first, with req_date as DD/MM/YYYY text.
            Return GetDataTable("SELECT to_char(pathology.req_date, 'DD/MM/YYYY') AS reqdate, pathology.pt_no, pathology.ip_no, pathology.pa_code," &
                " patient.ptc_title AS sac_alias, patient.ptc_ptname, pathology.pa_history" &
                " FROM pathology JOIN patient ON patient.pt_no = pathology.pt_no WHERE NOT pathology.cancelled" & Where &
                " ORDER BY pathology.pa_code DESC")
        End Function
    End Class
End Namespace
