<%@ Page Language="vb" Debug="true" AutoEventWireup="false" Inherits="EMR_PatientReferenceHistory"
    CodeFile="PatientReferenceHistory.aspx.vb" %>

<%@ Register Assembly="CylazaFx40.Sysatro.EMR" Namespace="CylazaFx40.Sysatro.EMR.WebControls"
    TagPrefix="EMR" %>
<!DOCTYPE html PUBLIC "-//W3C//DTD XHTML 1.0 Transitional//EN" "http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd">

<html xmlns="http://www.w3.org/1999/xhtml">
<head id="Head1" runat="server">
    <title></title>
    <link href="../CSS/bluestyle.css" rel="stylesheet" type="text/css" />
    <link href="../CSS/StyleReport.css" rel="stylesheet" type="text/css" />
    <script type="text/javascript" src="../jqueryui/js/jquery-1.9.0.js"></script>
    <link href="../CSS/EMRStyle.css" rel="stylesheet" type="text/css" />
    <script src="../jqueryui/js/date.js" type="text/javascript"></script>
    <script src="../jqueryui/js/commonScript.js" type="text/javascript"></script>
    <link href="../css/EMRPatientRecord.css" rel="stylesheet" type="text/css" />
    <link href="../jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css" rel="stylesheet"
        type="text/css" />
    <script type="text/javascript" src="../jqueryui/js/jquery.dataTables.js"></script>
    <link rel="shortcut icon" href="../img/favicon.ico" />
    <script type="text/javascript">

        $(document).ready(function () {


        });

        function ShowReferenceHisAlert(msg) {

            if ("<%=HttpUtility.JavaScriptStringEncode(Request("EntryFrom"))%>" == "VR") {
                dispAlt(msg)
            }
            else {
                dispAlt(msg)
            }
        }


    </script>
    <style>
        .DisplayNone
        {
            display:none;
        }
    </style>
