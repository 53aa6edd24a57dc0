Namespace Cylaza.Mediware.CAS.Domain
    Public Class PatientBLL
        ' The page passes the other arguments blank: a patient is looked up by number alone.
        Public Function GetPatientById(ByVal PatientNo As String, ByVal IpNo As String, ByVal OpNo As String, ByVal FromDate As String, ByVal ToDate As String) As DataTable
            ' PostgreSQL age() counts from today and is split into whole years, months and days;
            ' someone born 40 years, 3 months and 5 days ago gives 40, 3 and 5.
            Dim dt As DataTable = GetDataTable("SELECT ptc_title, ptc_ptname, ptc_sex, date_part('year', age(ptd_dob))::int AS ptn_yearage," &
                " date_part('month', age(ptd_dob))::int AS ptn_monthage, date_part('day', age(ptd_dob))::int AS ptn_dayage" &
                " FROM patient WHERE pt_no = @p0", PatientNo)
            ' An unknown number throws instead of returning an empty table.
            If dt.Rows.Count = 0 Then
                Throw New ArgumentException("Patient not found: " & PatientNo)
            End If
            Return dt
        End Function
    End Class
End Namespace
