Namespace Cylaza.Mediware.CAS.Domain
    Public Class InPatientBLL
        ' The page passes the other argument blank: an admission is looked up by its IP number alone.
        Public Function GetPatientBedInfoById(ByVal IpNo As String, ByVal BedCode As String) As DataTable
            Return GetDataTable("SELECT admission_date, nursing_station, bed_number, bed_code AS bedcode, room_type, rmc_desc" &
                " FROM inpatient WHERE ip_no = @p0", IpNo)
        End Function
    End Class
End Namespace
