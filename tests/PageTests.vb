Imports System.IO
Imports Cylaza.Mediware.CAS.Domain
Imports Xunit

' What a nurse does on the page, over HTTP against the site that start.sh serves, posting back as the browser does.
Public Class PageTests
    ''' <summary>
    ''' Query strings that open the page for an admission: patient, IP number, admission date and
    ''' doctor.
    ''' </summary>
    Private Const Patient1 As String = "Pt_No=P1001&IpNo=IP5001&AdmitDate=01/12/2026&DoCode=D01"
    Private Const Patient3 As String = "Pt_No=P1003&IpNo=IP5003&AdmitDate=10/12/2026&DoCode=D07"
    Private ReadOnly Micro As New MicroBiologyBLL
    ''' <summary>
    ''' xUnit makes a new instance per test, so each test gets its own serial.
    ''' </summary>
    Private ReadOnly Serial As String = Guid.NewGuid().ToString("N").Substring(0, 12)

    ''' <summary>
    ''' Fills the history, the date and the fifth specimen box, then posts back as a click on
    ''' btSave; the returned page holds the response to that save.
    ''' </summary>
    Private Function SavedFromPage(ByVal Query As String, ByVal History As String) As PageClient
        Dim page As New PageClient(Query)
        page.Fields("txtHCF") = History
        page.Fields("txtDate") = "10/12/2026"
        page.Fields("txtTS5") = "Node 5"
        page.PostBack("btSave")
        Return page
    End Function

    <Fact>
    Public Sub OpenShowsTheAdmittedPatientsHeader()
        Dim page As New PageClient(Patient1)
        Assert.Equal("P1001", page.Inner("divLbl_pId"))
        ' The stored upper-case title and name show in title case, followed by sex and age in
        ' years and months.
        Assert.StartsWith("Mr. John Mathew&nbsp;,&nbsp;  <span>Male / 40Y 3M", page.Inner("divLbl_PatientName"))
        Assert.Equal("IP5001", page.Inner("divLbl_IpNo"))
        Assert.Equal("01/12/2026 09:30:00 AM", page.Inner("divLbl_AdmitDate"))
        Assert.Equal("NS 2 - Surgical", page.Inner("divLbl_NursingStation"))
        Assert.Equal("214-A", page.Inner("divLbl_BedNo"))
        ' The bed code rides in a data attribute next to the bed number shown.
        Assert.Contains("data-bedcode=""B214""", page.Tag("divLbl_BedNo"))
        Assert.Equal("Semi Private", page.Inner("divLbl_RoomType"))
        Assert.Equal("Twin sharing, window side", page.Inner("Div_Room"))
        ' With no request loaded Delete is disabled, and without CallFrom=PDREQ there is no dialog
        ' close button.
        Assert.Contains("disabled", page.Tag("btnDelete"))
        Assert.Null(page.Inner("btnDialogClose"))
        Assert.Contains("Adjustpathology();", page.Html)
    End Sub

    <Fact>
    Public Sub HeaderOfAPatientWithAgeInDaysAndNoRoomDescription()
        Dim page As New PageClient("Pt_No=P1002&IpNo=IP5002&AdmitDate=03/12/2026&DoCode=D01")
        ' The age here shows years and days only; the day count depends on today, hence the
        ' pattern.
        Assert.Matches("^Mrs\. Anna George&nbsp;,&nbsp;  <span>Female / 28Y \d+D</span>$", page.Inner("divLbl_PatientName"))
        ' A NULL room description leaves Div_Room empty.
        Assert.Equal("", page.Inner("Div_Room"))
    End Sub

    <Fact>
    Public Sub MarkupInAStoredNameShowsAsTextInTheHeaderAndTheFindList()
        ' ON CONFLICT DO NOTHING lets the test run again against the same database.
        Using con As New Npgsql.NpgsqlConnection(Configuration.ConfigurationManager.ConnectionStrings("Mediware").ConnectionString),
              cmd As New Npgsql.NpgsqlCommand("INSERT INTO patient VALUES ('P1004', 'MS.', 'LEELA <B>NAIR</B>', 'F', '1980-01-01') ON CONFLICT DO NOTHING", con)
            con.Open()
            cmd.ExecuteNonQuery()
        End Using
        Micro.SavPathologyRequest(DomainTests.NewRequest("Listed", "P1004"))
        Dim page As New PageClient("Pt_No=P1004&IpNo=IP5001&AdmitDate=01/12/2026&DoCode=D01")
        ' The header shows the name encoded and in title case; the Find list, after the post back,
        ' shows it encoded and as stored.
        Assert.StartsWith("Ms. Leela &lt;B&gt;Nair&lt;/B&gt;&nbsp;", page.Inner("divLbl_PatientName"))
        page.PostBack("btnViewPrevious")
        Assert.Contains("MS. LEELA &lt;B&gt;NAIR&lt;/B&gt;</span>", page.Html)
    End Sub

    <Fact>
    Public Sub MissingOrUnknownPatientLeavesTheHeaderBlankAndIsLogged()
        ' The site's log file, reached from the test output folder; only text written after its
        ' current length is checked.
        Dim log As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../site/App_Data/ErrorLog.txt")
        Dim logged As Long = If(File.Exists(log), New FileInfo(log).Length, 0)
        ' An unknown patient and a missing Pt_No both leave the header blank while the form still
        ' renders.
        For Each query As String In {"Pt_No=P9999&IpNo=IP5001&AdmitDate=01/12/2026&DoCode=D01", "IpNo=IP5001"}
            Dim page As New PageClient(query)
            Assert.Equal("", page.Inner("divLbl_pId"))
            Assert.Equal("", page.Inner("divLbl_IpNo"))
            Assert.Equal("", page.Inner("divLbl_BedNo"))
            Assert.Contains("id=""btSave""", page.Html)
        Next
        Dim added As String = File.ReadAllText(log).Substring(CInt(logged))
        Assert.Contains("Patient not found: P9999", added)
        ' The missing Pt_No shows in the log as a NullReferenceException.
        Assert.Contains("NullReferenceException", added)
    End Sub

    <Fact>
    Public Sub OpenFromAProcedureRequestLoadsItsRequest()
        Dim code As Integer = Micro.SavPathologyRequest(DomainTests.NewRequest("From procedure", , "PD1", Serial))
        ' CallFrom=PDREQ with Pdcode and PrSlno makes the page look the request up by its
        ' procedure request keys.
        Dim page As New PageClient(Patient3 & "&CallFrom=PDREQ&Pdcode=PD1&PrSlno=" & Serial)
        ' hidPageMode holds the PA_CODE of the loaded request and is empty when none is loaded.
        Assert.Equal(code.ToString(), page.Fields("hidPageMode"))
        Assert.Equal("From procedure", page.Fields("txtHCF"))
        Assert.Equal("10/12/2026", page.Fields("txtDate"))
        Assert.Equal("Node 9", page.Fields("txtTS9"))
        ' In this mode there is no search button, New reads Clear and the dialog close button
        ' appears.
        Assert.Null(page.Inner("btnSearch"))
        Assert.Contains("value=""Clear""", page.Tag("BtnNew"))
        Assert.NotNull(page.Inner("btnDialogClose"))
        Assert.DoesNotContain("disabled", page.Tag("btnDelete"))
        ' Today's date and the CallFrom value are written into the page's script.
        Assert.Contains("var today = '" & Today.ToString("dd/MM/yyyy") & "'", page.Html)
        Assert.Contains("if ('PDREQ' === 'PDREQ')", page.Html)
    End Sub

    <Fact>
    Public Sub ProcedureRequestWithNoStoredRequestSaysSo()
        Dim page As New PageClient(Patient3 & "&CallFrom=PDREQ&Pdcode=PD1&PrSlno=" & Serial)
        ' No request is stored for a fresh serial, so the page reports none and loads nothing.
        Assert.True(page.Shows("Info", "Could not find pathology request. "))
        Assert.Equal("", page.Fields("hidPageMode"))
        Assert.NotNull(page.Inner("btnDialogClose"))
    End Sub

    <Fact>
    Public Sub SaveStoresANewRequestAndReloadsIt()
        Dim page As PageClient = SavedFromPage(Patient3, "Saved from page")
        ' After saving, the page reloads the new request, so hidPageMode holds its code and Delete
        ' is enabled.
        Assert.True(page.Shows("Info", "Pathology Request Saved Successfully"))
        Dim code As Integer = CInt(page.Fields("hidPageMode"))
        Assert.Equal("Saved from page", page.Fields("txtHCF"))
        Assert.Equal("10/12/2026", page.Fields("txtDate"))
        Assert.Equal("Node 5", page.Fields("txtTS5"))
        Assert.DoesNotContain("disabled", page.Tag("btnDelete"))
        ' DomainTests.Search finds it among P1003's requests made outside a procedure request.
        Assert.Single(DomainTests.Search("P1003").Select("pa_code = " & code))
    End Sub

    <Fact>
    Public Sub SaveOfAnEmptyFormStoresNothing()
        Dim page As New PageClient(Patient3)
        ' With no field filled, saving warns and stores nothing.
        page.PostBack("btSave")
        Assert.True(page.Shows("Warning", "Please Enter Details.."))
        Assert.Equal("", page.Fields("hidPageMode"))
    End Sub

    <Fact>
    Public Sub SaveOfTheLoadedRequestUpdatesIt()
        Dim page As PageClient = SavedFromPage(Patient3, "First")
        Dim code As Integer = CInt(page.Fields("hidPageMode"))
        page.Fields("txtHCF") = "Second"
        ' A blank date on update clears the stored surgery date.
        page.Fields("txtDate") = ""
        page.PostBack("btSave")
        Assert.True(page.Shows("Info", "Pathology Request Updated Successfully"))
        Dim row As DataRow = Micro.GetPathologyRequest("", "", "", "", "", code).Rows(0)
        Assert.Equal("Second", row("PA_HISTORY"))
        Assert.True(IsDBNull(row("SURGERY_DATE")))
    End Sub

    <Fact>
    Public Sub UpdateOfARequestCancelledMeanwhileIsNotSaved()
        Dim page As PageClient = SavedFromPage(Patient3, "Cancelled meanwhile")
        ' Cancelled behind the page's back; the page still holds the code, but the update finds no
        ' live row.
        Micro.CancelPathologyRequest("P1003", "IP5003", "D07", Nothing, Nothing, CInt(page.Fields("hidPageMode")))
        page.PostBack("btSave")
        Assert.True(page.Shows("Info", "Pathology Request Not Saved"))
    End Sub

    <Fact>
    Public Sub DeleteCancelsTheLoadedRequest()
        Dim page As PageClient = SavedFromPage(Patient3, "To delete")
        Dim code As Integer = CInt(page.Fields("hidPageMode"))
        ' Delete cancels the row, clears the form and hidPageMode and disables Delete again.
        page.PostBack("btnDelete")
        Assert.True(page.Shows("Info", "Pathology Request Deleted Successfully"))
        Assert.Equal("", page.Fields("txtHCF"))
        Assert.Equal("", page.Fields("hidPageMode"))
        Assert.Contains("disabled", page.Tag("btnDelete"))
        Assert.Equal(0, Micro.GetPathologyRequest("", "", "", "", "", code).Rows.Count)
    End Sub

    <Fact>
    Public Sub DeleteWithNoRequestLoadedAsksForOne()
        Dim page As New PageClient(Patient3)
        ' With hidPageMode empty there is nothing to cancel.
        page.PostBack("btnDelete")
        Assert.True(page.Shows("Info", "Please Load Pathology Request"))
    End Sub

    <Fact>
    Public Sub NewClearsTheFormAndForgetsTheRequest()
        Dim page As PageClient = SavedFromPage(Patient3, "To forget")
        page.PostBack("BtnNew")
        Assert.Equal("", page.Fields("txtHCF"))
        Assert.Equal("", page.Fields("txtDate"))
        Assert.Equal("", page.Fields("hidPageMode"))
        Assert.Contains("disabled", page.Tag("btnDelete"))
    End Sub

    <Fact>
    Public Sub ClearOfAProcedureRequestKeepsTheRequestLoaded()
        Dim code As Integer = Micro.SavPathologyRequest(DomainTests.NewRequest("Kept", , "PD1", Serial))
        Dim page As New PageClient(Patient3 & "&CallFrom=PDREQ&Pdcode=PD1&PrSlno=" & Serial)
        ' Opened from a procedure request, Clear empties the fields yet keeps the request's code,
        ' so Delete stays enabled.
        page.PostBack("BtnNew")
        Assert.Equal("", page.Fields("txtHCF"))
        Assert.Equal(code.ToString(), page.Fields("hidPageMode"))
        Assert.DoesNotContain("disabled", page.Tag("btnDelete"))
    End Sub

    <Fact>
    Public Sub FindListsEarlierRequestsTenToAPage()
        Dim codes As New List(Of Integer)
        ' Eleven requests, one more than a page of the list holds.
        For i As Integer = 1 To 11
            codes.Add(Micro.SavPathologyRequest(DomainTests.NewRequest("Earlier " & i, "P1002")))
        Next
        ' Linked to a procedure, so it must never be listed.
        Dim inside As Integer = Micro.SavPathologyRequest(DomainTests.NewRequest("Inside", "P1002", "PD1", Serial))
        Dim page As New PageClient("Pt_No=P1002&IpNo=IP5002&AdmitDate=03/12/2026&DoCode=D01")
        page.PostBack("btnViewPrevious")
        ' Newest first: the last ten codes saved, in reverse order; the first one saved falls to
        ' page two.
        Assert.Equal(codes.AsEnumerable().Reverse().Take(10), page.ListedCodes())
        ' The Find list shows the name as stored, in upper case.
        Assert.Contains("MRS. ANNA GEORGE", page.Html)
        Assert.Contains("<td align=""left"">Earlier 11</td>", page.Html)
        page.PostBack("grdPatients", "Page$2")
        Assert.Contains(codes(0), page.ListedCodes())
        Assert.DoesNotContain(inside, page.ListedCodes())
    End Sub

    <Fact>
    Public Sub FindWithNoEarlierRequestSaysSo()
        ' P9999 has no requests at all.
        Dim page As New PageClient("Pt_No=P9999&IpNo=IP5001&AdmitDate=01/12/2026&DoCode=D01")
        page.PostBack("btnViewPrevious")
        Assert.True(page.Shows("Info", "Could not find pathology request. "))
        Assert.Empty(page.ListedCodes())
    End Sub

    <Fact>
    Public Sub RequestPickedFromTheListFillsTheForm()
        Dim code As Integer = Micro.SavPathologyRequest(DomainTests.NewRequest("Picked", "P1001"))
        Dim page As New PageClient(Patient1)
        page.PostBack("btnViewPrevious")
        ' A pick is posted as hidSlno holding the request code, with btnadvsav as the event
        ' target.
        page.Fields("hidSlno") = code.ToString()
        page.PostBack("btnadvsav")
        Assert.Equal("Picked", page.Fields("txtHCF"))
        Assert.Equal("Urgent", page.Fields("txtComents"))
        Assert.Equal(code.ToString(), page.Fields("hidPageMode"))
        Assert.DoesNotContain("disabled", page.Tag("btnDelete"))
        ' After a pick the page's script hides the search panel.
        Assert.Contains("$('#divPathologySearch').css('display', 'none');", page.Html)
    End Sub
End Class
