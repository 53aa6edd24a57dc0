Imports System.IO
Imports System.Web
Imports System.Web.UI.WebControls
Imports System.Web.UI
Imports System.Web.UI.HtmlControls

Partial Class NS_PathologyRequest
    Inherits System.Web.UI.Page
#Region "Page Events"
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim ObjDoctorBLL As New Cylaza.Mediware.CAS.Domain.DoctorBLL
        Dim objGenFunc As New GenFunction
        If Not IsPostBack Then
            btnDelete.Disabled = True
            LoadInPatientInfo()
            ' Only a "PDREQ" caller gets an existing request loaded, keyed by the query-string
            ' values with PACODE 0. Search is then hidden and the New button becomes Clear, which
            ' BtnNew_Click treats differently.
            If Request("CallFrom") = "PDREQ" Then
                Me.LoadPathologyrequestForm(Request("Pt_No"), Request("IpNo"), Request("Pdcode"), Request("DoCode"), Request("PrSlno"), 0)
                btnSearch.Visible = False
                BtnNew.Value = "Clear"
            Else
                DivRightCloseButton.Visible = False
            End If
        End If
        ' This is outside the IsPostBack check, so the client layout script is registered on every
        ' request, postbacks included.
        objGenFunc.RunScript(Me, "Adjustpathology();", False)
    End Sub
