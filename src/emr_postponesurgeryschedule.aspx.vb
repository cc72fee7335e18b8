Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports System.Web.Services
Imports Cylaza.Mediware.CAS.Core
Imports Cylaza.Mediware.CAS.Domain
Imports System.Web
Imports System.Text

Partial Public Class EMR_PostponeSurgerySchedule
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Of these server controls, the page code reads txtPatientID, txtPatientName, chkDate and
    ''' hidDate as search inputs, fills SurgeryList, headerhosname and hosDetails, and switches
    ''' layout through DivinvHead, DivRightCloseButton and DivSelHeader.
    ''' </summary>
    Protected WithEvents Head1 As HtmlHead
    Protected WithEvents DivRightCloseButton As HtmlGenericControl
    Protected WithEvents script1 As ScriptManager
    Protected WithEvents UpdateProgress1 As UpdateProgress
    Protected WithEvents hidUrl As HtmlInputHidden
    ''' <summary>
    ''' hidDate holds the search date as a dd/MM/yyyy string; LoadSurgeryList parses this field, not
    ''' the visible CurDate box.
    ''' </summary>
    Protected WithEvents hidDate As HtmlInputHidden
    Protected WithEvents DivinvHead As HtmlGenericControl
    Protected WithEvents lblFortxtPatientID As HtmlGenericControl
    Protected WithEvents txtPatientID As HtmlInputText
    Protected WithEvents lblForPatientName As HtmlGenericControl
    Protected WithEvents txtPatientName As HtmlInputText
    Protected WithEvents chkDate As HtmlInputCheckBox
    Protected WithEvents lblForchkDate As HtmlGenericControl
    Protected WithEvents CurDate As HtmlInputText
    Protected WithEvents btnSearch As HtmlButton
    Protected WithEvents DivSelHeader As HtmlGenericControl
    Protected WithEvents headerhosname As HtmlGenericControl
    Protected WithEvents hosDetails As HtmlGenericControl
    Protected WithEvents SurgeryList As GridView
    Protected WithEvents Summarydiv As HtmlGenericControl
    Protected WithEvents updMessage As UpdatePanel
    Protected WithEvents hdnSlno As HtmlInputHidden
    Protected WithEvents hdnptNo As HtmlInputHidden
    Protected WithEvents form1 As HtmlForm

    ''' <summary>
    ''' The instance helper is used only by the page's event handlers; the Shared web methods cannot
    ''' reach it and build their own GenFunction.
    ''' </summary>
    Private _genFun As New GenFunction

#Region "Java Script Communication"
    ''' <summary>
    ''' Return shape of loadPatdetails; as a web method result its three public fields are
    ''' serialized back to the calling script.
    ''' </summary>
    Public Class Patient
        Public Ptno As String
        Public Ptname As String
        Public Ptipno As String
    End Class

    ''' <summary>
    ''' EnableSession lets CheckSession read session state even though the call comes from client
    ''' script rather than a page request.
    ''' </summary>
    <WebMethod(EnableSession:=True)>
    Public Shared Function loadPatdetails(paramData As Dictionary(Of String, String)) As Patient 'for Postpone pat details

        Dim objScheduleBll As New PostponeSurgeryScheduleBLL()
        Dim dtpat As New DataTable
        Dim strptno As String = ""
        Dim pDetails As New Patient
        Dim objPtNumBll As New PatientBLL
        Dim _genFun As New GenFunction

        Try
            _genFun.CheckSession()
            ' The entered number is normalized by PatientNumberConvert before the lookup, and this
            ' converted value is what the client gets back in Ptno.
            strptno = objPtNumBll.PatientNumberConvert(paramData("ptno"))
            dtpat = objScheduleBll.LoadPatDetails(strptno)
            pDetails.Ptno = strptno

            ' When no row matches, Ptname and Ptipno stay Nothing while Ptno still carries the
            ' converted number.
            If dtpat.Rows.Count > 0 Then
                pDetails.Ptname = CType(dtpat.Rows(0)("ptc_ptname"), String)
                pDetails.Ptipno = CType(dtpat.Rows(0)("pt_no"), String)
            End If
            Return pDetails
        Catch ex As Exception
            ' Any failure, including a missing "ptno" key or a failed session check, is logged,
            ' and the partly filled object is returned instead of an error, so the client may get
            ' empty fields.
            _genFun.AddToLogFile("Method : " + System.Reflection.MethodBase.GetCurrentMethod().Name + " , Exception: " + ex.Message + " Exception Path : " + HttpContext.Current.Request.RawUrl, ex, "", "")

            Return pDetails
        End Try
    End Function

    <WebMethod(EnableSession:=True)>
    Public Shared Function PostponePreponeSurg(paramData As Dictionary(Of String, String)) As String
        Dim _updFormBLL As New PostponeSurgeryScheduleBLL()
        Dim isSaved As Boolean = False
        Dim _genFun As New GenFunction
        Try
            _genFun.CheckSession()
            Dim strRemarks As String = ""
            Dim slno As String = ""

            ' The keys slno, Remarks and RequestDate must all be present; a missing key throws
            ' KeyNotFoundException, which the Catch turns into an empty-string result.
            slno = paramData("slno").Trim()
            strRemarks = paramData("Remarks").Trim()

            Dim pDate As Date = New Date()
            ' RequestDate must be a two-digit day and month, a four-digit year, a 12-hour time and
            ' an AM/PM marker; if it doesn't parse, nothing is saved and "" is returned.
            If _genFun.ConvertToDate(paramData("RequestDate"), pDate, "dd/MM/yyyy hh:mm tt") = False Then Return ""

            isSaved = _updFormBLL.PostponePreponeSurgSchedule(slno, strRemarks, pDate)


            ' The caller tells outcomes apart only by text: "Data saved" on success, and an empty
            ' string for a failed save, a bad date or an exception.
            If isSaved = True Then
                Return "Data saved"
            Else
                Return ""
            End If
        Catch ex As Exception
            _genFun.AddToLogFile("Method : " + System.Reflection.MethodBase.GetCurrentMethod().Name + " , Exception: " + ex.Message + " Exception Path : " + HttpContext.Current.Request.RawUrl, ex, "", "")
            Return ""

        End Try

    End Function

#End Region

    ''' <summary>
    ''' With addScriptTag the script is wrapped in a jQuery ready handler so it waits for the DOM.
    ''' The key joins the current time to the second with a Rnd value, so several blocks registered
    ''' in one request get different keys; ScriptManager skips a second block with the same type and
    ''' key.
    ''' </summary>
    Private Sub RunScript(Script As String, Optional addScriptTag As Boolean = False)
        If addScriptTag Then
            Script = "$(document).ready(function() {   " + Script + "});"
        End If
        ScriptManager.RegisterClientScriptBlock(Me, Me.GetType(), DateTime.Now.ToString("yyyyMMddHHmmss") & CType(Rnd(1500), String), Script, True)
    End Sub

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            _genFun.CheckSession()
            ' DrawDatePicker is registered both wrapped and bare, so it runs once when the block
            ' executes and again when the DOM is ready.
            RunScript("DrawDatePicker();", True)
            RunScript("DrawDatePicker();")
            RunScript("CheckDate();", True)

            ' Hospital details are reloaded on every request, postbacks included, not only on the
            ' first load.
            LoadHospitalInfo()

            ' First request only: the layout is chosen from the Module query value, the search
            ' date defaults to today, and the initial list is loaded. For Module "NS" the header
            ' and close button are hidden and a different CSS class is used.
            If Not IsPostBack Then
                If Request("Module") = "NS" Then
                    DivinvHead.Visible = False
                    DivRightCloseButton.Visible = False
                    DivSelHeader.Attributes.Add("class", "DivSelHeaderNS LGBorder")
                Else
                    DivSelHeader.Attributes.Add("class", "DivSelHeader LGBorder")
                End If
                ' CurDate (what the user sees) and hidDate (what LoadSurgeryList parses) start
                ' with the same dd/MM/yyyy string.
                CurDate.Value = _genFun.GetDateString(Date.Now.Date, "dd/MM/yyyy")
                hidDate.Value = CurDate.Value
                LoadSurgeryList()
            End If
            If Request("Module") = "NS" Then
            End If

        Catch ex As Exception
            _genFun.AddToLogFile("Method : " + System.Reflection.MethodBase.GetCurrentMethod().Name + " , Exception: " + ex.Message + " Exception Path : " + HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub

    ''' <summary>
    ''' Only the first row of the hospital table is used. An empty table leaves hosDetails blank,
    ''' and a blank HospitalName leaves headerhosname unchanged. The address, phone, web and email
    ''' values are joined with &lt;br/&gt; and written as InnerHtml, so each shows on its own line.
    ''' </summary>
    Private Sub LoadHospitalInfo()
        Dim _updHospitalBLL As HospitalBLL = New HospitalBLL
        Dim dt As DataTable
        dt = _updHospitalBLL.RetrieveAsDt
        Dim HosString As String = ""
        If dt.Rows.Count > 0 Then
            If dt.Rows(0)("HospitalName").ToString.Length > 0 Then
                headerhosname.InnerHtml = dt.Rows(0)("HospitalName")
            End If
            HosString = HosString & dt.Rows(0)("HospitalAddress1") & "<br/>"
            HosString = HosString & dt.Rows(0)("HospitalAddress2") & "<br/>"
            HosString = HosString & dt.Rows(0)("HospitalAddress3") & "<br/>"
            HosString = HosString & dt.Rows(0)("HospitalAddress4") & "<br/>"
            HosString = HosString & dt.Rows(0)("HospitalPhone") & "<br/>"
            HosString = HosString & dt.Rows(0)("HospitalWeb") & "<br/>"
            HosString = HosString & dt.Rows(0)("HospitalEmail")

        End If
        hosDetails.InnerHtml = HosString
    End Sub

    ''' <summary>
    ''' Builds the appointment query from session values (HoCode, OutletCode, UserCode), the hidDate
    ''' string and the patient ID and name boxes, then binds the result to SurgeryList.
    ''' </summary>
    Private Sub LoadSurgeryList()
        Try
            Dim scheduledDate As New DateTime
            Dim strptNo As String = ""
            Dim strPtname As String = ""
            Dim hoCode As String = HttpContext.Current.Session("HoCode")
            Dim outletCode As String = HttpContext.Current.Session("OutletCode")
            Dim userCode As String = HttpContext.Current.Session("UserCode")
            Dim noResultsHtml As New StringBuilder
            Dim dt As New DataTable

            ' An empty or malformed hidDate leaves scheduledDate at DateTime's default value,
            ' which is passed on as the date filter.
            If _genFun.ConvertToDate(hidDate.Value, scheduledDate, "dd/MM/yyyy") = False Then
                scheduledDate = Nothing
            Else
                _genFun.ConvertToDate(hidDate.Value, scheduledDate, "dd/MM/yyyy")
            End If
            strptNo = txtPatientID.Value
            strPtname = txtPatientName.Value

            ' For modules "WE" and "TH" the query is filtered by the current user code with a
            ' blank form code; for other modules it is filtered by the FormCode query value with a
            ' blank user code.
            If Request("Module") = "WE" OrElse Request("Module") = "TH" Then
                dt = New PostponeSurgeryScheduleBLL().GetAppointmentDetails(outletCode, hoCode, scheduledDate, strptNo, strPtname, "", userCode)
            Else
                dt = New PostponeSurgeryScheduleBLL().GetAppointmentDetails(outletCode, hoCode, scheduledDate, strptNo, strPtname, Request("FormCode"), "")
            End If

            ' Both branches bind the table. With zero rows the grid renders EmptyDataText, a
            ' centred "No results found.." div styled by cssNoContent.
            If dt.Rows.Count > 0 Then
                SurgeryList.DataSource = dt
                SurgeryList.DataBind()
                RunScript("scrolltbl();")
                RunScript("scrolltbl();", True)
            Else
                noResultsHtml.AppendLine("<div style='text-align:center;' class='cssNoContent'>No results found..</div>")
                SurgeryList.EmptyDataText = noResultsHtml.ToString
                SurgeryList.DataSource = dt
                SurgeryList.DataBind()
                RunScript("scrolltbl();", True)
                RunScript("scrolltbl();")
            End If

            ' CheckDate and DrawDatePicker are registered again after every list load, in both
            ' forms, so the first request registers them more than once, together with the calls
            ' from Page_Load.
            RunScript("CheckDate();", True)
            RunScript("CheckDate();")
            RunScript("DrawDatePicker();")
            RunScript("DrawDatePicker();", True)
        Catch ex As Exception
            _genFun.AddToLogFile("Method : " + System.Reflection.MethodBase.GetCurrentMethod().Name + " , Exception: " + ex.Message + " Exception Path : " + HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub


    ''' <summary>
    ''' Validates the search fields before reloading. Trace: the ID is empty and the name is "x", so
    ''' the name is cleared; the ID and name are now both empty, so the list loads only if chkDate
    ''' is checked, and otherwise a warning asks for a patient number or name.
    ''' </summary>
    Protected Sub btnSearch_ServerClick(sender As Object, e As EventArgs) Handles btnSearch.ServerClick
        Try
            Dim noResultsHtml As New StringBuilder
            Dim _objPtNumBll As New PatientBLL
            RunScript("CheckDate();")
            ' Sets a default no-results text; when LoadSurgeryList runs, it replaces this with its
            ' own styled text.
            noResultsHtml.AppendLine("<div style='text-align:center;'>No results found..</div>")
            SurgeryList.EmptyDataText = noResultsHtml.ToString
            SurgeryList.DataBind()
            If txtPatientID.Value = "" Then
                txtPatientName.Value = ""
                If hidDate.Value = "" Then
                    RunScript("ShowError('Warning', 'Please enter patient #  or date');")
                End If
            End If
            If txtPatientID.Value <> "" Then
                ' The normalized number is written back into the box, so the user sees it and
                ' LoadSurgeryList filters by it.
                txtPatientID.Value = _objPtNumBll.PatientNumberConvert(txtPatientID.Value)
                LoadSurgeryList()
            ElseIf txtPatientID.Value = "" And txtPatientName.Value = "" And hidDate.Value = "" Then
                RunScript("ShowError('Warning', 'Please enter patient # or date');")
                RunScript("$('#txtPatientID').focus();")
            ElseIf txtPatientID.Value = "" And txtPatientName.Value = "" Then
                If chkDate.Checked Then
                    LoadSurgeryList()
                Else
                    RunScript("ShowError('Warning', 'Please enter patient # or patient name');")
                    RunScript("$('#txtPatientID').focus();")
                End If
            Else
                LoadSurgeryList()
            End If
        Catch ex As Exception
            _genFun.AddToLogFile("Method : " + System.Reflection.MethodBase.GetCurrentMethod().Name + " , Exception: " + ex.Message + " Exception Path : " + HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub

    ''' <summary>
    ''' When there are rows, UseAccessibleHeader and TableSection make the header render as th cells
    ''' inside a thead, which the client table script can use. For the "NS" module, column 9 is
    ''' hidden and column 10 shown; these indexes follow the column order in the markup.
    ''' </summary>
    Protected Sub SurgeryList_PreRender(sender As Object, e As EventArgs) Handles SurgeryList.PreRender
        Try
            If SurgeryList.Rows.Count > 0 Then
                SurgeryList.UseAccessibleHeader = True
                SurgeryList.HeaderRow.TableSection = TableRowSection.TableHeader

                If Request("Module") = "NS" Then
                    SurgeryList.Columns(9).Visible = False
                    SurgeryList.Columns(10).Visible = True
                End If
            End If
        Catch ex As Exception
            _genFun.AddToLogFile("Method : " + System.Reflection.MethodBase.GetCurrentMethod().Name + " , Exception: " + ex.Message + " Exception Path : " + HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub

    Protected Sub SurgeryList_RowCommand(sender As Object, e As GridViewCommandEventArgs) Handles SurgeryList.RowCommand
        Try
            ' CommandArgument must carry the row index; the row's hidden inputs then supply the
            ' patient, visit, serial, type and schedule values.
            Dim rowindex As Integer = Convert.ToInt32(e.CommandArgument)
            Dim ptNo As String = DirectCast(SurgeryList.Rows(rowindex).FindControl("hidptNo"), HtmlInputHidden).Value
            Dim ipNo As String = DirectCast(SurgeryList.Rows(rowindex).FindControl("hidIpno"), HtmlInputHidden).Value
            Dim icnSlno As String = DirectCast(SurgeryList.Rows(rowindex).FindControl("hidIcnSlno"), HtmlInputHidden).Value
            Dim Type As String = DirectCast(SurgeryList.Rows(rowindex).FindControl("ptType"), HtmlInputHidden).Value
            Dim Slno As String = DirectCast(SurgeryList.Rows(rowindex).FindControl("tbSlno"), HtmlInputHidden).Value
            Dim url As String

            ' Type "O" sends the visit number as VisitNo, and any other type sends it as IpNo. An
            ' icnSlno of "0" means no serial parameter is added. Example: with Type "O" and
            ' icnSlno "0", the query is FormCode, Cmodule, Pt_No, VisitNo and tbSlno only.
            If Type = "O" Then
                If icnSlno = "0" Then
                    url = "../DynSave.aspx?FormCode=" & Request("FormCode") & "&Cmodule=" & Request("Module") & "&Pt_No=" & ptNo & "&VisitNo=" & ipNo & "&tbSlno=" & Slno & ""
                Else
                    url = "../DynSave.aspx?FormCode=" & Request("FormCode") & "&Cmodule=" & Request("Module") & "&Pt_No=" & ptNo & "&VisitNo=" & ipNo & "&serial=" & icnSlno & "&tbSlno=" & Slno & ""
                End If

            Else
                If icnSlno = "0" Then
                    url = "../DynSave.aspx?FormCode=" & Request("FormCode") & "&Cmodule=" & Request("Module") & "&Pt_No=" & ptNo & "&IpNo=" & ipNo & "&tbSlno=" & Slno & ""
                Else
                    url = "../DynSave.aspx?FormCode=" & Request("FormCode") & "&Cmodule=" & Request("Module") & "&Pt_No=" & ptNo & "&IpNo=" & ipNo & "&serial=" & icnSlno & "&tbSlno=" & Slno & ""
                End If
            End If
            ' JavaScriptStringEncode escapes quotes and backslashes, so the URL stays inside the
            ' single-quoted argument passed to OpnSurgNotes.
            RunScript("OpnSurgNotes('" + HttpUtility.JavaScriptStringEncode(url) + "');")
        Catch ex As Exception
            _genFun.AddToLogFile("Method : " + System.Reflection.MethodBase.GetCurrentMethod().Name + " , Exception: " + ex.Message + " Exception Path : " + HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub
    ''' <summary>
    ''' Shows the postpone button only for rows whose status is BKD, ARD or POR. Cells 7 and 8
    ''' follow the markup column order. If a control isn't found, reading it throws, and this
    ''' handler has no Catch.
    ''' </summary>
    Protected Sub SurgeryList_RowDataBound(sender As Object, e As GridViewRowEventArgs) Handles SurgeryList.RowDataBound
        Dim Stat As String
        If e.Row.RowType = DataControlRowType.DataRow Then

            Stat = DirectCast(e.Row.Cells(7).FindControl("hidstatus"), HtmlInputHidden).Value
            If Stat = "BKD" Or Stat = "ARD" Or Stat = "POR" Then
                DirectCast(e.Row.Cells(8).FindControl("btnPostpone"), HtmlInputButton).Visible = True
            Else
                DirectCast(e.Row.Cells(8).FindControl("btnPostpone"), HtmlInputButton).Visible = False
            End If

        End If

    End Sub

End Class