</head>
<body>
    <form id="form2" runat="server">
    <div style="position: relative; top: 2em;">
        <div id="divtitle" runat="server" class="TitleDisplay">
        </div>
        <div id="divHospitalHead" runat="server" style="margin-left: 5px;">
        </div>
        <div id="divPatientDetl" runat="server" style="position: relative; top: 1em;">
        </div>
        <div id="divReferenceHistory" runat="server" style="position: relative; top: 2em;">
            <div id="divrptr" style="height: auto;">
                <asp:Repeater ID="rptPreviousPresc" runat="server">
                    <HeaderTemplate>
                        <table id="tblReferenceHistory" width="100%" class="CommonTable">
                            <tr class="HeadStyle">
                                <th>Sl No</th>
                                <th>Date</th>
                                <th>Referred To</th>
                                <th>Department</th>
                                <th>Facility</th>
                                <th>Visit Type</th>
                                <th>Remarks</th>
                                <th>Reply</th>
                                <th>Admission Reason</th>
                                <th class="DisplayNone">Closed Remarks</th>
                            </tr>
                    </HeaderTemplate>
                    <ItemTemplate>
                        <tr id='MedRow' class='TableData' style="cursor: default;">
                            <td align="center" style="border-color: #DCDCDC; width: 2%" class="RowClick">
                                <%#Convert.tostring(Container.ItemIndex + 1) %>
                                <input type="hidden" id="hdnVisitRefDocName" value="<%#Convert.tostring(Container.DataItem("DOCTORTONAME")) %>" runat="server" />
                                <input type="hidden" id="hdnRefferedDate" value="<%#Convert.tostring(Container.DataItem("VREQTODATE")) %>" runat="server" />
                                <input id="hidReqToDate" type="hidden" value="<%#Convert.tostring(Container.DataItem("VREQTODATE")) %>"
                                    runat="server" />
                                <input type="hidden" id="hdnreqtype" value="<%#Convert.tostring(Container.DataItem("VISITTYPECODE")) %>"
                                    runat="server" />
                                <input type="hidden" id="hdnCvSlNo" value="<%#Convert.tostring(Container.DataItem("CV_SLNO")) %>"
                                    runat="server" />
                                <input type="hidden" id="hdnCvcClose" value="<%#Convert.tostring(Container.DataItem("CVC_CLOSE")) %>"
                                    runat="server" />
                                <input type="hidden" id="hdnIpNo" value="<%#Convert.tostring(Container.DataItem("IP_NO"))%>"
                                    runat="server" />
                                <input type="hidden" id="hdnCvcIpOp" value="<%#Convert.tostring(Container.DataItem("CVC_IPOP"))%>"
                                    runat="server" />
                                <input type="hidden" id="hdnVisitType" value="<%#Convert.tostring(Container.DataItem("VSC_TYPE")) %>"
                                    runat="server" />
                                <input type="hidden" id="hdnSlNo" value="<%#Container.ItemIndex + 1 %>" runat="server" />
                            </td>
                            <td style="word-break: break-word; white-space: normal; border-color: #DCDCDC; padding-left: 3px;
                                width: 6%;" class="RowClick">
                                <%#Convert.ToString(Container.DataItem("VREQDATE"))%>
                            </td>
                            <td style="word-break: break-word; white-space: normal; border-color: #DCDCDC; padding-left: 3px;
                                width: 10%;" class="RowClick">
                                Dr.<%#HttpUtility.HtmlEncode(Convert.ToString(Container.DataItem("DOCTORTONAME")))%><input type="hidden" id="hidToDoCode" value="<%#Convert.tostring(Container.DataItem("VREQTODOCODE")) %>"
                                    runat="server" />
                            </td>
                            <td style="word-break: break-word; white-space: normal; border-color: #DCDCDC; padding-left: 3px;
                                width: 10%;" class="RowClick">
                                <%#HttpUtility.HtmlEncode(Convert.ToString(Container.DataItem("DocDeptDesc")))%>
                            </td>
                            <td style="word-break: break-word; white-space: normal; border-color: #DCDCDC; padding-left: 3px;
                                width: 10%;" class="RowClick">
                                <%#HttpUtility.HtmlEncode(Convert.ToString(Container.DataItem("MHC_DESC")))%>
                                <input type="hidden" id="ReqMhCode" value="<%#Convert.tostring(Container.DataItem("VRC_REQTOMHCODE")) %>"
                                    runat="server" />
                            </td>
                            <td style="border-color: #DCDCDC; padding-left: 3px; width: 6%;" class="RowClick">
                                <asp:Label ID="lblVisitType" runat="server" Text='<%#HttpUtility.HtmlEncode(Convert.ToString(Container.DataItem("VISITTYPE")))%>'></asp:Label>
                                
                                <input type="hidden" id="hdnVrqSlno" value="<%#convert.tostring(Container.DataItem("VREQSLNO")) %>"
                                    runat="server" />
                                <input type="hidden" id="hidCancel" value="<%#Convert.tostring(Container.DataItem("VREQCANCEL")) %>"
                                    runat="server" />
                                <input type="hidden" id="hidClose" value="<%#Convert.ToSTring(Container.DataItem("VREQCLOSE"))%>"
                                    runat="server" />
                                <input type="hidden" id="hidIpNo" value="<%#Convert.ToString(Container.DataItem("VREQIPNO")) %>"
                                    runat="server" />
                                <input type="hidden" id="hidReqByDoCode" value="<%#Convert.ToString(Container.DataItem("VREQBYDOCODE")) %>"
                                    runat="server" />
                                <input type="hidden" id="hdnTreatmentCompleted" value="<%#Convert.ToString(Container.DataItem("TreatmentCompleted")) %>"
                                    runat="server" />
                                <input type="hidden" id="hdnCompletedRemarks" value="<%#Convert.ToString(Container.DataItem("CVC_CLOSEDREMARKS")) %>"
                                    runat="server" />
                            </td>
                            <td style="word-break: break-word; white-space: normal; border-color: #DCDCDC; padding-left: 3px;
                                width: 15%;" class="RowClick">
                                <%#Convert.ToString(HttpUtility.HtmlEncode(Container.DataItem("VISITREMARKS").ToString()).Replace(vbCr, "").Replace(vbLf, vbCrLf).Replace(Environment.NewLine, "<br />"))%>
                            </td>
                            <td style="border-color: #DCDCDC; word-break: break-word; white-space: normal; padding-left: 3px;
                                width: 16%;" class="RowClick">
                                <%#HttpUtility.HtmlEncode(Convert.ToString(Container.DataItem("ReplyRemark")))%>
                            </td>
                            <td class="tdreason RowClick" style="border-color: #DCDCDC; word-break: break-word;
                                white-space: normal; padding-left: 3px; width: 9%;">
                                <%#HttpUtility.HtmlEncode(Convert.ToString(If(Not IsDBNull(Container.DataItem("AdmnReason")), Container.DataItem("AdmnReason"), "")))%>
                            </td>
                            <td style="word-break: break-word; white-space: normal; border-color: #DCDCDC; padding-left: 3px;
                                width: 16%;display:none;">
                                <%#HttpUtility.HtmlEncode(Convert.tostring(If(Not IsDBNull(Container.DataItem("CVC_CLOSEDREMARKS")), Container.DataItem("CVC_CLOSEDREMARKS"), "")))  %>
                            </td>
                        </tr>
                    </ItemTemplate>
                    <FooterTemplate>
                        </table>
                    </FooterTemplate>
                </asp:Repeater>
            </div>
        </div>
    </div>
    </form>
</body>
</html>