#End Region
#Region "Page Methods"
    ''' <summary>
    ''' Fills the patient header labels from the Pt_No, IpNo and AdmitDate query-string values. Any
    ''' exception is logged and swallowed, so the header can be left partly filled while the page
    ''' still renders.
    ''' </summary>
    Private Sub LoadInPatientInfo(Optional ReqNo As String = "", Optional LabCode As String = "", Optional DocCode As String = "", Optional DocName As String = "")
        Dim genderindic As String = "" '' MALE FEMALE Transgender
        Dim genfun As New GenFunction
        Dim PatientBLL As New Cylaza.Mediware.CAS.Domain.PatientBLL
        Dim InPatientBLL As New Cylaza.Mediware.CAS.Domain.InPatientBLL
        Dim Patientid, IpNo As String
        Dim AdmitDate As String
        Dim AdmitDate_dt As DateTime = Nothing
        Dim NursingStation As String
        Dim Pt_info, bed_info As New DataTable
        Dim BedNum As String
        Dim RoomType As String
        Dim RoomCodeDesc As String
        Dim DocCodeinvoker As String
        Dim DoctorInCharge As Boolean = False
        ''Read the Patient Info
        Patientid = Request("Pt_No") : IpNo = Request("IpNo") : AdmitDate = Request("AdmitDate") : DocCodeinvoker = Request("DoCode")
        Try
            ' The bed lookup is nested inside this block, so bed details appear only when Pt_No is
            ' non-empty as well as IpNo.
            If Patientid.Length > 0 Then
                Pt_info = PatientBLL.GetPatientById(Patientid, "", "", "", "")
                If Pt_info.Rows.Count > 0 Then
                    ''Pid
                    divLbl_pId.InnerText = Patientid
                    ''Patient Name,Gender,Dob,Age
                    Dim PatientName As String = StrConv(Pt_info.Rows(0)("PTC_TITLE").ToString.Replace(".", "") + ". " & Pt_info.Rows(0)("PTC_PTNAME"), VbStrConv.ProperCase)
                    ' The query-string admit date is shown first and is overwritten below if a bed
                    ' record is found for IpNo.
                    divLbl_AdmitDate.InnerText = AdmitDate
                    '' Gender
                    Select Case Pt_info.Rows(0)("PTC_SEX")
                        Case "M"
                            genderindic = "Male"
                        Case "F"
                            genderindic = "Female"
                        Case "T"
                            genderindic = "Transgender"
                        Case "O"
                            genderindic = "Other"
                        Case Else
                            genderindic = "Other"
                    End Select
                    ' Zero parts are skipped, and only the year part gets " / ". For example a
                    ' male aged 34 years, 0 months, 5 days gives "Male / 34Y 5D". A female aged 0
                    ' years and 3 months gives "Female 3M".
                    If Pt_info.Rows(0)("PTN_YEARAGE") > 0 Then
                        If genderindic <> "" Then genderindic = genderindic + " / "
                        genderindic = genderindic & Pt_info.Rows(0)("PTN_YEARAGE") & "Y"
                    End If
                    If Pt_info.Rows(0)("PTN_MONTHAGE") > 0 Then
                        If genderindic <> "" Then genderindic = genderindic + " "
                        genderindic = genderindic & Pt_info.Rows(0)("PTN_MONTHAGE") & "M"
                    End If
                    If Pt_info.Rows(0)("PTN_DAYAGE") > 0 Then
                        If genderindic <> "" Then genderindic = genderindic + " "
                        genderindic = genderindic & Pt_info.Rows(0)("PTN_DAYAGE") & "D"
                    End If
                    ' Only the name is HTML-encoded. The gender and age text is inserted raw, and
                    ' it is built only from the fixed words above and the age values.
                    divLbl_PatientName.InnerHtml = HttpUtility.HtmlEncode(PatientName) + "&nbsp;,&nbsp;  <span>" + genderindic + "</span>"
                End If
                ' IpNo is displayed even when no patient row was found, because this sits outside
                ' the row-count check.
                divLbl_IpNo.InnerText = IpNo
                If (IpNo.Length > 0) Then
                    bed_info = InPatientBLL.GetPatientBedInfoById(IpNo, "")
                    If bed_info.Rows.Count > 0 Then
                        ''Admit Date
                        divLbl_AdmitDate.InnerText = genfun.GetDateString(CDate(bed_info.Rows(0)("Admission_Date")), "dd/MM/yyyy hh:mm:ss tt")
                        NursingStation = bed_info.Rows(0)("Nursing_Station") : divLbl_NursingStation.InnerText = NursingStation
                        ''Bed NO
                        BedNum = bed_info.Rows(0)("Bed_Number") : divLbl_BedNo.InnerText = BedNum
                        ' The bed code is not shown as text; it is exposed to client script
                        ' through a data-bedcode attribute.
                        divLbl_BedNo.Attributes.Add("data-bedcode", bed_info.Rows(0)("BedCode"))
                        ''Room Type
                        RoomType = bed_info.Rows(0)("Room_Type") : divLbl_RoomType.InnerText = RoomType
                        ' A DBNull room description is shown as a blank label rather than being
                        ' converted.
                        If Not IsDBNull(bed_info.Rows(0)("RMC_DESC")) Then
                            RoomCodeDesc = bed_info.Rows(0)("RMC_DESC")
                            Div_Room.InnerText = RoomCodeDesc
                        Else
                            Div_Room.InnerText = "" ''Not Defined
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            ' The method name, message and raw URL are logged; the exception is not rethrown.
            genfun.AddToLogFile("Method : " + System.Reflection.MethodBase.GetCurrentMethod().Name + " , Exception: " + ex.Message + " Exception Path : " + HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub
    ''' <summary>
    ''' In "New" mode the form is detached from any loaded request, so the next Save inserts. In
    ''' "Clear" mode, the PDREQ launch, only the fields are emptied. hidPageMode keeps the loaded
    ''' PA_CODE there, so a Save after Clear updates the same request.
    ''' </summary>
    Protected Sub BtnNew_Click(sender As Object, e As System.EventArgs) Handles BtnNew.ServerClick
        If BtnNew.Value = "New" Then
            Me.hidPageMode.Value = ""
            Me.btnDelete.Disabled = True
        End If
        Me.ClearpathRequestForm()
    End Sub
    Protected Sub btSave_Click(sender As Object, e As System.EventArgs) Handles btSave.ServerClick
        Call SavePathologyRequest()
    End Sub
    ''' <summary>
    ''' hidPageMode holds the PA_CODE of the loaded request; empty means nothing is loaded and
    ''' nothing is cancelled. After cancelling, the mode is reset so the next Save inserts a new
    ''' request.
    ''' </summary>
    Protected Sub btnDelete_Click(sender As Object, e As System.EventArgs) Handles btnDelete.ServerClick
        Dim ObjMRDChartIssueBLL As New Cylaza.Mediware.CAS.Domain.MRDChartIssueBLL
        Dim ReturnString As String
        Dim dt_Patdetails As New DataTable
        Dim patientBLL As New Cylaza.Mediware.CAS.Domain.PatientBLL
        Dim microBLL As New Cylaza.Mediware.CAS.Domain.MicroBiologyBLL
        ReturnString = ""
        If Me.hidPageMode.Value <> "" Then
            ' The cancel is keyed by the query-string identifiers plus the numeric PA_CODE from
            ' hidPageMode.
            Call microBLL.CancelPathologyRequest(Request("Pt_No"), Request("IPNo"), Request("DoCode"), Request("Pdcode"), Request("PrSlno"), CInt(hidPageMode.Value))
            RunScript("ShowError('Info','Pathology Request Deleted Successfully');")
            Call ClearpathRequestForm()
            btnDelete.Disabled = True
            Me.hidPageMode.Value = ""
        Else
            RunScript("ShowError('Info','Please Load Pathology Request');")
        End If
    End Sub
    Protected Sub btnViewPrevious_Click(sender As Object, e As System.EventArgs) Handles btnViewPrevious.ServerClick
        LoadPathologyRequests()
    End Sub
    ''' <summary>
    ''' Fills the previous-requests grid for the current patient. The filter text is passed to
    ''' SearchPathologyRequest as an extra condition starting with " AND". It keeps only rows whose
    ''' PD_CODE and PR_SLNO are null.
    ''' </summary>
    Private Sub LoadPathologyRequests()
        Dim ObjMRDChartIssueBLL As New Cylaza.Mediware.CAS.Domain.MRDChartIssueBLL
        Dim ReturnString As String
        Dim dt_Patdetails As New DataTable
        Dim patientBLL As New Cylaza.Mediware.CAS.Domain.PatientBLL
        Dim microBLL As New Cylaza.Mediware.CAS.Domain.MicroBiologyBLL
        ReturnString = ""
        ' Single quotes in Pt_No are doubled so the value stays inside its quoted literal. For
        ' example AB'1 becomes 'AB''1'.
        ReturnString = ReturnString & " AND PATHOLOGY.pt_no = '" & Replace(Request("Pt_No"), "'", "''") & "' AND PD_CODE is null AND PR_SLNO is null"
        dt_Patdetails = microBLL.SearchPathologyRequest(ReturnString)
        ' Both branches bind, so an empty result also clears any rows shown earlier; only the
        ' message differs.
        If dt_Patdetails.Rows.Count > 0 Then
            grdPatients.DataSource = dt_Patdetails
            grdPatients.DataBind()
        Else
            grdPatients.DataSource = dt_Patdetails
            grdPatients.DataBind()
            RunScript("ShowError('Info','Could not find pathology request. ');")
        End If
    End Sub
    ''' <summary>
    ''' The grid keeps no data between postbacks, so changing page re-runs the search with the new
    ''' PageIndex.
    ''' </summary>
    Protected Sub grdPatients_PageIndexChanging(ByVal sender As Object, ByVal e As GridViewPageEventArgs) Handles grdPatients.PageIndexChanging
        grdPatients.PageIndex = e.NewPageIndex
        LoadPathologyRequests()
    End Sub
    ''' <summary>
    ''' Loads the request picked from the search grid by the PA_CODE held in hidSlno. Pdcode and
    ''' PrSlno are passed empty so only patient, admission, doctor and PA_CODE select it. The search
    ''' panel is then hidden on the client.
    ''' </summary>
    Protected Sub btnadvsav_ServerClick(sender As Object, e As System.EventArgs) Handles btnadvsav.ServerClick
        Dim genclass As New GenFunction
        Dim mic As New Cylaza.Mediware.CAS.Domain.MicroBiologyBLL
        Try
            LoadPathologyrequestForm(Request("Pt_No"), Request("IpNo"), "", Request("DoCode"), "", CInt(Me.hidSlno.Value))
            genclass.RunScript(Me, "$('#divPathologySearch').css('display', 'none');", False)
        Catch ex As Exception
            genclass.AddToLogFile("Method : " + System.Reflection.MethodBase.GetCurrentMethod().Name + " , Exception: " + ex.Message + " Exception Path : " + HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub
#End Region
#Region "Pathology Request"
    ''' <summary>
    ''' Builds a PathologyRequestDto from the query string and form fields, counting non-empty
    ''' fields in valcrossed so that an all-blank form is rejected. An empty hidPageMode inserts;
    ''' otherwise the PA_CODE in it is updated.
    ''' </summary>
    Private Sub SavePathologyRequest()
        Try
            Dim objGenFunc As New GenFunction
            Dim microBLL As New Cylaza.Mediware.CAS.Domain.MicroBiologyBLL
            Dim PathologyReq As New Cylaza.Mediware.CAS.Core.PathologyRequestDto
            Dim valcrossed As Integer = 0
            Dim dt As Date
            PathologyReq.Ipno = Request("IpNo")
            PathologyReq.PatientNo = Request("Pt_No")
            PathologyReq.DoctorCode = Request("DoCode")
            PathologyReq.Pdcode = Request("Pdcode")
            PathologyReq.PrSlno = Request("PrSlno")
            ' Apostrophes are removed rather than escaped, so "patient's" is stored as "patients".
            ' The same applies to every text field below.
            PathologyReq.History = txtHCF.Value.Replace("'", "")
            If PathologyReq.History <> "" Then
                valcrossed = valcrossed + 1
            End If
            PathologyReq.RadioFindngs = txtRF.Value.Replace("'", "")
            If PathologyReq.RadioFindngs <> "" Then
                valcrossed = valcrossed + 1
            End If
            PathologyReq.Endoscopy = txtELSF.Value.Replace("'", "")
            If PathologyReq.Endoscopy <> "" Then
                valcrossed = valcrossed + 1
            End If
            PathologyReq.ClinicalDiagnsis = txtCD.Value.Replace("'", "")
            If PathologyReq.ClinicalDiagnsis <> "" Then
                valcrossed = valcrossed + 1
            End If
            If txtDate.Value <> "" Then
                ' The date is read in dd/MM/yyyy, the same format LoadPathologyrequestForm writes
                ' back, so a loaded date saves unchanged.
                objGenFunc.ConvertToDate(txtDate.Value, dt, "dd/MM/yyyy")
                PathologyReq.OperationDate = dt
            Else
                PathologyReq.OperationDate = Nothing
            End If
            ' This compares with the type's default value, so an empty date field does not count
            ' toward valcrossed.
            If PathologyReq.OperationDate <> Nothing Then
                valcrossed = valcrossed + 1
            End If

            PathologyReq.Specimen = txtTS.Value.Replace("'", "")
            If PathologyReq.Specimen <> "" Then
                valcrossed = valcrossed + 1
            End If
            PathologyReq.SpecimenOne = txtTS1.Value.Replace("'", "")
            If PathologyReq.SpecimenOne <> "" Then
                valcrossed = valcrossed + 1
            End If
            PathologyReq.SpecimenTwo = txtTS2.Value.Replace("'", "")
            If PathologyReq.SpecimenTwo <> "" Then
                valcrossed = valcrossed + 1
            End If
            PathologyReq.SpecimenThree = txtTS3.Value.Replace("'", "")
            If PathologyReq.SpecimenThree <> "" Then
                valcrossed = valcrossed + 1
            End If
            PathologyReq.SpecimenFour = txtTS4.Value.Replace("'", "")
            If PathologyReq.SpecimenFour <> "" Then
                valcrossed = valcrossed + 1
            End If
            PathologyReq.SpecimenFive = txtTS5.Value.Replace("'", "")
            If PathologyReq.SpecimenFive <> "" Then
                valcrossed = valcrossed + 1
            End If
            PathologyReq.SpecimenSix = txtTS6.Value.Replace("'", "")
            If PathologyReq.SpecimenSix <> "" Then
                valcrossed = valcrossed + 1
            End If
            PathologyReq.SpecimenSeven = txtTS7.Value.Replace("'", "")
            If PathologyReq.SpecimenSeven <> "" Then
                valcrossed = valcrossed + 1
            End If
            PathologyReq.SpecimenEight = txtTS8.Value.Replace("'", "")
            If PathologyReq.SpecimenEight <> "" Then
                valcrossed = valcrossed + 1
            End If
            PathologyReq.SpecimenNine = txtTS9.Value.Replace("'", "")
            If PathologyReq.SpecimenNine <> "" Then
                valcrossed = valcrossed + 1
            End If
            PathologyReq.Comments = txtComents.Value.Replace("'", "")
            If PathologyReq.Comments <> "" Then
                valcrossed = valcrossed + 1
            End If
            ' One filled field is enough. For example only Comments filled gives valcrossed = 1
            ' and the save proceeds.
            If valcrossed > 0 Then
                If Me.hidPageMode.Value = "" Then
                    ' A positive id means the insert succeeded. Reloading by that id sets
                    ' hidPageMode to the new PA_CODE and enables Delete, so later Saves update
                    ' instead of inserting again. A zero or negative id shows no message.
                    Dim id As Integer = microBLL.SavPathologyRequest(PathologyReq)
                    If id > 0 Then
                        RunScript("ShowError('Info','Pathology Request Saved Successfully');")
                        LoadPathologyrequestForm(Request("Pt_No"), Request("IpNo"), Request("Pdcode"), Request("DoCode"), Request("PrSlno"), id)
                    End If
                Else
                    ' The update is matched on the PA_CODE kept in hidPageMode, not on the
                    ' query-string keys alone.
                    Dim PacodeUp As Boolean = microBLL.UpdatePathologyRequest(PathologyReq, CInt(hidPageMode.Value))
                    If PacodeUp = True Then
                        RunScript("ShowError('Info','Pathology Request Updated Successfully');")
                    Else
                        RunScript("ShowError('Info','Pathology Request Not Saved');")
                    End If
                End If
            Else
                RunScript("ShowError('Warning','Please Enter Details..');")
            End If
            ' The layout script is registered again so the client view is adjusted after this
            ' postback's changes.
            objGenFunc.RunScript(Me, "Adjustpathology();", False)
        Catch ex As Exception
            Dim objgen As GenFunction
            objgen = New GenFunction
            objgen.AddToLogFile("Method : " + System.Reflection.MethodBase.GetCurrentMethod().Name + " , Exception: " + ex.Message + " Exception Path : " + HttpContext.Current.Request.RawUrl, ex, "", "")
            ' Any failure while building or saving is logged and reported with one generic
            ' message; the form keeps what the user typed.
            RunScript("ShowError('Error','Failed to Save PathologyRequest');")
        Finally
        End Try
    End Sub
    ''' <summary>
    ''' Fetches a request and shows its first row in the form. On success hidPageMode receives
    ''' PA_CODE, which switches Save to update mode and enables Delete. When nothing matches, the
    ''' form and hidPageMode are left unchanged.
    ''' </summary>
    Private Sub LoadPathologyrequestForm(Optional ByVal Ptno As String = "", _
                                    Optional ByVal Ipno As String = "", _
                                    Optional ByVal Pdcode As String = "", _
                                    Optional ByVal DocCode As String = "", _
                                    Optional ByVal PrSlno As String = "", _
                                    Optional ByVal PACODE As Integer = 0)
        Dim microBLL As New Cylaza.Mediware.CAS.Domain.MicroBiologyBLL
        Dim objGenFunc As New GenFunction
        Dim Prslnoinv As String = Request("PrSlno")
        Dim DtPathologyReq As DataTable = microBLL.GetPathologyRequest(Ptno, Ipno, Pdcode, DocCode, PrSlno, PACODE)
        If Not DtPathologyReq Is Nothing AndAlso DtPathologyReq.Rows.Count > 0 Then
            Me.hidPageMode.Value = ""
            ' The fields are cleared first because DBNull columns below are skipped. Without this
            ' they would keep values from a previously loaded request.
            Call ClearpathRequestForm()
            Dim row As DataRow = DtPathologyReq.Rows(0)
            Me.hidPageMode.Value = row("PA_CODE")
            btnDelete.Disabled = False
            If Not IsDBNull(row("PA_HISTORY")) Then
                txtHCF.Value = row("PA_HISTORY").ToString()
            End If
            If Not IsDBNull(row("PA_RADIOLOGY")) Then
                txtRF.Value = row("PA_RADIOLOGY").ToString()
            End If
            If Not IsDBNull(row("PA_ENDOSCOPY")) Then
                txtELSF.Value = row("PA_ENDOSCOPY").ToString()
            End If
            If Not IsDBNull(row("PA_CLINICAL")) Then
                txtCD.Value = row("PA_CLINICAL").ToString()
            End If
            If Not IsDBNull(row("SURGERY_DATE")) Then
                ' The stored surgery date is shown without its time, in the dd/MM/yyyy form that
                ' SavePathologyRequest parses.
                txtDate.Value = objGenFunc.GetDateString(CDate(row("SURGERY_DATE")), "dd/MM/yyyy")
            End If
            If Not IsDBNull(row("PA_SPECMEN")) Then
                txtTS.Value = row("PA_SPECMEN").ToString()
            End If
            If Not IsDBNull(row("PA_SPEC1")) Then
                txtTS1.Value = row("PA_SPEC1").ToString()
            End If
            If Not IsDBNull(row("PA_SPEC2")) Then
                txtTS2.Value = row("PA_SPEC2").ToString()
            End If
            If Not IsDBNull(row("PA_SPEC3")) Then
                txtTS3.Value = row("PA_SPEC3").ToString()
            End If
            If Not IsDBNull(row("PA_SPEC4")) Then
                txtTS4.Value = row("PA_SPEC4").ToString()
            End If
            If Not IsDBNull(row("PA_SPEC5")) Then
                txtTS5.Value = row("PA_SPEC5").ToString()
            End If
            If Not IsDBNull(row("PA_SPEC6")) Then
                txtTS6.Value = row("PA_SPEC6").ToString()
            End If
            If Not IsDBNull(row("PA_SPEC7")) Then
                txtTS7.Value = row("PA_SPEC7").ToString()
            End If
            If Not IsDBNull(row("PA_SPEC8")) Then
                txtTS8.Value = row("PA_SPEC8").ToString()
            End If
            If Not IsDBNull(row("PA_SPEC9")) Then
                txtTS9.Value = row("PA_SPEC9").ToString()
            End If
            If Not IsDBNull(row("COMMENTS")) Then
                txtComents.Value = row("COMMENTS").ToString()
            End If
        Else
            RunScript("ShowError('Info','Could not find pathology request. ');")
        End If
        objGenFunc.RunScript(Me, "Adjustpathology();", False)
    End Sub
    ''' <summary>
    ''' Empties only the text fields. hidPageMode and the Delete button are left to the callers,
    ''' which is why BtnNew_Click and btnDelete_Click reset them themselves.
    ''' </summary>
    Private Sub ClearpathRequestForm()
        txtHCF.Value = String.Empty
        txtRF.Value = String.Empty
        txtELSF.Value = String.Empty
        txtCD.Value = String.Empty
        txtDate.Value = String.Empty
        txtTS.Value = String.Empty
        txtTS1.Value = String.Empty
        txtTS2.Value = String.Empty
        txtTS3.Value = String.Empty
        txtTS4.Value = String.Empty
        txtTS5.Value = String.Empty
        txtTS6.Value = String.Empty
        txtTS7.Value = String.Empty
        txtTS8.Value = String.Empty
        txtTS9.Value = String.Empty
        txtComents.Value = String.Empty
    End Sub
#End Region
    ''' <summary>
    ''' Registers a client script block. addScriptTag wraps the script in a jQuery document-ready
    ''' handler, and the final True argument adds the script tags.
    ''' </summary>
    Private Sub RunScript(ByVal Script As String, Optional ByVal addScriptTag As Boolean = False)
        If addScriptTag Then
            Script = "$(document).ready(function() {   " + Script + "});"
        End If
        ' Blocks with the same type and key are registered only once. The key combines the time to
        ' the second with a value from Rnd, which is in [0, 1), so several messages raised in one
        ' postback get different keys.
        ScriptManager.RegisterClientScriptBlock(Me, Me.GetType(), DateTime.Now.ToString("yyyyMMddHHmmss") + CStr(Rnd(1500)), Script, True)
    End Sub
End Class
