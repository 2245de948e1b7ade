Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class ns_proceduremarking_aspx
        Inherits Global.NS_ProcedureMarking

        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/NS/ProcedureMarking.aspx"
            If Not __initialized Then
                __stringResource = Me.ReadStringResource()
                Dim dependencies(1) As String
                dependencies(0) = "~/NS/ProcedureMarking.aspx"
                dependencies(1) = "~/NS/ProcedureMarking.aspx.vb"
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
        Private Function __BuildControl__control3() As HtmlTitle
            Dim __ctrl As New HtmlTitle()
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(New LiteralControl("Procedure Marking"))
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As HtmlLink
            Dim __ctrl As New HtmlLink()
            __ctrl.Href = "../css/EMRPatientRecord.css"
            CType(__ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As HtmlLink
            Dim __ctrl As New HtmlLink()
            __ctrl.Href = "../css/NSStyle.css"
            CType(__ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As HtmlLink
            Dim __ctrl As New HtmlLink()
            __ctrl.Href = "../css/EMRStyle.css"
            CType(__ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As HtmlLink
            Dim __ctrl As New HtmlLink()
            __ctrl.Href = "../jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css"
            CType(__ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As HtmlLink
            Dim __ctrl As New HtmlLink()
            __ctrl.Href = "../CSS/jquery.datetimepicker.css"
            CType(__ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control9() As HtmlLink
            Dim __ctrl As New HtmlLink()
            __ctrl.Href = "../CSS/jquery-DT-pagination.css"
            CType(__ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control2() As HtmlHead
            Dim __ctrl As New HtmlHead("head")
            Dim pageTitle As HtmlTitle = Me.__BuildControl__control3()
            Dim patientRecordCss, nsStyleCss, emrStyleCss, jqueryUiCss, dateTimePickerCss, paginationCss As HtmlLink
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(pageTitle)
            patientRecordCss = Me.__BuildControl__control4()
            __parser.AddParsedSubObject(patientRecordCss)
            nsStyleCss = Me.__BuildControl__control5()
            __parser.AddParsedSubObject(nsStyleCss)
            emrStyleCss = Me.__BuildControl__control6()
            __parser.AddParsedSubObject(emrStyleCss)
            jqueryUiCss = Me.__BuildControl__control7()
            __parser.AddParsedSubObject(jqueryUiCss)
            dateTimePickerCss = Me.__BuildControl__control8()
            __parser.AddParsedSubObject(dateTimePickerCss)
            paginationCss = Me.__BuildControl__control9()
            __parser.AddParsedSubObject(paginationCss)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(0, 616, True))
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlScriptManager1() As ScriptManager
            Dim __ctrl As New ScriptManager()
            Me.ScriptManager1 = __ctrl
            __ctrl.ID = "ScriptManager1"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnBedCode() As HtmlInputHidden
            Dim __ctrl As New HtmlInputHidden()
            Me.hdnBedCode = __ctrl
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hdnBedCode"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnInpatNo() As HtmlInputHidden
            Dim __ctrl As New HtmlInputHidden()
            Me.hdnInpatNo = __ctrl
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hdnInpatNo"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control10(ByVal __ctrl As Control)
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <div class=""divLoadStatus"" style=""top: 40px"">" & vbCrLf & "                        Working...Please Wait..." & vbCrLf & "                    </div>" & vbCrLf & "                "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlUpdateProgress1() As UpdateProgress
            Dim __ctrl As New UpdateProgress()
            Me.UpdateProgress1 = __ctrl
            __ctrl.ProgressTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control10))
            __ctrl.ID = "UpdateProgress1"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnPageSaveState() As HtmlInputHidden
            Dim __ctrl As New HtmlInputHidden()
            Me.hdnPageSaveState = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hdnPageSaveState"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnHospitalSettingTimeFrame() As HtmlInputHidden
            Dim __ctrl As New HtmlInputHidden()
            Me.hdnHospitalSettingTimeFrame = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hdnHospitalSettingTimeFrame"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnDrugMarking24Hrs() As HtmlInputHidden
            Dim __ctrl As New HtmlInputHidden()
            Me.hdnDrugMarking24Hrs = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hdnDrugMarking24Hrs"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnDatePickerDateTimeFormat() As HtmlInputHidden
            Dim __ctrl As New HtmlInputHidden()
            Me.hdnDatePickerDateTimeFormat = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hdnDatePickerDateTimeFormat"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnShowAllPatient() As HtmlInputHidden
            Dim __ctrl As New HtmlInputHidden()
            Me.hdnShowAllPatient = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hdnShowAllPatient"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhidVerify() As HtmlInputHidden
            Dim __ctrl As New HtmlInputHidden()
            Me.hidVerify = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hidVerify"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnPageState() As HtmlInputHidden
            Dim __ctrl As New HtmlInputHidden()
            Me.hdnPageState = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hdnPageState"
            __ctrl.Value = "I"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnDbserialNo() As HtmlInputHidden
            Dim __ctrl As New HtmlInputHidden()
            Me.hdnDbserialNo = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hdnDbserialNo"
            __ctrl.Value = ""
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnrow() As HtmlInputHidden
            Dim __ctrl As New HtmlInputHidden()
            Me.hdnrow = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hdnrow"
            __ctrl.Value = ""
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlrdBtn_ListAll() As RadioButton
            Dim __ctrl As New RadioButton()
            Me.rdBtn_ListAll = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "rdBtn_ListAll"
            __ctrl.AutoPostBack = True
            __ctrl.GroupName = "GridFilter"
            __ctrl.Text = "All Pending"
            __ctrl.CssClass = "RbtnStyle"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlrdBtn_AllRequest() As RadioButton
            Dim __ctrl As New RadioButton()
            Me.rdBtn_AllRequest = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "rdBtn_AllRequest"
            __ctrl.AutoPostBack = True
            __ctrl.GroupName = "GridFilter"
            __ctrl.Text = "All Request"
            __ctrl.CssClass = "RbtnStyle"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlrdBtn_Present() As RadioButton
            Dim __ctrl As New RadioButton()
            Me.rdBtn_Present = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "rdBtn_Present"
            __ctrl.AutoPostBack = True
            __ctrl.GroupName = "GridFilter"
            __ctrl.Text = "Present"
            __ctrl.CssClass = "RbtnStyle"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlrdBtn_Pending() As RadioButton
            Dim __ctrl As New RadioButton()
            Me.rdBtn_Pending = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "rdBtn_Pending"
            __ctrl.AutoPostBack = True
            __ctrl.GroupName = "GridFilter"
            __ctrl.Text = "Pending"
            __ctrl.CssClass = "RbtnStyle"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlFilterDiv() As HtmlGenericControl
            Dim __ctrl As New HtmlGenericControl("div")
            Me.FilterDiv = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ID = "FilterDiv"
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "LGBorder LGShadow")
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "width: 100%; box-sizing: border-box; color: black; padding: 5px")
            Dim listAllButton, allRequestButton, presentButton, pendingButton As RadioButton
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(616, 322, True))
            listAllButton = Me.__BuildControlrdBtn_ListAll()
            __parser.AddParsedSubObject(listAllButton)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            allRequestButton = Me.__BuildControlrdBtn_AllRequest()
            __parser.AddParsedSubObject(allRequestButton)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            presentButton = Me.__BuildControlrdBtn_Present()
            __parser.AddParsedSubObject(presentButton)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            pendingButton = Me.__BuildControlrdBtn_Pending()
            __parser.AddParsedSubObject(pendingButton)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                            </tr>" & vbCrLf & "                        </table>" & vbCrLf & vbCrLf & "                        " & vbCrLf & "                        " & vbCrLf & "                    "))
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control13() As HtmlTableCell
            Dim __ctrl As New HtmlTableCell("th")
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "width: 15%; text-align: left;")
            __ctrl.ID = "tdTimeHeader"
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(New LiteralControl("Time" & vbCrLf & "                                                "))
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control14() As HtmlTableCell
            Dim __ctrl As New HtmlTableCell("th")
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "width: 30%; text-align: left;")
            __ctrl.ID = "tdMedicineHeader"
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(New LiteralControl("Procedure" & vbCrLf & "                                                "))
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control12(ByVal __ctrl As Control)
            Dim timeHeader, procedureHeader As HtmlTableCell
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(938, 497, True))
            timeHeader = Me.__BuildControl__control13()
            __parser.AddParsedSubObject(timeHeader)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                "))
            procedureHeader = Me.__BuildControl__control14()
            __parser.AddParsedSubObject(procedureHeader)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(1435, 805, True))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control19() As HtmlInputHidden
            Dim __ctrl As New HtmlInputHidden()
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hdnSlno"
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control19
            Return __ctrl
        End Function

        Public Sub __DataBinding__control19(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(container.DataItem("RowSlno"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control20() As HtmlInputHidden
            Dim __ctrl As New HtmlInputHidden()
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hdnPdcSlno"
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control20
            Return __ctrl
        End Function

        Public Sub __DataBinding__control20(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(container.DataItem("PNC_SLNO"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control21() As HtmlInputHidden
            Dim __ctrl As New HtmlInputHidden()
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hdnProcdate"
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control21
            Return __ctrl
        End Function

        Public Sub __DataBinding__control21(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(container.DataItem("PND_DATE"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control22() As HtmlInputHidden
            Dim __ctrl As New HtmlInputHidden()
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hdnIpNo"
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control22
            Return __ctrl
        End Function

        Public Sub __DataBinding__control22(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(container.DataItem("IP_NO"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control23() As HtmlInputHidden
            Dim __ctrl As New HtmlInputHidden()
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hdnProcCode"
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control23
            Return __ctrl
        End Function

        Public Sub __DataBinding__control23(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(container.DataItem("PD_CODE"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control24() As HtmlInputHidden
            Dim __ctrl As New HtmlInputHidden()
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hdnProcTime"
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control24
            Return __ctrl
        End Function

        Public Sub __DataBinding__control24(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(container.DataItem("PTD_DATETIME"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control25() As HtmlInputHidden
            Dim __ctrl As New HtmlInputHidden()
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hdnProcDesc"
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control25
            Return __ctrl
        End Function

        Public Sub __DataBinding__control25(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(container.DataItem("PDC_DESC"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control26() As HtmlInputHidden
            Dim __ctrl As New HtmlInputHidden()
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hdnGiven"
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control26
            Return __ctrl
        End Function

        Public Sub __DataBinding__control26(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(container.DataItem("PNC_GIVEN"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control27() As HtmlInputHidden
            Dim __ctrl As New HtmlInputHidden()
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hdnGivenTime"
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control27
            Return __ctrl
        End Function

        Public Sub __DataBinding__control27(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(container.DataItem("GIVENTIME"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control28() As HtmlInputHidden
            Dim __ctrl As New HtmlInputHidden()
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hdnGivenTime24"
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control28
            Return __ctrl
        End Function

        Public Sub __DataBinding__control28(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(container.DataItem("GivenTime24"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control29() As HtmlInputHidden
            Dim __ctrl As New HtmlInputHidden()
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hdnFreq"
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control29
            Return __ctrl
        End Function

        Public Sub __DataBinding__control29(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(container.DataItem("FM_CODE"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control30() As HtmlInputHidden
            Dim __ctrl As New HtmlInputHidden()
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hdnDay"
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control30
            Return __ctrl
        End Function

        Public Sub __DataBinding__control30(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(container.DataItem("PNN_DAYS"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control31() As HtmlInputHidden
            Dim __ctrl As New HtmlInputHidden()
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hdnFreqDesc"
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control31
            Return __ctrl
        End Function

        Public Sub __DataBinding__control31(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(container.DataItem("FMC_DESC"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control32() As DataBoundLiteralControl
            Dim __ctrl As New DataBoundLiteralControl(2, 1)
            __ctrl.SetStaticString(0, vbCrLf & vbCrLf & "                                            " & vbCrLf & "                                            ")
            __ctrl.SetStaticString(1, vbCrLf & "                                          " & vbCrLf & "                                        ")
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control32
            Return __ctrl
        End Function

        Public Sub __DataBind__control32(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, Convert.ToString(container.DataItem("RowSlno"), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control18() As HtmlTableCell
            Dim __ctrl As New HtmlTableCell("td")
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "width: 3%;text-align:center")
            Dim slnoField, givenTime24Field, freqField, dayField, freqDescField As HtmlInputHidden
            Dim rowNumberLiteral As DataBoundLiteralControl
            Dim pdcSlnoField, procDateField, ipNoField, procCodeField, procTimeField, procDescField, givenField, givenTimeField As HtmlInputHidden
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            slnoField = Me.__BuildControl__control19()
            __parser.AddParsedSubObject(slnoField)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            pdcSlnoField = Me.__BuildControl__control20()
            __parser.AddParsedSubObject(pdcSlnoField)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            procDateField = Me.__BuildControl__control21()
            __parser.AddParsedSubObject(procDateField)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            " & vbCrLf & "                                            " & vbCrLf & "                                            "))
            ipNoField = Me.__BuildControl__control22()
            __parser.AddParsedSubObject(ipNoField)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            procCodeField = Me.__BuildControl__control23()
            __parser.AddParsedSubObject(procCodeField)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            procTimeField = Me.__BuildControl__control24()
            __parser.AddParsedSubObject(procTimeField)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            " & vbCrLf & "                                            "))
            procDescField = Me.__BuildControl__control25()
            __parser.AddParsedSubObject(procDescField)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            givenField = Me.__BuildControl__control26()
            __parser.AddParsedSubObject(givenField)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            givenTimeField = Me.__BuildControl__control27()
            __parser.AddParsedSubObject(givenTimeField)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            givenTime24Field = Me.__BuildControl__control28()
            __parser.AddParsedSubObject(givenTime24Field)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            freqField = Me.__BuildControl__control29()
            __parser.AddParsedSubObject(freqField)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            dayField = Me.__BuildControl__control30()
            __parser.AddParsedSubObject(dayField)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            freqDescField = Me.__BuildControl__control31()
            __parser.AddParsedSubObject(freqDescField)
            rowNumberLiteral = Me.__BuildControl__control32()
            __parser.AddParsedSubObject(rowNumberLiteral)
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control34() As DataBoundLiteralControl
            Dim __ctrl As New DataBoundLiteralControl(2, 1)
            __ctrl.SetStaticString(0, vbCrLf & "                                            <label>" & vbCrLf & "                                                ")
            __ctrl.SetStaticString(1, "</label>" & vbCrLf & "                                        ")
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control34
            Return __ctrl
        End Function

        Public Sub __DataBind__control34(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, Convert.ToString(container.DataItem("PTD_DATETIME"), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control33() As HtmlTableCell
            Dim __ctrl As New HtmlTableCell("td")
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "width: 15%;")
            __ctrl.ID = "tdTimeItem"
            Dim timeLiteral As DataBoundLiteralControl = Me.__BuildControl__control34()
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(timeLiteral)
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control36() As DataBoundLiteralControl
            Dim __ctrl As New DataBoundLiteralControl(2, 1)
            __ctrl.SetStaticString(0, vbCrLf & "                                            <label>" & vbCrLf & "                                                ")
            __ctrl.SetStaticString(1, "</label>" & vbCrLf & "                                            " & vbCrLf & "                                        " & vbCrLf & "                                        ")
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control36
            Return __ctrl
        End Function

        Public Sub __DataBind__control36(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, System.Web.HttpUtility.HtmlEncode(Convert.ToString(container.DataItem("PDC_DESC"), System.Globalization.CultureInfo.CurrentCulture)))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control35() As HtmlTableCell
            Dim __ctrl As New HtmlTableCell("td")
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "width: 30%;")
            __ctrl.ID = "tdMedicineItem"
            Dim procedureLiteral As DataBoundLiteralControl = Me.__BuildControl__control36()
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(procedureLiteral)
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control38() As DataBoundLiteralControl
            Dim __ctrl As New DataBoundLiteralControl(2, 1)
            __ctrl.SetStaticString(0, vbCrLf & "                                            <label>" & vbCrLf & "                                                ")
            __ctrl.SetStaticString(1, "</label>" & vbCrLf & "                                        ")
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control38
            Return __ctrl
        End Function

        Public Sub __DataBind__control38(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, Convert.ToString(System.Web.HttpUtility.HtmlEncode(container.DataItem("FMC_DESC").ToString()).Replace(",", "<br/>"), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control37() As HtmlTableCell
            Dim __ctrl As New HtmlTableCell("td")
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "width: 15%;")
            Dim frequencyLiteral As DataBoundLiteralControl = Me.__BuildControl__control38()
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(frequencyLiteral)
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control40() As DataBoundLiteralControl
            Dim __ctrl As New DataBoundLiteralControl(2, 1)
            __ctrl.SetStaticString(0, vbCrLf & "                                            <label>" & vbCrLf & "                                                ")
            __ctrl.SetStaticString(1, " Days</label>" & vbCrLf & "                                        ")
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control40
            Return __ctrl
        End Function

        Public Sub __DataBind__control40(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, Convert.ToString(container.DataItem("PNN_DAYS"), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control39() As HtmlTableCell
            Dim __ctrl As New HtmlTableCell("td")
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "width: 10%;")
            Dim daysLiteral As DataBoundLiteralControl = Me.__BuildControl__control40()
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(daysLiteral)
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control42() As HtmlInputText
            Dim __ctrl As New HtmlInputText()
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text")
            __ctrl.ID = "txtGivenTime"
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "width:100%;box-sizing:border-box")
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "classmarkTime PrevDefault Mandatory")
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control42
            Return __ctrl
        End Function

        Public Sub __DataBinding__control42(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputText = CType(sender, HtmlInputText)
            Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(container.DataItem("GIVENTIME"), System.Globalization.CultureInfo.CurrentCulture)
            target.Disabled = CBool(IIf(container.DataItem("PNC_GIVEN") = "N", False, True))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control43() As HtmlInputHidden
            Dim __ctrl As New HtmlInputHidden()
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hdnAltTime"
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control43
            Return __ctrl
        End Function

        Public Sub __DataBinding__control43(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(container.DataItem("GIVENTIME"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control41() As HtmlTableCell
            Dim __ctrl As New HtmlTableCell("td")
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "width: 15%;")
            Dim givenTimeText As HtmlInputText
            Dim altTimeField As HtmlInputHidden
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            givenTimeText = Me.__BuildControl__control42()
            __parser.AddParsedSubObject(givenTimeText)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            altTimeField = Me.__BuildControl__control43()
            __parser.AddParsedSubObject(altTimeField)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control45() As ImageButton
            Dim __ctrl As New ImageButton()
            __ctrl.ApplyStyleSheetSkin(Me)
            CType(__ctrl, IAttributeAccessor).SetAttribute("Style", "padding: 2px; width: 16px; height: 16px;margin-top:1px")
            __ctrl.CommandName = "EditRow"
            __ctrl.CssClass = "NewButton listingBtn"
            __ctrl.ID = "ListingEdit"
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control45
            Return __ctrl
        End Function

        Public Sub __DataBinding__control45(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As ImageButton = CType(sender, ImageButton)
            Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.ImageUrl = Convert.ToString(IIf(container.DataItem("PNC_GIVEN") = "N", "../Img/pending.png", "../Img/ConfirmGreen.png"), System.Globalization.CultureInfo.CurrentCulture)
            target.ToolTip = Convert.ToString(IIf(container.DataItem("PNC_GIVEN") = "N", "Pending", "Marked"), System.Globalization.CultureInfo.CurrentCulture)
            target.CommandArgument = Convert.ToString(container.DataItem("RowSlno"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control44() As HtmlTableCell
            Dim __ctrl As New HtmlTableCell("td")
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "width: 4%;text-align:right")
            Dim editButton As ImageButton
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            editButton = Me.__BuildControl__control45()
            __parser.AddParsedSubObject(editButton)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control47() As DataBoundLiteralControl
            Dim __ctrl As New DataBoundLiteralControl(2, 1)
            __ctrl.SetStaticString(0, vbCrLf & "                                            ")
            __ctrl.SetStaticString(1, vbCrLf & "                                        ")
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control47
            Return __ctrl
        End Function

        Public Sub __DataBind__control47(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, Convert.ToString(IIf(Not IsDBNull(container.DataItem("PNC_GIVENREMARKS")), "<img src='../Img/patientmessage.png' class='NewButton ShowRemark'  style='width:16px;height:16px;padding:2px;margin-top:1px;vertical-align:initial' title='Remarks'>", "<img src='../Img/patientmessageRed.png' class='NewButton ShowRemark' style='width:16px;height:16px;padding:2px;margin-top:1px;vertical-align:initial' title='Remarks'>"), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control46() As HtmlTableCell
            Dim __ctrl As New HtmlTableCell("td")
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "width: 4%;")
            Dim remarkIconLiteral As DataBoundLiteralControl = Me.__BuildControl__control47()
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(remarkIconLiteral)
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control17(ByVal __ctrl As HtmlTableCellCollection)
            Dim hiddenFieldsCell As HtmlTableCell = Me.__BuildControl__control18()
            __ctrl.Add(hiddenFieldsCell)
            Dim timeCell As HtmlTableCell = Me.__BuildControl__control33()
            __ctrl.Add(timeCell)
            Dim procedureCell As HtmlTableCell = Me.__BuildControl__control35()
            __ctrl.Add(procedureCell)
            Dim frequencyCell As HtmlTableCell = Me.__BuildControl__control37()
            __ctrl.Add(frequencyCell)
            Dim daysCell As HtmlTableCell = Me.__BuildControl__control39()
            __ctrl.Add(daysCell)
            Dim givenTimeCell As HtmlTableCell = Me.__BuildControl__control41()
            __ctrl.Add(givenTimeCell)
            Dim editCell As HtmlTableCell = Me.__BuildControl__control44()
            __ctrl.Add(editCell)
            Dim remarkCell As HtmlTableCell = Me.__BuildControl__control46()
            __ctrl.Add(remarkCell)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control16() As HtmlTableRow
            Dim __ctrl As New HtmlTableRow()
            __ctrl.TemplateControl = Me
            __ctrl.ID = "tdRow"
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "trData")
            Me.__BuildControl__control17(__ctrl.Cells)
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control50() As HtmlTableCell
            Dim __ctrl As New HtmlTableCell("td")
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "display:none")
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control51() As HtmlTableCell
            Dim __ctrl As New HtmlTableCell("td")
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "display:none")
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control52() As HtmlTableCell
            Dim __ctrl As New HtmlTableCell("td")
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "display:none")
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control53() As HtmlTableCell
            Dim __ctrl As New HtmlTableCell("td")
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "display:none")
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control54() As HtmlTableCell
            Dim __ctrl As New HtmlTableCell("td")
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "display:none")
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control55() As HtmlTableCell
            Dim __ctrl As New HtmlTableCell("td")
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "display:none")
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control56() As HtmlTableCell
            Dim __ctrl As New HtmlTableCell("td")
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "display:none")
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control60() As DataBoundLiteralControl
            Dim __ctrl As New DataBoundLiteralControl(1, 1)
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control60
            Return __ctrl
        End Function

        Public Sub __DataBind__control60(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, System.Web.HttpUtility.HtmlEncode(Convert.ToString(container.DataItem("PNC_GIVENREMARKS"), System.Globalization.CultureInfo.CurrentCulture)))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control59() As HtmlTextArea
            Dim __ctrl As New HtmlTextArea()
            __ctrl.ID = "txtAreaRemarks"
            CType(__ctrl, IAttributeAccessor).SetAttribute("maxlength", "500")
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "width: 100%;box-sizing:border-box; resize: none;")
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "txtRemarkChangeEffect")
            CType(__ctrl, IAttributeAccessor).SetAttribute("placeholder", "Remarks")
            Dim remarksLiteral As DataBoundLiteralControl = Me.__BuildControl__control60()
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(remarksLiteral)
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control61() As HtmlInputHidden
            Dim __ctrl As New HtmlInputHidden()
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hdnChkChangeRemark"
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control61
            Return __ctrl
        End Function

        Public Sub __DataBinding__control61(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(container.DataItem("chkRemarkChange"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control58() As HtmlGenericControl
            Dim __ctrl As New HtmlGenericControl("div")
            __ctrl.ID = "divReMarkingDiv"
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "width:98%;box-sizing:border-box;margin-left:1%;")
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "ClassDivReMarkingRow")
            Dim remarksArea As HtmlTextArea
            Dim remarkChangeField As HtmlInputHidden
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                "))
            remarksArea = Me.__BuildControl__control59()
            __parser.AddParsedSubObject(remarksArea)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                "))
            remarkChangeField = Me.__BuildControl__control61()
            __parser.AddParsedSubObject(remarkChangeField)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control57() As HtmlTableCell
            Dim __ctrl As New HtmlTableCell("td")
            __ctrl.ColSpan = 8
            Dim remarkDiv As HtmlGenericControl
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            remarkDiv = Me.__BuildControl__control58()
            __parser.AddParsedSubObject(remarkDiv)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control49(ByVal __ctrl As HtmlTableCellCollection)
            Dim hiddenCell1 As HtmlTableCell = Me.__BuildControl__control50()
            __ctrl.Add(hiddenCell1)
            Dim hiddenCell2 As HtmlTableCell = Me.__BuildControl__control51()
            __ctrl.Add(hiddenCell2)
            Dim hiddenCell3 As HtmlTableCell = Me.__BuildControl__control52()
            __ctrl.Add(hiddenCell3)
            Dim hiddenCell4 As HtmlTableCell = Me.__BuildControl__control53()
            __ctrl.Add(hiddenCell4)
            Dim hiddenCell5 As HtmlTableCell = Me.__BuildControl__control54()
            __ctrl.Add(hiddenCell5)
            Dim hiddenCell6 As HtmlTableCell = Me.__BuildControl__control55()
            __ctrl.Add(hiddenCell6)
            Dim hiddenCell7 As HtmlTableCell = Me.__BuildControl__control56()
            __ctrl.Add(hiddenCell7)
            Dim remarkCell As HtmlTableCell = Me.__BuildControl__control57()
            __ctrl.Add(remarkCell)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control48() As HtmlTableRow
            Dim __ctrl As New HtmlTableRow()
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "trMedRemarks")
            __ctrl.ID = "trRemarkRowId"
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "display: none")
            Me.__BuildControl__control49(__ctrl.Cells)
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control15(ByVal __ctrl As Control)
            Dim dataRow, remarkRow As HtmlTableRow
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            dataRow = Me.__BuildControl__control16()
            __parser.AddParsedSubObject(dataRow)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            remarkRow = Me.__BuildControl__control48()
            __parser.AddParsedSubObject(remarkRow)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control62(ByVal __ctrl As Control)
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </tbody> </table>" & vbCrLf & "                                "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlrptr_ProcMarking() As Repeater
            Dim __ctrl As New Repeater()
            Me.rptr_ProcMarking = __ctrl
            __ctrl.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control12))
            __ctrl.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control15))
            __ctrl.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control62))
            __ctrl.ID = "rptr_ProcMarking"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldivDrugMarkingTable() As HtmlGenericControl
            Dim __ctrl As New HtmlGenericControl("div")
            Me.divDrugMarkingTable = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ID = "divDrugMarkingTable"
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "width: 100%;margin-top:2px; box-sizing: border-box")
            Dim procedureRepeater As Repeater
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            procedureRepeater = Me.__BuildControlrptr_ProcMarking()
            __parser.AddParsedSubObject(procedureRepeater)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control63() As Image
            Dim __ctrl As New Image()
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ImageUrl = "../Img/pending.png"
            CType(__ctrl, IAttributeAccessor).SetAttribute("Style", "padding: 2px; width: 21px; height: 21px; border: none")
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "Legend Priority")
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control64() As Image
            Dim __ctrl As New Image()
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ImageUrl = "../Img/ConfirmGreen.png"
            CType(__ctrl, IAttributeAccessor).SetAttribute("Style", "padding: 2px; width: 21px; height: 21px; border: none")
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "Legend Priority")
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control65() As Image
            Dim __ctrl As New Image()
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ImageUrl = "../Img/patientmessageRed.png"
            CType(__ctrl, IAttributeAccessor).SetAttribute("Style", "padding: 2px; width: 21px; height: 21px; border: none")
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "Legend Priority")
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control66() As Image
            Dim __ctrl As New Image()
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ImageUrl = "../Img/patientmessage.png"
            CType(__ctrl, IAttributeAccessor).SetAttribute("Style", "padding: 2px; width: 21px; height: 21px; border: none")
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "Legend Priority")
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtSave() As Button
            Dim __ctrl As New Button()
            Me.btSave = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "btSave"
            __ctrl.AccessKey = "S"
            __ctrl.Text = "Save[Alt + S]"
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
            CType(__ctrl, IAttributeAccessor).SetAttribute("Style", " width: 100px;")
            __ctrl.UseSubmitBehavior = False
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control67() As HtmlGenericControl
            Dim __ctrl As New HtmlGenericControl("div")
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "ToolDiv")
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "position: fixed; left: 0px; border: 1px solid #DDD9D9; box-sizing: border-box; text-align: right; bottom: 0px; background-color: #f1f1f1; width: 100%; height: 45px; padding: 12px;")
            Dim saveButton As Button
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            saveButton = Me.__BuildControlbtSave()
            __parser.AddParsedSubObject(saveButton)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        <input name=""CloseButton"" type=""button"" accesskey=""O"" class=""NewButton"" id=""CloseButton"" value=""Close[Alt + O]""" & vbCrLf & "                            style="" width: 100px; margin-right: 13px"" />" & vbCrLf & "                    "))
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control11(ByVal __ctrl As Control)
            Dim pageSaveStateField As HtmlInputHidden
            Dim filterDivControl, drugMarkingTableDiv As HtmlGenericControl
            Dim pendingLegend, markedLegend, noRemarksLegend, remarksAddedLegend As Image
            Dim toolDiv As HtmlGenericControl
            Dim timeFrameField, marking24HrsField, dateTimeFormatField, showAllPatientField, verifyField, pageStateField, dbSerialNoField, rowField As HtmlInputHidden
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    " & vbCrLf & "                    <div>" & vbCrLf & "                        "))
            pageSaveStateField = Me.__BuildControlhdnPageSaveState()
            __parser.AddParsedSubObject(pageSaveStateField)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            timeFrameField = Me.__BuildControlhdnHospitalSettingTimeFrame()
            __parser.AddParsedSubObject(timeFrameField)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            marking24HrsField = Me.__BuildControlhdnDrugMarking24Hrs()
            __parser.AddParsedSubObject(marking24HrsField)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            dateTimeFormatField = Me.__BuildControlhdnDatePickerDateTimeFormat()
            __parser.AddParsedSubObject(dateTimeFormatField)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            showAllPatientField = Me.__BuildControlhdnShowAllPatient()
            __parser.AddParsedSubObject(showAllPatientField)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            verifyField = Me.__BuildControlhidVerify()
            __parser.AddParsedSubObject(verifyField)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                        "))
            pageStateField = Me.__BuildControlhdnPageState()
            __parser.AddParsedSubObject(pageStateField)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            dbSerialNoField = Me.__BuildControlhdnDbserialNo()
            __parser.AddParsedSubObject(dbSerialNoField)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            rowField = Me.__BuildControlhdnrow()
            __parser.AddParsedSubObject(rowField)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </div>" & vbCrLf & "                    "))
            filterDivControl = Me.__BuildControlFilterDiv()
            __parser.AddParsedSubObject(filterDivControl)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(2240, 1223, True))
            drugMarkingTableDiv = Me.__BuildControldivDrugMarkingTable()
            __parser.AddParsedSubObject(drugMarkingTableDiv)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(3463, 291, True))
            pendingLegend = Me.__BuildControl__control63()
            __parser.AddParsedSubObject(pendingLegend)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        &nbsp&nbsp<label style=""float: left; margin-left: 1px; margin-top: 5px; margin-right: 5px;"">Marking Pending</label>" & vbCrLf & vbCrLf & "                        "))
            markedLegend = Me.__BuildControl__control64()
            __parser.AddParsedSubObject(markedLegend)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        <label style=""float: left; margin-left: 1px; margin-top: 6px; margin-right: 5px;"">Marked Procedure</label>" & vbCrLf & vbCrLf & "                        "))
            noRemarksLegend = Me.__BuildControl__control65()
            __parser.AddParsedSubObject(noRemarksLegend)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        <label style=""float: left; margin-left: 1px; margin-top: 6px; margin-right: 5px;"">No Remarks</label>" & vbCrLf & vbCrLf & "                        "))
            remarksAddedLegend = Me.__BuildControl__control66()
            __parser.AddParsedSubObject(remarksAddedLegend)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        <label style=""float: left; margin-left: 1px; margin-top: 6px; margin-right: 5px;"">Remarks Added</label>" & vbCrLf & "                    </div>" & vbCrLf & "                    " & vbCrLf & "                    "))
            toolDiv = Me.__BuildControl__control67()
            __parser.AddParsedSubObject(toolDiv)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </div>" & vbCrLf & "                "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlUpdatePanelIntakeOutputEntry() As UpdatePanel
            Dim __ctrl As New UpdatePanel()
            Me.UpdatePanelIntakeOutputEntry = __ctrl
            __ctrl.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control11))
            __ctrl.ID = "UpdatePanelIntakeOutputEntry"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlform1() As HtmlForm
            Dim __ctrl As New HtmlForm()
            Me.form1 = __ctrl
            __ctrl.ID = "form1"
            Dim scriptManagerControl As ScriptManager
            Dim bedCodeField, inpatNoField As HtmlInputHidden
            Dim progressControl As UpdateProgress
            Dim entryPanel As UpdatePanel
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        <div id=""SummaryDiv"" style=""height: 550px; box-sizing: border-box; width: 99.9%; padding: 4px; margin-top: 37px;"">" & vbCrLf & "            "))
            scriptManagerControl = Me.__BuildControlScriptManager1()
            __parser.AddParsedSubObject(scriptManagerControl)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            <div id=""div_pageState"">" & vbCrLf & "                "))
            bedCodeField = Me.__BuildControlhdnBedCode()
            __parser.AddParsedSubObject(bedCodeField)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
            inpatNoField = Me.__BuildControlhdnInpatNo()
            __parser.AddParsedSubObject(inpatNoField)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(3754, 336, True))
            progressControl = Me.__BuildControlUpdateProgress1()
            __parser.AddParsedSubObject(progressControl)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
            entryPanel = Me.__BuildControlUpdatePanelIntakeOutputEntry()
            __parser.AddParsedSubObject(entryPanel)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        </div>" & vbCrLf & "    "))
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As ns_proceduremarking_aspx)
            Me.InitializeCulture()
            Dim headControl As HtmlHead
            Dim formControl As HtmlForm
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html>" & vbCrLf & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbCrLf))
            headControl = Me.__BuildControl__control2()
            __parser.AddParsedSubObject(headControl)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(4090, 10176, True))
            formControl = Me.__BuildControlform1()
            __parser.AddParsedSubObject(formControl)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</body>" & vbCrLf & vbCrLf & "</html>" & vbCrLf))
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
            Return -1591247086
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
