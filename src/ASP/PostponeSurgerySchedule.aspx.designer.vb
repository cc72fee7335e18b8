Option Strict On
Option Explicit On

Imports System.Globalization
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class emr_postponesurgeryschedule_aspx
        Inherits Global.EMR_PostponeSurgerySchedule
        Implements System.Web.SessionState.IRequiresSessionState

        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/EMR/PostponeSurgerySchedule.aspx"
            If Not __initialized Then
                __stringResource = Me.ReadStringResource()
                Dim dependencies(1) As String
                dependencies(0) = "~/EMR/PostponeSurgerySchedule.aspx"
                dependencies(1) = "~/EMR/PostponeSurgerySchedule.aspx.vb"
                __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            Me.Server.ScriptTimeout = 30000000
        End Sub

        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control2() As HtmlTitle
            Dim title As New HtmlTitle()
            Return title
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "../css/EMRStyle.css"
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "../css/EMRPatientRecord.css"
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "../css/NSStyle.css"
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "../Theatre/css/TheatreStyle.css"
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "../jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css"
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "../CSS/jquery.datetimepicker.css"
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control9() As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "../CSS/jquery-DT-pagination.css"
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control10() As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "../CSS/jquery.datetimepicker.css"
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control11() As HtmlLink
            Dim link As New HtmlLink()
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            link.Href = "../css/EMRStyle.css"
            CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control12() As HtmlLink
            Dim link As New HtmlLink()
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            link.Href = "../css/EMRPatientRecord.css"
            CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control13() As HtmlLink
            Dim link As New HtmlLink()
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            link.Href = "../css/NSStyle.css"
            CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control14() As HtmlLink
            Dim link As New HtmlLink()
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            link.Href = "css/TheatreStyle.css"
            CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control15() As HtmlLink
            Dim link As New HtmlLink()
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            link.Href = "../css/NSStyle.css"
            CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlHead1() As HtmlHead
            Dim head As New HtmlHead("head")
            Me.Head1 = head
            head.ID = "Head1"
            Dim title As HtmlTitle = __BuildControl__control2()
            Dim parser As IParserAccessor = head
            parser.AddParsedSubObject(title)
            Dim link1 As HtmlLink = __BuildControl__control3()
            parser.AddParsedSubObject(link1)
            Dim link2 As HtmlLink = __BuildControl__control4()
            parser.AddParsedSubObject(link2)
            Dim link3 As HtmlLink = __BuildControl__control5()
            parser.AddParsedSubObject(link3)
            Dim link4 As HtmlLink = __BuildControl__control6()
            parser.AddParsedSubObject(link4)
            Dim link5 As HtmlLink = __BuildControl__control7()
            parser.AddParsedSubObject(link5)
            Dim link6 As HtmlLink = __BuildControl__control8()
            parser.AddParsedSubObject(link6)
            Dim link7 As HtmlLink = __BuildControl__control9()
            parser.AddParsedSubObject(link7)
            Dim link8 As HtmlLink = __BuildControl__control10()
            parser.AddParsedSubObject(link8)
            Dim link9 As HtmlLink = __BuildControl__control11()
            parser.AddParsedSubObject(link9)
            Dim link10 As HtmlLink = __BuildControl__control12()
            parser.AddParsedSubObject(link10)
            Dim link11 As HtmlLink = __BuildControl__control13()
            parser.AddParsedSubObject(link11)
            Dim link12 As HtmlLink = __BuildControl__control14()
            parser.AddParsedSubObject(link12)
            Dim link13 As HtmlLink = __BuildControl__control15()
            parser.AddParsedSubObject(link13)
            head.SetRenderMethodDelegate(New RenderMethod(AddressOf __RenderHead1))
            Return head
        End Function

        Private Sub __RenderHead1(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
            parameterContainer.Controls(0).RenderControl(__w)
            parameterContainer.Controls(1).RenderControl(__w)
            parameterContainer.Controls(2).RenderControl(__w)
            parameterContainer.Controls(3).RenderControl(__w)
            parameterContainer.Controls(4).RenderControl(__w)
            parameterContainer.Controls(5).RenderControl(__w)
            parameterContainer.Controls(6).RenderControl(__w)
            Me.WriteUTF8ResourceString(__w, 0, 437, True)
            parameterContainer.Controls(7).RenderControl(__w)
            __w.Write(vbCrLf & "    <script src=""../jqueryui/js/date.js"" type=""text/javascript""></script>" & vbCrLf & "    <script type=""text/javascript"" src=""../jqueryui/js/jquery.datetimepicker.js"" charset=""utf-8""></script>" & vbCrLf & "    ")
            parameterContainer.Controls(8).RenderControl(__w)
            Me.WriteUTF8ResourceString(__w, 437, 492, True)
            __w.Write(System.Web.HttpUtility.JavaScriptStringEncode(Me.Request("Module")))
            Me.WriteUTF8ResourceString(__w, 929, 10435, True)
            __w.Write(System.Web.HttpUtility.JavaScriptStringEncode(Me.Request("Module")))
            Me.WriteUTF8ResourceString(__w, 11364, 2596, True)
            parameterContainer.Controls(9).RenderControl(__w)
            __w.Write("');" & vbCrLf & "            mywindow.document.write('")
            parameterContainer.Controls(10).RenderControl(__w)
            __w.Write("');" & vbCrLf & "            mywindow.document.write('")
            parameterContainer.Controls(11).RenderControl(__w)
            __w.Write("');" & vbCrLf & "            mywindow.document.write('")
            parameterContainer.Controls(12).RenderControl(__w)
            __w.Write("');" & vbCrLf & "            // mywindow.document.write('")
            parameterContainer.Controls(13).RenderControl(__w)
            Me.WriteUTF8ResourceString(__w, 13960, 5124, True)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlDivRightCloseButton() As HtmlGenericControl
            Dim div As New HtmlGenericControl("div")
            Me.DivRightCloseButton = div
            div.ID = "DivRightCloseButton"
            CType(div, IAttributeAccessor).SetAttribute("style", "position: absolute; top: 0px; right: 4px; width: 15px;" & vbCrLf & "        height: 20px; border-bottom-color: white; border-bottom-width: 1px; background-color: rgb(211, 71, 27);")
            Dim parser As IParserAccessor = div
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        <img src=""../Img/whiteclose.png"" id=""btnDialogClose"" style=""margin-left: -3px;"" title=""Close"">" & vbCrLf & "    "))
            Return div
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlscript1() As ScriptManager
            Dim manager As New ScriptManager()
            Me.script1 = manager
            manager.ID = "script1"
            Return manager
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control16(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            <div style=""width: 61%; margin-top: -3%;"" class=""divNormalMessage"">" & vbCrLf & "                Processing.. Please Wait...</div>" & vbCrLf & "        "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlUpdateProgress1() As UpdateProgress
            Dim progress As New UpdateProgress()
            Me.UpdateProgress1 = progress
            progress.ProgressTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control16))
            progress.ID = "UpdateProgress1"
            progress.AssociatedUpdatePanelID = "updMessage"
            Return progress
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhidUrl() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            Me.hidUrl = hidden
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidUrl"
            Return hidden
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhidDate() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            Me.hidDate = hidden
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidDate"
            Return hidden
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlDivinvHead() As HtmlGenericControl
            Dim div As New HtmlGenericControl("div")
            Me.DivinvHead = div
            div.ID = "DivinvHead"
            CType(div, IAttributeAccessor).SetAttribute("class", "TitleDisplay")
            Dim parser As IParserAccessor = div
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    Postpone Surgery Schedule"))
            Return div
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblFortxtPatientID() As HtmlGenericControl
            Dim label As New HtmlGenericControl("label")
            Me.lblFortxtPatientID = label
            CType(label, IAttributeAccessor).SetAttribute("for", "txtPatientID")
            label.ID = "lblFortxtPatientID"
            Dim parser As IParserAccessor = label
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            Patient ID" & vbCrLf & "                        "))
            Return label
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtPatientID() As HtmlInputText
            Dim input As New HtmlInputText()
            Me.txtPatientID = input
            input.Name = "txtPatientID"
            CType(input, IAttributeAccessor).SetAttribute("type", "text")
            input.ID = "txtPatientID"
            input.MaxLength = 10
            CType(input, IAttributeAccessor).SetAttribute("placeholder", "Patient ID")
            CType(input, IAttributeAccessor).SetAttribute("tabindex", "1")
            CType(input, IAttributeAccessor).SetAttribute("style", "width:80px;")
            Return input
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblForPatientName() As HtmlGenericControl
            Dim label As New HtmlGenericControl("label")
            Me.lblForPatientName = label
            CType(label, IAttributeAccessor).SetAttribute("for", "txtPatientName")
            label.ID = "lblForPatientName"
            CType(label, IAttributeAccessor).SetAttribute("style", "padding-left: 10px;")
            Dim parser As IParserAccessor = label
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            Patient Name" & vbCrLf & "                        "))
            Return label
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtPatientName() As HtmlInputText
            Dim input As New HtmlInputText()
            Me.txtPatientName = input
            input.Name = "txtPatientName"
            CType(input, IAttributeAccessor).SetAttribute("type", "text")
            input.ID = "txtPatientName"
            CType(input, IAttributeAccessor).SetAttribute("style", "width: 30%;")
            input.MaxLength = 60
            CType(input, IAttributeAccessor).SetAttribute("placeholder", "Patient Name")
            CType(input, IAttributeAccessor).SetAttribute("tabindex", "2")
            CType(input, IAttributeAccessor).SetAttribute("readonly", "true")
            Return input
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlchkDate() As HtmlInputCheckBox
            Dim checkBox As New HtmlInputCheckBox()
            Me.chkDate = checkBox
            CType(checkBox, IAttributeAccessor).SetAttribute("type", "checkbox")
            checkBox.ID = "chkDate"
            checkBox.Name = "chkDate"
            checkBox.Checked = True
            CType(checkBox, IAttributeAccessor).SetAttribute("style", "color: Black; vertical-align: Middle; margin-left: 20px;")
            CType(checkBox, IAttributeAccessor).SetAttribute("tabindex", "3")
            Return checkBox
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblForchkDate() As HtmlGenericControl
            Dim label As New HtmlGenericControl("label")
            Me.lblForchkDate = label
            CType(label, IAttributeAccessor).SetAttribute("for", "chkDate")
            label.ID = "lblForchkDate"
            CType(label, IAttributeAccessor).SetAttribute("style", "padding-left: 4px;")
            Dim parser As IParserAccessor = label
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            Scheduled Date" & vbCrLf & "                        "))
            Return label
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlCurDate() As HtmlInputText
            Dim input As New HtmlInputText()
            Me.CurDate = input
            CType(input, IAttributeAccessor).SetAttribute("style", "margin-top: 4px;width:80px;")
            CType(input, IAttributeAccessor).SetAttribute("type", "text")
            CType(input, IAttributeAccessor).SetAttribute("readonly", "readonly")
            input.ID = "CurDate"
            CType(input, IAttributeAccessor).SetAttribute("placeholder", "DD/MM/YYYY")
            input.MaxLength = 10
            CType(input, IAttributeAccessor).SetAttribute("tabindex", "4")
            Return input
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnSearch() As HtmlButton
            Dim button As New HtmlButton()
            Me.btnSearch = button
            CType(button, IAttributeAccessor).SetAttribute("type", "button")
            button.ID = "btnSearch"
            CType(button, IAttributeAccessor).SetAttribute("value", "Search")
            CType(button, IAttributeAccessor).SetAttribute("class", "NewButton")
            CType(button, IAttributeAccessor).SetAttribute("style", "min-width: 100px; margin-left: 5px; margin-bottom: 10px; margin-top: 1px;")
            CType(button, IAttributeAccessor).SetAttribute("tabindex", "5")
            CType(button, IAttributeAccessor).SetAttribute("accesskey", "R")
            Dim parser As IParserAccessor = button
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            Search[Alt+R]"))
            Return button
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlDivSelHeader() As HtmlGenericControl
            Dim div As New HtmlGenericControl("div")
            Me.DivSelHeader = div
            CType(div, IAttributeAccessor).SetAttribute("class", "LGBorder ")
            div.ID = "DivSelHeader"
            Dim parser As IParserAccessor = div
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <div style=""float: left; position: relative; width: 75%;"">" & vbCrLf & "                        "))
            Dim patientIdLabel As HtmlGenericControl = __BuildControllblFortxtPatientID()
            parser.AddParsedSubObject(patientIdLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim patientIdText As HtmlInputText = __BuildControltxtPatientID()
            parser.AddParsedSubObject(patientIdText)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim patientNameLabel As HtmlGenericControl = __BuildControllblForPatientName()
            parser.AddParsedSubObject(patientNameLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim patientNameText As HtmlInputText = __BuildControltxtPatientName()
            parser.AddParsedSubObject(patientNameText)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim dateCheckBox As HtmlInputCheckBox = __BuildControlchkDate()
            parser.AddParsedSubObject(dateCheckBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim dateLabel As HtmlGenericControl = __BuildControllblForchkDate()
            parser.AddParsedSubObject(dateLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim dateText As HtmlInputText = __BuildControlCurDate()
            parser.AddParsedSubObject(dateText)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </div>" & vbCrLf & "                    <div style=""float: left; position: relative; width: 25%;"">" & vbCrLf & "                        "))
            Dim searchButton As HtmlButton = __BuildControlbtnSearch()
            parser.AddParsedSubObject(searchButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        <button type=""button"" id=""btnClear"" class=""NewButton"" style=""min-width: 100px; margin-left: 5px;"" tabindex=""6"" accesskey=""C"">" & vbCrLf & "                            Clear[Alt+C]</button>" & vbCrLf & "                    </div>" & vbCrLf & "                "))
            Return div
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlheaderhosname() As HtmlGenericControl
            Dim header As New HtmlGenericControl("h1")
            Me.headerhosname = header
            CType(header, IAttributeAccessor).SetAttribute("style", "font-size: 20px; padding: 0; line-height: 0px; margin-bottom: 10px;")
            header.ID = "headerhosname"
            Dim parser As IParserAccessor = header
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            Return header
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhosDetails() As HtmlGenericControl
            Dim span As New HtmlGenericControl("span")
            Me.hosDetails = span
            CType(span, IAttributeAccessor).SetAttribute("style", "font-size: 14px;")
            span.ID = "hosDetails"
            Return span
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control18(ByVal __ctrl As TableItemStyle)
            __ctrl.CssClass = "even"
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control19(ByVal __ctrl As TableItemStyle)
            __ctrl.CssClass = "odd"
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control20(ByVal __ctrl As TableItemStyle)
            __ctrl.CssClass = ""
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control21(ByVal __ctrl As PagerSettings)
            __ctrl.Mode = PagerButtons.NumericFirstLast
            __ctrl.FirstPageText = "First"
            __ctrl.NextPageText = "Next"
            __ctrl.PreviousPageText = "Prev."
            __ctrl.LastPageText = "Last"
            __ctrl.Position = PagerPosition.TopAndBottom
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control22(ByVal __ctrl As TableItemStyle)
            __ctrl.CssClass = "pgr"
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control26() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(2, 1)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                                    ")
            literal.SetStaticString(1, vbCrLf & "                                ")
            AddHandler literal.DataBinding, AddressOf Me.__DataBind__control26
            Return literal
        End Function

        Public Sub __DataBind__control26(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As IDataItemContainer = CType(target.BindingContainer, IDataItemContainer)
            target.SetDataBoundString(0, Convert.ToString(container.DataItemIndex + 1, CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control25(ByVal __ctrl As Control)
            Dim literal As DataBoundLiteralControl = __BuildControl__control26()
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(literal)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control24() As TemplateField
            Dim field As New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control25), Nothing)
            field.HeaderText = "Sl#"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control29() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(2, 1)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                                    <span>")
            literal.SetStaticString(1, "</span>" & vbCrLf & "                                ")
            AddHandler literal.DataBinding, AddressOf Me.__DataBind__control29
            Return literal
        End Function

        Public Sub __DataBind__control29(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            target.SetDataBoundString(0, Convert.ToString(Me.Eval("PT_NO"), CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control28(ByVal __ctrl As Control)
            Dim literal As DataBoundLiteralControl = __BuildControl__control29()
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(literal)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control27() As TemplateField
            Dim field As New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control28), Nothing)
            field.HeaderText = "Patient ID"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control32() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(3, 2)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                                    <span class=""spnPatientName"" title='")
            literal.SetStaticString(1, "'>")
            literal.SetStaticString(2, "</span>" & vbCrLf & "                                ")
            AddHandler literal.DataBinding, AddressOf Me.__DataBind__control32
            Return literal
        End Function

        Public Sub __DataBind__control32(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            target.SetDataBoundString(0, HttpUtility.HtmlEncode(Convert.ToString(Me.Eval("PTC_PTFULLNAME"), CultureInfo.CurrentCulture)))
            target.SetDataBoundString(1, HttpUtility.HtmlEncode(Convert.ToString(Me.Eval("PTC_PTFULLNAME"), CultureInfo.CurrentCulture)))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control31(ByVal __ctrl As Control)
            Dim literal As DataBoundLiteralControl = __BuildControl__control32()
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(literal)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control30() As TemplateField
            Dim field As New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control31), Nothing)
            field.HeaderText = "Patient Name"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control35() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(2, 1)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                                    <span>")
            literal.SetStaticString(1, "</span>" & vbCrLf & "                                ")
            AddHandler literal.DataBinding, AddressOf Me.__DataBind__control35
            Return literal
        End Function

        Public Sub __DataBind__control35(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            target.SetDataBoundString(0, Convert.ToString(Me.Eval("THC_DESC"), CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control34(ByVal __ctrl As Control)
            Dim literal As DataBoundLiteralControl = __BuildControl__control35()
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(literal)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control33() As TemplateField
            Dim field As New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control34), Nothing)
            field.HeaderText = "Theater"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control38() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(2, 1)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                                    <span>")
            literal.SetStaticString(1, "</span>" & vbCrLf & "                                ")
            AddHandler literal.DataBinding, AddressOf Me.__DataBind__control38
            Return literal
        End Function

        Public Sub __DataBind__control38(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            target.SetDataBoundString(0, Convert.ToString(Me.Eval("TBD_DATE"), CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control37(ByVal __ctrl As Control)
            Dim literal As DataBoundLiteralControl = __BuildControl__control38()
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(literal)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control36() As TemplateField
            Dim field As New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control37), Nothing)
            field.HeaderText = "Start"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control41() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(2, 1)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                                    <span>")
            literal.SetStaticString(1, "</span>" & vbCrLf & "                                ")
            AddHandler literal.DataBinding, AddressOf Me.__DataBind__control41
            Return literal
        End Function

        Public Sub __DataBind__control41(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            target.SetDataBoundString(0, Convert.ToString(Me.Eval("TBD_ENDDATE"), CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control40(ByVal __ctrl As Control)
            Dim literal As DataBoundLiteralControl = __BuildControl__control41()
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(literal)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control39() As TemplateField
            Dim field As New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control40), Nothing)
            field.HeaderText = "End"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control44() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(2, 1)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                                    <span>")
            literal.SetStaticString(1, "</span>" & vbCrLf & "                                ")
            AddHandler literal.DataBinding, AddressOf Me.__DataBind__control44
            Return literal
        End Function

        Public Sub __DataBind__control44(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            target.SetDataBoundString(0, Convert.ToString(Me.Eval("THN_HOURS"), CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control43(ByVal __ctrl As Control)
            Dim literal As DataBoundLiteralControl = __BuildControl__control44()
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(literal)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control42() As TemplateField
            Dim field As New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control43), Nothing)
            field.HeaderText = "Time Taken"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control47() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(3, 2)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                                    <span class=""spnPatientName"" title='")
            literal.SetStaticString(1, "'>")
            literal.SetStaticString(2, "</span>" & vbCrLf & "                                ")
            AddHandler literal.DataBinding, AddressOf Me.__DataBind__control47
            Return literal
        End Function

        Public Sub __DataBind__control47(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            target.SetDataBoundString(0, HttpUtility.HtmlEncode(Convert.ToString(Me.Eval("SRC_DESC"), CultureInfo.CurrentCulture)))
            target.SetDataBoundString(1, HttpUtility.HtmlEncode(Convert.ToString(Me.Eval("SRC_DESC"), CultureInfo.CurrentCulture)))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control46(ByVal __ctrl As Control)
            Dim literal As DataBoundLiteralControl = __BuildControl__control47()
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(literal)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control45() As TemplateField
            Dim field As New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control46), Nothing)
            field.HeaderText = "Details"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control50() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(2, 1)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                                    <span id=""spnstatus"">")
            literal.SetStaticString(1, "</span>" & vbCrLf & "                                   ")
            AddHandler literal.DataBinding, AddressOf Me.__DataBind__control50
            Return literal
        End Function

        Public Sub __DataBind__control50(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            target.SetDataBoundString(0, Convert.ToString(Me.Eval("TBC_STATUS"), CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control51() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hidden.TemplateControl = Me
            hidden.ID = "hidstatus"
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            AddHandler hidden.DataBinding, AddressOf Me.__DataBinding__control51
            Return hidden
        End Function

        Public Sub __DataBinding__control51(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            target.Value = Convert.ToString(Me.Eval("TBC_STATUS"), CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control49(ByVal __ctrl As Control)
            Dim literal As DataBoundLiteralControl = __BuildControl__control50()
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(literal)
            Dim statusHidden As HtmlInputHidden = __BuildControl__control51()
            parser.AddParsedSubObject(statusHidden)
            parser.AddParsedSubObject(New LiteralControl("  " & vbCrLf & "                                "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control48() As TemplateField
            Dim field As New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control49), Nothing)
            field.HeaderText = "Status"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control54() As HtmlInputButton
            Dim button As New HtmlInputButton()
            button.TemplateControl = Me
            CType(button, IAttributeAccessor).SetAttribute("type", "button")
            button.ID = "btnPostpone"
            button.Value = "Postpone"
            CType(button, IAttributeAccessor).SetAttribute("class", "NewButton")
            AddHandler button.DataBinding, AddressOf Me.__DataBinding__control54
            Return button
        End Function

        Public Sub __DataBinding__control54(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputButton = CType(sender, HtmlInputButton)
            CType(target, IAttributeAccessor).SetAttribute("data-ptno", Convert.ToString(Me.Eval("PT_NO"), CultureInfo.CurrentCulture))
            CType(target, IAttributeAccessor).SetAttribute("data-ptname", Convert.ToString(Me.Eval("PTC_PTFULLNAME"), CultureInfo.CurrentCulture))
            CType(target, IAttributeAccessor).SetAttribute("data-slno", Convert.ToString(Me.Eval("TB_SLNO"), CultureInfo.CurrentCulture))
            CType(target, IAttributeAccessor).SetAttribute("data-rmks", Convert.ToString(Me.Eval("PSC_REMARKS"), CultureInfo.CurrentCulture))
            CType(target, IAttributeAccessor).SetAttribute("data-date", Convert.ToString(Me.Eval("PSD_REQDATE"), CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control53(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            Dim postponeButton As HtmlInputButton = __BuildControl__control54()
            parser.AddParsedSubObject(postponeButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control52() As TemplateField
            Dim field As New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control53), Nothing)
            field.HeaderText = "Postpone"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control57() As Button
            Dim button As New Button()
            button.TemplateControl = Me
            button.ApplyStyleSheetSkin(Me)
            button.ID = "btnNew"
            CType(button, IAttributeAccessor).SetAttribute("class", "NewButton")
            button.Text = "Add Notes"
            button.CommandName = "AddNote"
            AddHandler button.DataBinding, AddressOf Me.__DataBinding__control57
            Return button
        End Function

        Public Sub __DataBinding__control57(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As Button = CType(sender, Button)
            Dim container As IDataItemContainer = CType(target.BindingContainer, IDataItemContainer)
            target.CommandArgument = Convert.ToString(DirectCast(container, GridViewRow).RowIndex, CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control58() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hidden.TemplateControl = Me
            hidden.ID = "hidptNo"
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            AddHandler hidden.DataBinding, AddressOf Me.__DataBinding__control58
            Return hidden
        End Function

        Public Sub __DataBinding__control58(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            target.Value = Convert.ToString(Me.Eval("PT_NO"), CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control59() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hidden.TemplateControl = Me
            hidden.ID = "hidIpno"
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            AddHandler hidden.DataBinding, AddressOf Me.__DataBinding__control59
            Return hidden
        End Function

        Public Sub __DataBinding__control59(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            target.Value = Convert.ToString(Me.Eval("IP_NO"), CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control60() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hidden.TemplateControl = Me
            hidden.ID = "hidIcnSlno"
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            AddHandler hidden.DataBinding, AddressOf Me.__DataBinding__control60
            Return hidden
        End Function

        Public Sub __DataBinding__control60(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            target.Value = Convert.ToString(Me.Eval("ICN_SLNO"), CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control61() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hidden.TemplateControl = Me
            hidden.ID = "ptType"
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            AddHandler hidden.DataBinding, AddressOf Me.__DataBinding__control61
            Return hidden
        End Function

        Public Sub __DataBinding__control61(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            target.Value = Convert.ToString(Me.Eval("PAT_TYPE"), CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control62() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hidden.TemplateControl = Me
            hidden.ID = "tbSlno"
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            AddHandler hidden.DataBinding, AddressOf Me.__DataBinding__control62
            Return hidden
        End Function

        Public Sub __DataBinding__control62(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            target.Value = Convert.ToString(Me.Eval("TB_SLNO"), CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control56(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            Dim addNoteButton As Button = __BuildControl__control57()
            parser.AddParsedSubObject(addNoteButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            Dim patientNoHidden As HtmlInputHidden = __BuildControl__control58()
            parser.AddParsedSubObject(patientNoHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            Dim ipNoHidden As HtmlInputHidden = __BuildControl__control59()
            parser.AddParsedSubObject(ipNoHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            Dim icnSlnoHidden As HtmlInputHidden = __BuildControl__control60()
            parser.AddParsedSubObject(icnSlnoHidden)
            parser.AddParsedSubObject(New LiteralControl("  " & vbCrLf & "                                    "))
            Dim patientTypeHidden As HtmlInputHidden = __BuildControl__control61()
            parser.AddParsedSubObject(patientTypeHidden)
            parser.AddParsedSubObject(New LiteralControl("        " & vbCrLf & "                                    "))
            Dim bookingSlnoHidden As HtmlInputHidden = __BuildControl__control62()
            parser.AddParsedSubObject(bookingSlnoHidden)
            parser.AddParsedSubObject(New LiteralControl("                                   " & vbCrLf & "                                "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control55() As TemplateField
            Dim field As New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control56), Nothing)
            field.HeaderText = "Add Notes"
            field.Visible = False
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control23(ByVal __ctrl As DataControlFieldCollection)
            Dim serialField As TemplateField = __BuildControl__control24()
            __ctrl.Add(serialField)
            Dim patientIdField As TemplateField = __BuildControl__control27()
            __ctrl.Add(patientIdField)
            Dim patientNameField As TemplateField = __BuildControl__control30()
            __ctrl.Add(patientNameField)
            Dim theaterField As TemplateField = __BuildControl__control33()
            __ctrl.Add(theaterField)
            Dim startField As TemplateField = __BuildControl__control36()
            __ctrl.Add(startField)
            Dim endField As TemplateField = __BuildControl__control39()
            __ctrl.Add(endField)
            Dim timeTakenField As TemplateField = __BuildControl__control42()
            __ctrl.Add(timeTakenField)
            Dim detailsField As TemplateField = __BuildControl__control45()
            __ctrl.Add(detailsField)
            Dim statusField As TemplateField = __BuildControl__control48()
            __ctrl.Add(statusField)
            Dim postponeField As TemplateField = __BuildControl__control52()
            __ctrl.Add(postponeField)
            Dim addNotesField As TemplateField = __BuildControl__control55()
            __ctrl.Add(addNotesField)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlSurgeryList() As GridView
            Dim grid As New GridView()
            Me.SurgeryList = grid
            grid.ApplyStyleSheetSkin(Me)
            grid.ID = "SurgeryList"
            grid.CssClass = "CommonTable dataTable"
            grid.AutoGenerateColumns = False
            grid.BorderStyle = BorderStyle.None
            grid.CellSpacing = 0
            grid.CellPadding = 4
            grid.AllowPaging = False
            grid.PageSize = 15
            grid.GridLines = GridLines.None
            grid.Width = New Unit(100.0R, UnitType.Percentage)
            CType(grid, IAttributeAccessor).SetAttribute("Style", "margin-top: 0px;")
            __BuildControl__control18(grid.AlternatingRowStyle)
            __BuildControl__control19(grid.RowStyle)
            __BuildControl__control20(grid.HeaderStyle)
            __BuildControl__control21(grid.PagerSettings)
            __BuildControl__control22(grid.PagerStyle)
            __BuildControl__control23(grid.Columns)
            AddHandler grid.RowCommand, AddressOf Me.SurgeryList_RowCommand
            Return grid
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlSummarydiv() As HtmlGenericControl
            Dim div As New HtmlGenericControl("div")
            Me.Summarydiv = div
            div.TemplateControl = Me
            div.ID = "Summarydiv"
            Dim parser As IParserAccessor = div
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
            Dim titleDiv As HtmlGenericControl = __BuildControlDivinvHead()
            parser.AddParsedSubObject(titleDiv)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
            Dim selectionDiv As HtmlGenericControl = __BuildControlDivSelHeader()
            parser.AddParsedSubObject(selectionDiv)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(19084, 650, True))
            Dim hospitalHeader As HtmlGenericControl = __BuildControlheaderhosname()
            parser.AddParsedSubObject(hospitalHeader)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            Dim hospitalDetails As HtmlGenericControl = __BuildControlhosDetails()
            parser.AddParsedSubObject(hospitalDetails)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(19734, 744, True))
            Dim grid As GridView = __BuildControlSurgeryList()
            parser.AddParsedSubObject(grid)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(20478, 2114, True))
            Return div
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control17(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
            Dim dateHidden As HtmlInputHidden = __BuildControlhidDate()
            parser.AddParsedSubObject(dateHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
            Dim summary As HtmlGenericControl = __BuildControlSummarydiv()
            parser.AddParsedSubObject(summary)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control64() As AsyncPostBackTrigger
            Dim trigger As New AsyncPostBackTrigger()
            trigger.ControlID = "btnSearch"
            trigger.EventName = "ServerClick"
            Return trigger
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control63(ByVal __ctrl As UpdatePanelTriggerCollection)
            Dim trigger As AsyncPostBackTrigger = __BuildControl__control64()
            __ctrl.Add(trigger)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlupdMessage() As UpdatePanel
            Dim panel As New UpdatePanel()
            Me.updMessage = panel
            panel.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control17))
            panel.ID = "updMessage"
            __BuildControl__control63(panel.Triggers)
            Return panel
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnSlno() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            Me.hdnSlno = hidden
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hdnSlno"
            Return hidden
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnptNo() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            Me.hdnptNo = hidden
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hdnptNo"
            Return hidden
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlform1() As HtmlForm
            Dim form As New HtmlForm()
            Me.form1 = form
            form.ID = "form1"
            Dim parser As IParserAccessor = form
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Dim manager As ScriptManager = __BuildControlscript1()
            parser.AddParsedSubObject(manager)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Dim progress As UpdateProgress = __BuildControlUpdateProgress1()
            parser.AddParsedSubObject(progress)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <div id=""CallingPage"" style=""display: none"">" & vbCrLf & "        <iframe id=""CallingPageDiv"" style=""width: 700px; height: 600px; border: 0px; display: none;" & vbCrLf & "            z-index: 1000""></iframe>" & vbCrLf & "        "))
            Dim urlHidden As HtmlInputHidden = __BuildControlhidUrl()
            parser.AddParsedSubObject(urlHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    </div>" & vbCrLf & "    "))
            Dim panel As UpdatePanel = __BuildControlupdMessage()
            parser.AddParsedSubObject(panel)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(22592, 2528, True))
            Dim slnoHidden As HtmlInputHidden = __BuildControlhdnSlno()
            parser.AddParsedSubObject(slnoHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim patientNoHidden As HtmlInputHidden = __BuildControlhdnptNo()
            parser.AddParsedSubObject(patientNoHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                " & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "    </div>" & vbCrLf & "    "))
            Return form
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As emr_postponesurgeryschedule_aspx)
            Me.InitializeCulture()
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.0 Transitional//EN"" ""http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd"">" & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbCrLf))
            Dim head As HtmlHead = __BuildControlHead1()
            parser.AddParsedSubObject(head)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<body>" & vbCrLf & "    "))
            Dim closeButton As HtmlGenericControl = __BuildControlDivRightCloseButton()
            parser.AddParsedSubObject(closeButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Dim form As HtmlForm = __BuildControlform1()
            parser.AddParsedSubObject(form)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(__stringResource, 0)
            Me.__BuildControlTree(Me)
            Me.AddWrappedFileDependencies(__fileDependencies)
            Me.Request.ValidateInput()
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return -659106438
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
