''' <summary>
''' Checks the business classes against the database's current rows: patient number padding, each
''' appointment filter on its own, the notes serial subquery and exact date parsing. The expected
''' counts depend on the bookings the database holds for OUT1 and OUT2.
''' </summary>
Public Class BllTests

    <Fact>
    Public Sub PatientNumberConvert_PadsDigitsAloneToTenCharacters()
        Dim bll As New PatientBLL
        ' Trimmed then padded; ten digits stay as they are, and letters stop padding but are
        ' upper-cased.
        Assert.Equal("0000001001", bll.PatientNumberConvert(" 1001 "))
        Assert.Equal("0000001001", bll.PatientNumberConvert("0000001001"))
        Assert.Equal("OP12", bll.PatientNumberConvert("op12"))
    End Sub

    <Fact>
    Public Sub GetAppointmentDetails_AppliesEachFilterThatIsGiven()
        Dim bll As New PostponeSurgeryScheduleBLL
        Dim allDays As DataTable = bll.GetAppointmentDetails("OUT1", "HO1", Nothing, "", "", "", "")
        Assert.Equal(5, allDays.Rows.Count)
        ' Parses each start back with the same 12-hour layout to check time order; upper-case
        ' names find the lower-case columns because DataRow lookups ignore case.
        Assert.Equal(allDays.Rows.Cast(Of DataRow).OrderBy(Function(r) Date.ParseExact(CStr(r("TBD_DATE")), "dd/MM/yyyy hh:mm tt", Globalization.CultureInfo.InvariantCulture)),
                     allDays.Rows.Cast(Of DataRow))
        Assert.Equal(4, bll.GetAppointmentDetails("OUT1", "HO1", Date.Today, "", "", "", "").Rows.Count)
        Assert.Equal(1, bll.GetAppointmentDetails("OUT2", "HO1", Date.Today, "", "", "", "").Rows.Count)
        Assert.Equal(2, bll.GetAppointmentDetails("OUT1", "HO1", Nothing, "0000001001", "", "", "").Rows.Count)
        Assert.Equal(2, bll.GetAppointmentDetails("OUT1", "HO1", Nothing, "", "mAThew", "", "").Rows.Count)
        Assert.Equal(2, bll.GetAppointmentDetails("OUT1", "HO1", Nothing, "", "", "", "DR02").Rows.Count)
    End Sub

    <Fact>
    Public Sub GetAppointmentDetails_GivesTheNotesFormSavedUnderTheFormCode()
        Dim bll As New PostponeSurgeryScheduleBLL
        Dim serials = Function(formCode As String) bll.GetAppointmentDetails("OUT1", "HO1", Date.Today, "", "", formCode, "").Rows.Cast(Of DataRow).Select(Function(r) CInt(r("ICN_SLNO")))
        ' Only the second of today's four bookings has a notes form under SN01; other codes give 0
        ' everywhere.
        Assert.Equal({0, 1, 0, 0}, serials("SN01"))
        Assert.Equal({0, 0, 0, 0}, serials("XX"))
    End Sub

    <Fact>
    Public Sub ConvertToDate_AcceptsOnlyTheExactFormat()
        Dim gen As New GenFunction
        Dim value As Date
        Assert.True(gen.ConvertToDate("20/12/2026 07:00 PM", value, "dd/MM/yyyy hh:mm tt"))
        Assert.Equal(New Date(2026, 12, 20, 19, 0, 0), value)
        ' Exact parsing refuses another layout and empty text.
        Assert.False(gen.ConvertToDate("2026-12-20", value, "dd/MM/yyyy"))
        Assert.False(gen.ConvertToDate("", value, "dd/MM/yyyy"))
    End Sub

End Class
