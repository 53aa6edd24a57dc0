Imports Cylaza.Mediware.CAS.Core
Imports Cylaza.Mediware.CAS.Domain
Imports Xunit

' The rules that the page rests on, through the BLL classes against the database that start.sh loads.
Public Class DomainTests
    Private ReadOnly Micro As New MicroBiologyBLL
    ''' <summary>
    ''' Each test gets a new instance, and rows are never deleted, so this random serial keeps
    ''' procedure lookups from matching rows of earlier runs.
    ''' </summary>
    Private ReadOnly Serial As String = Guid.NewGuid().ToString("N").Substring(0, 12)

    ''' <summary>
    ''' Without Pdcode and PrSlno the saved request counts as made outside a procedure request.
    ''' </summary>
    Friend Shared Function NewRequest(ByVal History As String, Optional ByVal PatientNo As String = "P1003", Optional ByVal Pdcode As String = Nothing, Optional ByVal PrSlno As String = Nothing) As PathologyRequestDto
        Return New PathologyRequestDto With {.PatientNo = PatientNo, .Ipno = "IP5003", .DoctorCode = "D07", .Pdcode = Pdcode, .PrSlno = PrSlno,
            .History = History, .OperationDate = #12/10/2026#, .Specimen = "Biopsy", .SpecimenNine = "Node 9", .Comments = "Urgent"}
    End Function

    Friend Shared Function Search(ByVal PatientNo As String) As DataTable
        ' Mirrors the page's fragment; unquoted PATHOLOGY and PD_CODE fold to lower case in
        ' PostgreSQL, so they name the same table and column.
        Return New MicroBiologyBLL().SearchPathologyRequest(" AND PATHOLOGY.pt_no = '" & PatientNo & "' AND PD_CODE is null AND PR_SLNO is null")
    End Function

    <Fact>
    Public Sub SavedRequestIsFoundByItsCodeWithItsFields()
        ' Blank keys with a positive code make the lookup go by code alone. DataRow lookups by
        ' name ignore case, so PA_HISTORY finds pa_history.
        Dim row As DataRow = Micro.GetPathologyRequest("", "", "", "", "", Micro.SavPathologyRequest(NewRequest("Saved"))).Rows(0)
        Assert.Equal("Saved", row("PA_HISTORY"))
        Assert.Equal(#12/10/2026#, row("SURGERY_DATE"))
        Assert.Equal("Biopsy", row("PA_SPECMEN"))
        Assert.Equal("Node 9", row("PA_SPEC9"))
        Assert.Equal("Urgent", row("COMMENTS"))
        ' RadioFindngs was never set, so Nothing went in as NULL.
        Assert.True(IsDBNull(row("PA_RADIOLOGY")))
    End Sub

    <Fact>
    Public Sub RequestOfAProcedureIsFoundByThatProcedureAlone()
        Dim code As Integer = Micro.SavPathologyRequest(NewRequest("Procedure", , "PD1", Serial))
        Assert.Equal(code, Micro.GetPathologyRequest("P1003", "IP5003", "PD1", "D07", Serial, 0).Rows(0)("PA_CODE"))
        ' Changing the procedure code, or on the next line the doctor, finds nothing.
        Assert.Equal(0, Micro.GetPathologyRequest("P1003", "IP5003", "PD2", "D07", Serial, 0).Rows.Count)
        Assert.Equal(0, Micro.GetPathologyRequest("P1003", "IP5003", "PD1", "D08", Serial, 0).Rows.Count)
    End Sub

    <Fact>
    Public Sub UpdateReplacesTheFieldsOfALiveRequestOnly()
        Dim code As Integer = Micro.SavPathologyRequest(NewRequest("Before"))
        Dim changed As PathologyRequestDto = NewRequest("After")
        ' A default date clears surgery_date on update.
        changed.OperationDate = Nothing
        Assert.True(Micro.UpdatePathologyRequest(changed, code))
        Dim row As DataRow = Micro.GetPathologyRequest("", "", "", "", "", code).Rows(0)
        Assert.Equal("After", row("PA_HISTORY"))
        Assert.True(IsDBNull(row("SURGERY_DATE")))
        ' The Nothing keys are ignored because the code is positive.
        Micro.CancelPathologyRequest("P1003", "IP5003", "D07", Nothing, Nothing, code)
        ' The cancelled row fails NOT cancelled, so no row returns and the update reports False.
        Assert.False(Micro.UpdatePathologyRequest(NewRequest("Too late"), code))
    End Sub

    <Fact>
    Public Sub CancelledRequestNoLongerLoadsOrLists()
        Dim code As Integer = Micro.SavPathologyRequest(NewRequest("Cancelled"))
        Micro.CancelPathologyRequest("P1003", "IP5003", "D07", Nothing, Nothing, code)
        Assert.Equal(0, Micro.GetPathologyRequest("", "", "", "", "", code).Rows.Count)
        Assert.Empty(Search("P1003").Select("pa_code = " & code))
    End Sub

    <Fact>
    Public Sub PageSearchListsThePatientsRequestsMadeOutsideAProcedureRequest()
        ' Empty strings are saved as NULL, so this one counts as outside; inside has a procedure
        ' and otherPatient is P1001.
        Dim outside As Integer = Micro.SavPathologyRequest(NewRequest("Outside", , "", ""))
        Dim inside As Integer = Micro.SavPathologyRequest(NewRequest("Inside", , "PD1", Serial))
        Dim otherPatient As Integer = Micro.SavPathologyRequest(NewRequest("Other", "P1001"))
        Dim found As DataTable = Search("P1003")
        Dim row As DataRow = found.Select("pa_code = " & outside).Single()
        Assert.Equal("MS.", row("SAC_ALIAS"))
        Assert.Equal("RIYA THOMAS", row("PTC_PTNAME"))
        ' Expects req_date to hold the day of saving, formatted by to_char.
        Assert.Equal(Today.ToString("dd/MM/yyyy"), row("REQDATE"))
        Assert.Empty(found.Select("pa_code IN (" & inside & ", " & otherPatient & ")"))
    End Sub

    <Fact>
    Public Sub PatientLookupGivesTitleSexAndAgeAndRefusesAnUnknownNumber()
        Dim row As DataRow = New PatientBLL().GetPatientById("P1001", "", "", "", "").Rows(0)
        Assert.Equal("MR.", row("PTC_TITLE"))
        Assert.Equal("JOHN MATHEW", row("PTC_PTNAME"))
        Assert.Equal("M", row("PTC_SEX"))
        ' The years and months of age follow from P1001's stored birth date and today.
        Assert.Equal(40, row("PTN_YEARAGE"))
        Assert.Equal(3, row("PTN_MONTHAGE"))
        Assert.Throws(Of ArgumentException)(Function() New PatientBLL().GetPatientById("P9999", "", "", "", ""))
    End Sub

    <Fact>
    Public Sub BedLookupGivesTheAdmissionsBedAndRoom()
        Dim row As DataRow = New InPatientBLL().GetPatientBedInfoById("IP5002", "").Rows(0)
        ' Column names are matched without regard to case; bed_code arrives under its alias
        ' bedcode.
        Assert.Equal(#12/3/2026 6:05:00 PM#, row("Admission_Date"))
        Assert.Equal("NS 3 - Gynaecology", row("Nursing_Station"))
        Assert.Equal("305", row("Bed_Number"))
        Assert.Equal("B305", row("BedCode"))
        Assert.Equal("General Ward", row("Room_Type"))
        ' A NULL rmc_desc comes back as DBNull.
        Assert.True(IsDBNull(row("RMC_DESC")))
    End Sub

    <Fact>
    Public Sub ConvertToDateReadsDayMonthYearAndLeavesOtherTextUnread()
        Dim value As Date
        Dim genFunc As New GenFunction
        ' Read as day 3 of November.
        genFunc.ConvertToDate("03/11/2026", value, "dd/MM/yyyy")
        Assert.Equal(#11/3/2026#, value)
        ' A failed parse resets value to Date.MinValue rather than keeping 3 November.
        genFunc.ConvertToDate("11/31/2026", value, "dd/MM/yyyy")
        Assert.Equal(Date.MinValue, value)
    End Sub
End Class
