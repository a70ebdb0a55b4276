Imports System.Globalization
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class emr_patientreferencehistory_aspx
        Inherits Global.EMR_PatientReferenceHistory

        Private Shared __initialized As Boolean
        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/EMR/PatientReferenceHistory.aspx"
            If Not __initialized Then
                Dim dependencies(1) As String
                dependencies(0) = "~/EMR/PatientReferenceHistory.aspx"
                dependencies(1) = "~/EMR/PatientReferenceHistory.aspx.vb"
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

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control2() As HtmlTitle
            Dim ctrl As New HtmlTitle()
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As HtmlLink
            Dim ctrl As New HtmlLink()
            ctrl.Href = "../CSS/bluestyle.css"
            CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As HtmlLink
            Dim ctrl As New HtmlLink()
            ctrl.Href = "../CSS/StyleReport.css"
            CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As HtmlLink
            Dim ctrl As New HtmlLink()
            ctrl.Href = "../CSS/EMRStyle.css"
            CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As HtmlLink
            Dim ctrl As New HtmlLink()
            ctrl.Href = "../css/EMRPatientRecord.css"
            CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As HtmlLink
            Dim ctrl As New HtmlLink()
            ctrl.Href = "../jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css"
            CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As HtmlLink
            Dim ctrl As New HtmlLink()
            CType(ctrl, IAttributeAccessor).SetAttribute("rel", "shortcut icon")
            ctrl.Href = "../img/favicon.ico"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlHead1() As HtmlHead
            Dim ctrl As New HtmlHead("head")
            Me.Head1 = ctrl
            ctrl.ID = "Head1"
            Dim title As HtmlTitle = Me.__BuildControl__control2()
            Dim blueStyle, styleReport, emrStyle, patientRecord, jqueryUiStyle, favicon As HtmlLink
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(title)
            blueStyle = Me.__BuildControl__control3()
            parser.AddParsedSubObject(blueStyle)
            styleReport = Me.__BuildControl__control4()
            parser.AddParsedSubObject(styleReport)
            emrStyle = Me.__BuildControl__control5()
            parser.AddParsedSubObject(emrStyle)
            patientRecord = Me.__BuildControl__control6()
            parser.AddParsedSubObject(patientRecord)
            jqueryUiStyle = Me.__BuildControl__control7()
            parser.AddParsedSubObject(jqueryUiStyle)
            favicon = Me.__BuildControl__control8()
            parser.AddParsedSubObject(favicon)
            ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf Me.__RenderHead1))
            Return ctrl
        End Function

        Private Sub __RenderHead1(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
            parameterContainer.Controls(0).RenderControl(__w)
            parameterContainer.Controls(1).RenderControl(__w)
            parameterContainer.Controls(2).RenderControl(__w)
            __w.Write(vbCrLf & "    <script type=""text/javascript"" src=""../jqueryui/js/jquery-1.9.0.js""></script>" & vbCrLf & "    ")
            parameterContainer.Controls(3).RenderControl(__w)
            __w.Write(vbCrLf & "    <script src=""../jqueryui/js/date.js"" type=""text/javascript""></script>" & vbCrLf & "    <script src=""../jqueryui/js/commonScript.js"" type=""text/javascript""></script>" & vbCrLf & "    ")
            parameterContainer.Controls(4).RenderControl(__w)
            __w.Write(vbCrLf & "    ")
            parameterContainer.Controls(5).RenderControl(__w)
            __w.Write(vbCrLf & "    <script type=""text/javascript"" src=""../jqueryui/js/jquery.dataTables.js""></script>" & vbCrLf & "    ")
            parameterContainer.Controls(6).RenderControl(__w)
            __w.Write(vbCrLf & "    <script type=""text/javascript"">" & vbCrLf & vbCrLf & "        $(document).ready(function () {" & vbCrLf & vbCrLf & vbCrLf & "        });" & vbCrLf & vbCrLf & "        function ShowReferenceHisAlert(msg) {" & vbCrLf & vbCrLf & "            if (""")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("EntryFrom")))
            __w.Write(""" == ""VR"") {" & vbCrLf & "                dispAlt(msg)" & vbCrLf & "            }" & vbCrLf & "            else {" & vbCrLf & "                dispAlt(msg)" & vbCrLf & "            }" & vbCrLf & "        }" & vbCrLf & vbCrLf & vbCrLf & "    </script>" & vbCrLf & "    <style>" & vbCrLf & "        .DisplayNone" & vbCrLf & "        {" & vbCrLf & "            display:none;" & vbCrLf & "        }" & vbCrLf & "    </style>" & vbCrLf)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControldivtitle() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("div")
            Me.divtitle = ctrl
            ctrl.ID = "divtitle"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "TitleDisplay")
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControldivHospitalHead() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("div")
            Me.divHospitalHead = ctrl
            ctrl.ID = "divHospitalHead"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "margin-left: 5px;")
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControldivPatientDetl() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("div")
            Me.divPatientDetl = ctrl
            ctrl.ID = "divPatientDetl"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "position: relative; top: 1em;")
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control9(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        <table id=""tblReferenceHistory"" width=""100%"" class=""CommonTable"">" & vbCrLf & "                            <tr class=""HeadStyle"">" & vbCrLf & "                                <th>Sl No</th>" & vbCrLf & "                                <th>Date</th>" & vbCrLf & "                                <th>Referred To</th>" & vbCrLf & "                                <th>Department</th>" & vbCrLf & "                                <th>Facility</th>" & vbCrLf & "                                <th>Visit Type</th>" & vbCrLf & "                                <th>Remarks</th>" & vbCrLf & "                                <th>Reply</th>" & vbCrLf & "                                <th>Admission Reason</th>" & vbCrLf & "                                <th class=""DisplayNone"">Closed Remarks</th>" & vbCrLf & "                            </tr>" & vbCrLf & "                    "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control14() As DataBoundLiteralControl
            Dim ctrl As New DataBoundLiteralControl(2, 1)
            ctrl.SetStaticString(0, vbCrLf & "                                ")
            ctrl.SetStaticString(1, vbCrLf & "                                ")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control14
            Return ctrl
        End Function

        Public Sub __DataBind__control14(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As RepeaterItem
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Container = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, Convert.ToString(Container.ItemIndex + 1, CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control15() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnVisitRefDocName"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control15
            Return ctrl
        End Function

        Public Sub __DataBinding__control15(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As RepeaterItem
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Container = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(Container.DataItem("DOCTORTONAME"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control16() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnRefferedDate"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control16
            Return ctrl
        End Function

        Public Sub __DataBinding__control16(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As RepeaterItem
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Container = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(Container.DataItem("VREQTODATE"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control17() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidReqToDate"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control17
            Return ctrl
        End Function

        Public Sub __DataBinding__control17(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As RepeaterItem
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Container = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(Container.DataItem("VREQTODATE"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control18() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnreqtype"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control18
            Return ctrl
        End Function

        Public Sub __DataBinding__control18(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As RepeaterItem
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Container = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(Container.DataItem("VISITTYPECODE"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control19() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnCvSlNo"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control19
            Return ctrl
        End Function

        Public Sub __DataBinding__control19(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As RepeaterItem
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Container = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(Container.DataItem("CV_SLNO"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control20() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnCvcClose"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control20
            Return ctrl
        End Function

        Public Sub __DataBinding__control20(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As RepeaterItem
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Container = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(Container.DataItem("CVC_CLOSE"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control21() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnIpNo"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control21
            Return ctrl
        End Function

        Public Sub __DataBinding__control21(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As RepeaterItem
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Container = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(Container.DataItem("IP_NO"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control22() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnCvcIpOp"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control22
            Return ctrl
        End Function

        Public Sub __DataBinding__control22(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As RepeaterItem
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Container = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(Container.DataItem("CVC_IPOP"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control23() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnVisitType"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control23
            Return ctrl
        End Function

        Public Sub __DataBinding__control23(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As RepeaterItem
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Container = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(Container.DataItem("VSC_TYPE"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control24() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnSlNo"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control24
            Return ctrl
        End Function

        Public Sub __DataBinding__control24(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As RepeaterItem
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Container = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(Container.ItemIndex + 1, CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control13() As HtmlTableCell
            Dim ctrl As New HtmlTableCell("td")
            ctrl.Align = "center"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "border-color: #DCDCDC; width: 2%")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "RowClick")
            Dim indexLiteral As DataBoundLiteralControl = Me.__BuildControl__control14()
            Dim visitType, slNo, refDocName, referredDate, reqToDate, reqType, cvSlNo, cvcClose, ipNo, cvcIpOp As HtmlInputHidden
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(indexLiteral)
            refDocName = Me.__BuildControl__control15()
            parser.AddParsedSubObject(refDocName)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            referredDate = Me.__BuildControl__control16()
            parser.AddParsedSubObject(referredDate)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            reqToDate = Me.__BuildControl__control17()
            parser.AddParsedSubObject(reqToDate)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            reqType = Me.__BuildControl__control18()
            parser.AddParsedSubObject(reqType)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            cvSlNo = Me.__BuildControl__control19()
            parser.AddParsedSubObject(cvSlNo)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            cvcClose = Me.__BuildControl__control20()
            parser.AddParsedSubObject(cvcClose)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            ipNo = Me.__BuildControl__control21()
            parser.AddParsedSubObject(ipNo)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            cvcIpOp = Me.__BuildControl__control22()
            parser.AddParsedSubObject(cvcIpOp)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            visitType = Me.__BuildControl__control23()
            parser.AddParsedSubObject(visitType)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            slNo = Me.__BuildControl__control24()
            parser.AddParsedSubObject(slNo)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control26() As DataBoundLiteralControl
            Dim ctrl As New DataBoundLiteralControl(2, 1)
            ctrl.SetStaticString(0, vbCrLf & "                                ")
            ctrl.SetStaticString(1, vbCrLf & "                            ")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control26
            Return ctrl
        End Function

        Public Sub __DataBind__control26(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As RepeaterItem
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Container = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, Convert.ToString(Container.DataItem("VREQDATE"), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control25() As HtmlTableCell
            Dim ctrl As New HtmlTableCell("td")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "word-break: break-word; white-space: normal; border-color: #DCDCDC; padding-left: 3px;" & vbCrLf & "                                width: 6%;")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "RowClick")
            Dim dateLiteral As DataBoundLiteralControl = Me.__BuildControl__control26()
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(dateLiteral)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control28() As DataBoundLiteralControl
            Dim ctrl As New DataBoundLiteralControl(1, 1)
            ctrl.SetStaticString(0, vbCrLf & "                                Dr.")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control28
            Return ctrl
        End Function

        Public Sub __DataBind__control28(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As RepeaterItem
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Container = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, HttpUtility.HtmlEncode(Convert.ToString(Container.DataItem("DOCTORTONAME"), CultureInfo.CurrentCulture)))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control29() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidToDoCode"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control29
            Return ctrl
        End Function

        Public Sub __DataBinding__control29(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As RepeaterItem
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Container = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(Container.DataItem("VREQTODOCODE"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control27() As HtmlTableCell
            Dim ctrl As New HtmlTableCell("td")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "word-break: break-word; white-space: normal; border-color: #DCDCDC; padding-left: 3px;" & vbCrLf & "                                width: 10%;")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "RowClick")
            Dim doctorLiteral As DataBoundLiteralControl = Me.__BuildControl__control28()
            Dim toDoCode As HtmlInputHidden
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(doctorLiteral)
            toDoCode = Me.__BuildControl__control29()
            parser.AddParsedSubObject(toDoCode)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control31() As DataBoundLiteralControl
            Dim ctrl As New DataBoundLiteralControl(2, 1)
            ctrl.SetStaticString(0, vbCrLf & "                                ")
            ctrl.SetStaticString(1, vbCrLf & "                            ")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control31
            Return ctrl
        End Function

        Public Sub __DataBind__control31(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As RepeaterItem
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Container = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, HttpUtility.HtmlEncode(Convert.ToString(Container.DataItem("DocDeptDesc"), CultureInfo.CurrentCulture)))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control30() As HtmlTableCell
            Dim ctrl As New HtmlTableCell("td")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "word-break: break-word; white-space: normal; border-color: #DCDCDC; padding-left: 3px;" & vbCrLf & "                                width: 10%;")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "RowClick")
            Dim departmentLiteral As DataBoundLiteralControl = Me.__BuildControl__control31()
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(departmentLiteral)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control33() As DataBoundLiteralControl
            Dim ctrl As New DataBoundLiteralControl(2, 1)
            ctrl.SetStaticString(0, vbCrLf & "                                ")
            ctrl.SetStaticString(1, vbCrLf & "                                ")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control33
            Return ctrl
        End Function

        Public Sub __DataBind__control33(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As RepeaterItem
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Container = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, HttpUtility.HtmlEncode(Convert.ToString(Container.DataItem("MHC_DESC"), CultureInfo.CurrentCulture)))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control34() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "ReqMhCode"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control34
            Return ctrl
        End Function

        Public Sub __DataBinding__control34(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As RepeaterItem
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Container = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(Container.DataItem("VRC_REQTOMHCODE"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control32() As HtmlTableCell
            Dim ctrl As New HtmlTableCell("td")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "word-break: break-word; white-space: normal; border-color: #DCDCDC; padding-left: 3px;" & vbCrLf & "                                width: 10%;")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "RowClick")
            Dim facilityLiteral As DataBoundLiteralControl = Me.__BuildControl__control33()
            Dim reqMhCode As HtmlInputHidden
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(facilityLiteral)
            reqMhCode = Me.__BuildControl__control34()
            parser.AddParsedSubObject(reqMhCode)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control36() As Label
            Dim ctrl As New Label()
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblVisitType"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control36
            Return ctrl
        End Function

        Public Sub __DataBinding__control36(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As RepeaterItem
            Dim target As Label = CType(sender, Label)
            Container = CType(target.BindingContainer, RepeaterItem)
            target.Text = HttpUtility.HtmlEncode(Convert.ToString(Container.DataItem("VISITTYPE"), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control37() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnVrqSlno"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control37
            Return ctrl
        End Function

        Public Sub __DataBinding__control37(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As RepeaterItem
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Container = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(Container.DataItem("VREQSLNO"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control38() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidCancel"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control38
            Return ctrl
        End Function

        Public Sub __DataBinding__control38(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As RepeaterItem
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Container = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(Container.DataItem("VREQCANCEL"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control39() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidClose"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control39
            Return ctrl
        End Function

        Public Sub __DataBinding__control39(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As RepeaterItem
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Container = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(Container.DataItem("VREQCLOSE"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control40() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidIpNo"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control40
            Return ctrl
        End Function

        Public Sub __DataBinding__control40(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As RepeaterItem
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Container = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(Container.DataItem("VREQIPNO"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control41() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidReqByDoCode"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control41
            Return ctrl
        End Function

        Public Sub __DataBinding__control41(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As RepeaterItem
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Container = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(Container.DataItem("VREQBYDOCODE"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control42() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnTreatmentCompleted"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control42
            Return ctrl
        End Function

        Public Sub __DataBinding__control42(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As RepeaterItem
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Container = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(Container.DataItem("TreatmentCompleted"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control43() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnCompletedRemarks"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control43
            Return ctrl
        End Function

        Public Sub __DataBinding__control43(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As RepeaterItem
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Container = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(Container.DataItem("CVC_CLOSEDREMARKS"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control35() As HtmlTableCell
            Dim ctrl As New HtmlTableCell("td")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "border-color: #DCDCDC; padding-left: 3px; width: 6%;")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "RowClick")
            Dim visitTypeLabel As Label
            Dim vrqSlNo, cancel, closed, reqIpNo, reqByDoCode, treatmentCompleted, completedRemarks As HtmlInputHidden
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            visitTypeLabel = Me.__BuildControl__control36()
            parser.AddParsedSubObject(visitTypeLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                " & vbCrLf & "                                "))
            vrqSlNo = Me.__BuildControl__control37()
            parser.AddParsedSubObject(vrqSlNo)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            cancel = Me.__BuildControl__control38()
            parser.AddParsedSubObject(cancel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            closed = Me.__BuildControl__control39()
            parser.AddParsedSubObject(closed)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            reqIpNo = Me.__BuildControl__control40()
            parser.AddParsedSubObject(reqIpNo)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            reqByDoCode = Me.__BuildControl__control41()
            parser.AddParsedSubObject(reqByDoCode)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            treatmentCompleted = Me.__BuildControl__control42()
            parser.AddParsedSubObject(treatmentCompleted)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            completedRemarks = Me.__BuildControl__control43()
            parser.AddParsedSubObject(completedRemarks)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control45() As DataBoundLiteralControl
            Dim ctrl As New DataBoundLiteralControl(2, 1)
            ctrl.SetStaticString(0, vbCrLf & "                                ")
            ctrl.SetStaticString(1, vbCrLf & "                            ")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control45
            Return ctrl
        End Function

        Public Sub __DataBind__control45(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As RepeaterItem
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Container = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, Convert.ToString(HttpUtility.HtmlEncode(Container.DataItem("VISITREMARKS").ToString()).Replace(vbCr, "").Replace(vbLf, vbCrLf).Replace(Environment.NewLine, "<br />"), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control44() As HtmlTableCell
            Dim ctrl As New HtmlTableCell("td")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "word-break: break-word; white-space: normal; border-color: #DCDCDC; padding-left: 3px;" & vbCrLf & "                                width: 15%;")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "RowClick")
            Dim remarksLiteral As DataBoundLiteralControl = Me.__BuildControl__control45()
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(remarksLiteral)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control47() As DataBoundLiteralControl
            Dim ctrl As New DataBoundLiteralControl(2, 1)
            ctrl.SetStaticString(0, vbCrLf & "                                ")
            ctrl.SetStaticString(1, vbCrLf & "                            ")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control47
            Return ctrl
        End Function

        Public Sub __DataBind__control47(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As RepeaterItem
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Container = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, HttpUtility.HtmlEncode(Convert.ToString(Container.DataItem("ReplyRemark"), CultureInfo.CurrentCulture)))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control46() As HtmlTableCell
            Dim ctrl As New HtmlTableCell("td")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "border-color: #DCDCDC; word-break: break-word; white-space: normal; padding-left: 3px;" & vbCrLf & "                                width: 16%;")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "RowClick")
            Dim replyLiteral As DataBoundLiteralControl = Me.__BuildControl__control47()
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(replyLiteral)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control49() As DataBoundLiteralControl
            Dim ctrl As New DataBoundLiteralControl(2, 1)
            ctrl.SetStaticString(0, vbCrLf & "                                ")
            ctrl.SetStaticString(1, vbCrLf & "                            ")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control49
            Return ctrl
        End Function

        Public Sub __DataBind__control49(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As RepeaterItem
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Container = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, HttpUtility.HtmlEncode(Convert.ToString(If(Not IsDBNull(Container.DataItem("AdmnReason")), Container.DataItem("AdmnReason"), ""), CultureInfo.CurrentCulture)))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control48() As HtmlTableCell
            Dim ctrl As New HtmlTableCell("td")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "tdreason RowClick")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "border-color: #DCDCDC; word-break: break-word;" & vbCrLf & "                                white-space: normal; padding-left: 3px; width: 9%;")
            Dim reasonLiteral As DataBoundLiteralControl = Me.__BuildControl__control49()
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(reasonLiteral)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control51() As DataBoundLiteralControl
            Dim ctrl As New DataBoundLiteralControl(2, 1)
            ctrl.SetStaticString(0, vbCrLf & "                                ")
            ctrl.SetStaticString(1, vbCrLf & "                            ")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control51
            Return ctrl
        End Function

        Public Sub __DataBind__control51(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As RepeaterItem
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Container = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, HttpUtility.HtmlEncode(Convert.ToString(If(Not IsDBNull(Container.DataItem("CVC_CLOSEDREMARKS")), Container.DataItem("CVC_CLOSEDREMARKS"), ""), CultureInfo.CurrentCulture)))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control50() As HtmlTableCell
            Dim ctrl As New HtmlTableCell("td")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "word-break: break-word; white-space: normal; border-color: #DCDCDC; padding-left: 3px;" & vbCrLf & "                                width: 16%;display:none;")
            Dim closedRemarksLiteral As DataBoundLiteralControl = Me.__BuildControl__control51()
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(closedRemarksLiteral)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control12(ByVal __ctrl As HtmlTableCellCollection)
            Dim indexCell As HtmlTableCell = Me.__BuildControl__control13()
            __ctrl.Add(indexCell)
            Dim closedRemarksCell As HtmlTableCell
            Dim dateCell As HtmlTableCell = Me.__BuildControl__control25()
            __ctrl.Add(dateCell)
            Dim doctorCell As HtmlTableCell = Me.__BuildControl__control27()
            __ctrl.Add(doctorCell)
            Dim departmentCell As HtmlTableCell = Me.__BuildControl__control30()
            __ctrl.Add(departmentCell)
            Dim facilityCell As HtmlTableCell = Me.__BuildControl__control32()
            __ctrl.Add(facilityCell)
            Dim visitTypeCell As HtmlTableCell = Me.__BuildControl__control35()
            __ctrl.Add(visitTypeCell)
            Dim remarksCell As HtmlTableCell = Me.__BuildControl__control44()
            __ctrl.Add(remarksCell)
            Dim replyCell As HtmlTableCell = Me.__BuildControl__control46()
            __ctrl.Add(replyCell)
            Dim reasonCell As HtmlTableCell = Me.__BuildControl__control48()
            __ctrl.Add(reasonCell)
            closedRemarksCell = Me.__BuildControl__control50()
            __ctrl.Add(closedRemarksCell)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control11() As HtmlTableRow
            Dim ctrl As New HtmlTableRow()
            ctrl.TemplateControl = Me
            ctrl.ID = "MedRow"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "TableData")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "cursor: default;")
            Me.__BuildControl__control12(ctrl.Cells)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control10(ByVal __ctrl As Control)
            Dim row As HtmlTableRow
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            row = Me.__BuildControl__control11()
            parser.AddParsedSubObject(row)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control52(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </table>" & vbCrLf & "                    "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlrptPreviousPresc() As Repeater
            Dim ctrl As New Repeater()
            Me.rptPreviousPresc = ctrl
            ctrl.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control9))
            ctrl.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control10))
            ctrl.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control52))
            ctrl.ID = "rptPreviousPresc"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControldivReferenceHistory() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("div")
            Me.divReferenceHistory = ctrl
            ctrl.ID = "divReferenceHistory"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "position: relative; top: 2em;")
            Dim repeater As Repeater
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            <div id=""divrptr"" style=""height: auto;"">" & vbCrLf & "                "))
            repeater = Me.__BuildControlrptPreviousPresc()
            parser.AddParsedSubObject(repeater)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </div>" & vbCrLf & "        "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlform2() As HtmlForm
            Dim ctrl As New HtmlForm()
            Me.form2 = ctrl
            ctrl.ID = "form2"
            Dim titleDiv, hospitalHeadDiv, patientDetailDiv, referenceHistoryDiv As HtmlGenericControl
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <div style=""position: relative; top: 2em;"">" & vbCrLf & "        "))
            titleDiv = Me.__BuildControldivtitle()
            parser.AddParsedSubObject(titleDiv)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
            hospitalHeadDiv = Me.__BuildControldivHospitalHead()
            parser.AddParsedSubObject(hospitalHeadDiv)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
            patientDetailDiv = Me.__BuildControldivPatientDetl()
            parser.AddParsedSubObject(patientDetailDiv)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
            referenceHistoryDiv = Me.__BuildControldivReferenceHistory()
            parser.AddParsedSubObject(referenceHistoryDiv)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    </div>" & vbCrLf & "    "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As emr_patientreferencehistory_aspx)
            Me.InitializeCulture()
            Dim head As HtmlHead
            Dim form As HtmlForm
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.0 Transitional//EN"" ""http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd"">" & vbCrLf & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbCrLf))
            head = Me.__BuildControlHead1()
            parser.AddParsedSubObject(head)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<body>" & vbCrLf & "    "))
            form = Me.__BuildControlform2()
            parser.AddParsedSubObject(form)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.__BuildControlTree(Me)
            Me.AddWrappedFileDependencies(__fileDependencies)
            Me.Request.ValidateInput()
        End Sub

        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return 1071246201
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
