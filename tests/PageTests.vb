''' <summary>
''' Drives the running page over HTTP through Site, as a browser would: first load, search
''' postbacks, the loadPatdetails and PostponePreponeSurg page methods, the notes button, the
''' redirect without a session and the log entry. Signed-in tests use HO1 and OUT1 with a given
''' surgeon code. The postpone test writes remarks, a request date and status POR to booking 5 in
''' the shared database, so later reads of that booking see them.
''' </summary>
Public Class PageTests
    ''' <summary>
    ''' Formatted with the invariant culture so it matches the page's dd/MM/yyyy text on any test
    ''' machine.
    ''' </summary>
    Private Shared ReadOnly Today As String = Date.Today.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture)

    <Fact>
    Public Sub OpenSchedule_ShowsTodaysBookingsOfTheOutlet()
        Dim html As String = Site.SignedIn("DR01", "?Module=OT&FormCode=SN01").Html
        Assert.Contains("Postpone Surgery Schedule", html)
        Assert.Contains("DivSelHeader LGBorder", html)
        ' On first load the date box is ticked and CurDate holds today.
        Assert.Matches("id=""chkDate"" type=""checkbox"" checked=""checked""[^>]*/>[\s\S]*id=""CurDate""[^>]*value=""" & Today & """", html)
        Assert.Contains(">St. Mary General Hospital</h1>", html)
        Assert.Contains("12 Hill Road<br/>Park Street", html)
        Assert.Contains("<thead>", html)
        ' One status span per row: today's four OUT1 bookings.
        Assert.Equal(4, Regex.Matches(html, "<span id=""spnstatus"">").Count)
        Assert.Contains(Today & " 04:00 PM", html)
        Assert.Contains(">CAN</span>", html)
        Assert.DoesNotContain(Today & " 08:00 AM", html)
        Dim buttons As List(Of String) = Site.PostponeButtons(html)
        ' Only three of the four rows carry a Postpone button, which holds its booking serial in
        ' data-slno and remarks in data-rmks.
        Assert.Equal({"1", "2", "3"}, buttons.Select(Function(b) Site.Attribute(b, "data-slno")))
        Assert.Equal("Awaiting lab report", Site.Attribute(buttons(2), "data-rmks"))
        Assert.Contains("var Module = 'OT';", html)
        ' Apostrophes are written as &#39; in the single-quoted title and in the text, so they
        ' cannot end the attribute.
        Assert.Contains("title='RAHUL D&#39;SOUZA'>RAHUL D&#39;SOUZA</span>", html)
        Assert.Contains("title='Baker&#39;s Cyst Excision'>Baker&#39;s Cyst Excision</span>", html)
    End Sub

    <Fact>
    Public Sub OpenSchedule_TheatreModuleListsTheSignedInSurgeonsBookings()
        Dim html As String = Site.SignedIn("DR02", "?Module=TH&FormCode=SN01").Html
        ' The TH module lists only the signed-in surgeon's bookings, in start order.
        Assert.Equal({"0000001002", "0000001004"}, Regex.Matches(html, "<span>(\d{10})</span>").Cast(Of Match).Select(Function(m) m.Groups(1).Value))
    End Sub

    <Fact>
    Public Sub WithoutSignIn_SendsTheBrowserToSignIn()
        ' Redirects are not followed, so the 302 itself can be checked.
        Dim response As HttpResponseMessage = New Site(followRedirects:=False).Client.GetAsync(Site.BaseUrl & Site.PagePath & "?Module=OT").Result
        Assert.Equal(HttpStatusCode.Found, response.StatusCode)
        Assert.StartsWith("/Login.aspx?ReturnUrl=%2fEMR%2fPostponeSurgerySchedule.aspx%3fModule%3dOT", response.Headers.Location.OriginalString)
        Assert.DoesNotContain("spnstatus", response.Content.ReadAsStringAsync().Result)
    End Sub

    <Fact>
    Public Sub Search_ByShortPatientNumberOnAnyDayOrByDay()
        Dim page As Site = Site.SignedIn("DR01", "?Module=OT")
        ' With the date box unticked and hidDate empty, the short patient number is the only
        ' filter; it is expected back padded, with that patient's two bookings from any day.
        Dim byPatient As String = page.AsyncPostBack("btnSearch", New Dictionary(Of String, String) From {
            {"__EVENTTARGET", "btnSearch"}, {"txtPatientID", "1001"}, {"chkDate", Nothing}, {"hidDate", ""}})
        Assert.Contains("value=""0000001001""", byPatient)
        Assert.Equal(2, Regex.Matches(byPatient, "<span id=""spnstatus"">").Count)
        Assert.Equal(2, Regex.Matches(byPatient, "<span>0000001001</span>").Count)
        Assert.Contains("scrolltbl();", byPatient)
        Dim dayWithoutBookings As String = page.AsyncPostBack("btnSearch", New Dictionary(Of String, String) From {
            {"__EVENTTARGET", "btnSearch"}, {"hidDate", "01/01/2001"}})
        Assert.Contains("No results found..", dayWithoutBookings)
        Assert.DoesNotContain("spnstatus", dayWithoutBookings)
    End Sub

    <Fact>
    Public Sub Search_WithoutPatientOrDate_Warns()
        Dim page As Site = Site.SignedIn("DR01", "?Module=OT")
        Dim noDate As String = page.AsyncPostBack("btnSearch", New Dictionary(Of String, String) From {
            {"__EVENTTARGET", "btnSearch"}, {"chkDate", Nothing}, {"hidDate", ""}})
        ' No patient and no date gives this warning.
        Assert.Contains("ShowError('Warning', 'Please enter patient # or date');", noDate)
        Dim dateUnticked As String = page.AsyncPostBack("btnSearch", New Dictionary(Of String, String) From {
            {"__EVENTTARGET", "btnSearch"}, {"chkDate", Nothing}})
        ' With hidDate kept from the page but the box unticked, the warning asks for a patient
        ' number or name instead.
        Assert.Contains("ShowError('Warning', 'Please enter patient # or patient name');", dateUnticked)
        Assert.DoesNotContain("spnstatus", dateUnticked)
    End Sub

    <Fact>
    Public Sub LoadPatdetails_AnswersTheConvertedNumberAndName()
        Dim page As Site = Site.SignedIn("DR01", "?Module=OT")
        ' The short number is padded before lookup; an unknown one still comes back padded, with a
        ' null name.
        Assert.Contains("""Ptno"":""0000001002"",""Ptname"":""ANNA GEORGE""", page.PageMethod("loadPatdetails", "{""ptno"":""1002""}"))
        Assert.Contains("""Ptno"":""0000000999"",""Ptname"":null", page.PageMethod("loadPatdetails", "{""ptno"":""999""}"))
        Assert.DoesNotContain("ANNA GEORGE", New Site(followRedirects:=False).PageMethod("loadPatdetails", "{""ptno"":""1002""}"))
    End Sub

    <Fact>
    Public Sub AddNotes_OpensTheNotesFormOfTheBooking()
        Dim page As Site = Site.SignedIn("DR01", "?Module=NS&FormCode=SN01")
        Assert.DoesNotContain("DivinvHead", page.Html)
        Assert.DoesNotContain("DivRightCloseButton", page.Html)
        Assert.Contains("DivSelHeaderNS LGBorder", page.Html)
        Assert.Contains(">Status</th><th scope=""col"">Add Notes</th>", page.Html)
        ' The NS module shows an Add Notes column instead of Postpone buttons.
        Assert.Empty(Site.PostponeButtons(page.Html))
        ' ctl03 is the second data row, since GridView rows are numbered from ctl02; its saved
        ' notes give VisitNo and serial=1, matching the icn_slno of 1 in BllTests.
        Dim outPatientWithNotes As String = page.AsyncPostBack("SurgeryList$ctl03$btnNew", New Dictionary(Of String, String) From {{"SurgeryList$ctl03$btnNew", "Add Notes"}})
        Assert.Contains("OpnSurgNotes('../DynSave.aspx?FormCode=SN01&Cmodule=NS&Pt_No=0000001002&VisitNo=OP0001&serial=1&tbSlno=2');", outPatientWithNotes)
        Dim inPatient As String = page.AsyncPostBack("SurgeryList$ctl02$btnNew", New Dictionary(Of String, String) From {{"SurgeryList$ctl02$btnNew", "Add Notes"}})
        Assert.Contains("OpnSurgNotes('../DynSave.aspx?FormCode=SN01&Cmodule=NS&Pt_No=0000001001&IpNo=IP0001&tbSlno=1');", inPatient)
    End Sub

    <Fact>
    Public Sub FailedStep_IsWrittenToTheLogFile()
        Dim log As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../web/App_Data/EMR.log")
        ' Only the text appended after this length is read back as the new entry.
        Dim before As Integer = If(IO.File.Exists(log), IO.File.ReadAllText(log).Length, 0)
        ' Missing ptno makes the method log the exception and still answer with a null number.
        Assert.Contains("""Ptno"":null", Site.SignedIn("DR01", "?Module=OT").PageMethod("loadPatdetails", "{}"))
        Dim entry As String = IO.File.ReadAllText(log).Substring(before)
        Assert.Contains("Method : loadPatdetails , Exception: ", entry)
        Assert.Contains("KeyNotFoundException", entry)
    End Sub

    <Fact>
    Public Sub Postpone_RecordsTheRequestThatTheListThenShows()
        Assert.DoesNotContain("Data saved", New Site(followRedirects:=False).PageMethod("PostponePreponeSurg", "{""slno"":""5"",""Remarks"":""unsigned"",""RequestDate"":""21/12/2026 07:00 PM""}"))
        Dim page As Site = Site.SignedIn("DR01", "?Module=OT")
        ' The request is saved and answers Data saved; the spaces around the remarks are expected
        ' to be trimmed.
        Assert.Equal("{""d"":""Data saved""}", page.PageMethod("PostponePreponeSurg", "{""slno"":""5"",""Remarks"":"" patient's fever "",""RequestDate"":""20/12/2026 07:00 PM""}"))
        Dim answer As String = page.AsyncPostBack("btnSearch", New Dictionary(Of String, String) From {
            {"__EVENTTARGET", "btnSearch"}, {"txtPatientID", "0000001001"}, {"chkDate", Nothing}, {"hidDate", ""}})
        Dim button As String = Site.PostponeButtons(answer).Single(Function(b) Site.Attribute(b, "data-slno") = "5")
        Assert.Equal("patient's fever", Site.Attribute(button, "data-rmks"))
        Assert.Equal("20/12/2026 07:00 PM", Site.Attribute(button, "data-date"))
        Dim buttonAt As Integer = answer.IndexOf(button)
        ' The status is looked for only between the row's opening <tr and the button, so another
        ' row's POR cannot satisfy it.
        Dim rowAt As Integer = answer.LastIndexOf("<tr", buttonAt)
        Assert.Contains(">POR</span>", answer.Substring(rowAt, buttonAt - rowAt))
    End Sub

    <Fact>
    Public Sub Postpone_UnknownBookingOrNoDate_AnswersEmpty()
        Dim page As Site = Site.SignedIn("DR01", "?Module=OT")
        ' An unknown serial updates no row and an empty date is refused; both answer an empty
        ' string.
        Assert.Equal("{""d"":""""}", page.PageMethod("PostponePreponeSurg", "{""slno"":""99999"",""Remarks"":""x"",""RequestDate"":""20/12/2026 07:00 PM""}"))
        Assert.Equal("{""d"":""""}", page.PageMethod("PostponePreponeSurg", "{""slno"":""4"",""Remarks"":""x"",""RequestDate"":""""}"))
    End Sub
End Class
