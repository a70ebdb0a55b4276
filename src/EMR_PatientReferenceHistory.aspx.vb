Imports Cylaza.Mediware.CAS.Core
Imports Cylaza.Mediware.CAS.Domain
Imports System.Text

Partial Class EMR_PatientReferenceHistory
    Inherits System.Web.UI.Page
    Private _genFun As New GenFunction
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Loading runs only on the first request, so postbacks keep whatever the page built then
        ' and do not query again.
        If Not IsPostBack Then
            Call Load_ReferenceHistory()
        End If
    End Sub
    Protected Sub Load_ReferenceHistory()
        Dim _criteria As Criteria
        Dim dtReferenceHistory As DataTable = New DataTable
        Dim _ReferenceBLL As ReferenceBLL
        Dim sb As New StringBuilder
        Dim _settBLL As SettingsBLL
        Dim _settingDto As New HospitalSettingsDto
        _settBLL = New SettingsBLL
        Dim _Hospital As DataTable = New DataTable
        Dim _HospitalBLL As HospitalBLL
        _HospitalBLL = New HospitalBLL
        _ReferenceBLL = New ReferenceBLL
        _criteria = New Criteria
        Try
            'For Hospital Details Header
            If Request("hsptl_head") = "Y" Then
                _settingDto = _settBLL.GetHospitalSettings()
                ' The hospital is looked up by the Mhcode query value, and only its first row is
                ' read. An empty table throws at the first Rows(0) access; the catch below logs
                ' it, and the history grid is never bound.
                _Hospital = _HospitalBLL.RetrieveAsDt(_criteria, Request("Mhcode"))
                sb.AppendLine("<table width='100%' border='0' class='SlipClass' cellspacing='0' cellpadding='1'>")
                sb.AppendLine(" <tr><td width='11%'>")
                sb.AppendLine("<img src='../img/HospitalLogo.png' width='74' height='87' data-logo='" & Server.HtmlEncode(Convert.ToString(_Hospital.Rows(0)("HospitalName"))) & "'/>")
                sb.AppendLine(" </td><td style='text-align: left;' width='92%'>")
                sb.AppendLine("<h1 style='font-size: 20px; padding: 0; line-height: 15px;'>" & Server.HtmlEncode(Convert.ToString(_Hospital.Rows(0)("HospitalName"))) & "</h1> <br>")
                sb.AppendLine("<span style='font-size: 14px;'>")
                sb.AppendLine("" & Server.HtmlEncode(Convert.ToString(IIf(IsDBNull(_Hospital.Rows(0)("HospitalAddress1")), "", _Hospital.Rows(0)("HospitalAddress1")))) & ",")
                sb.AppendLine("" & Server.HtmlEncode(Convert.ToString(IIf(IsDBNull(_Hospital.Rows(0)("HospitalAddress2")), "", _Hospital.Rows(0)("HospitalAddress2")))) & ",")
                sb.AppendLine("" & Server.HtmlEncode(Convert.ToString(IIf(IsDBNull(_Hospital.Rows(0)("HospitalEmail")), "", "Email:" + _Hospital.Rows(0)("HospitalEmail")))) & "")
                sb.AppendLine("</span>")
                sb.AppendLine("</td></tr></table>")
                ' The header markup goes in as raw HTML, which is why every database value above
                ' passes through HtmlEncode. Clearing the builder lets it be reused later.
                divHospitalHead.InnerHtml = sb.ToString()
                sb.Clear()
            End If
            ' Entry from PR or PRC swaps the plain title for the patient header. Every other entry
            ' point shows MenuName as the title, and setting InnerText encodes it.
            If Request("EntryFrom") = "PR" Or Request("EntryFrom") = "PRC" Then

                '----PatientDetails
                Call PatientDetails()
                divtitle.Visible = False

            Else
                divtitle.InnerText = Request("MenuName")
            End If
            ' Only the PRC entry point passes "PRC" as a filter argument; all others pass an empty
            ' string. The remaining arguments are the same for every caller.
            dtReferenceHistory = _ReferenceBLL.GetReferenceHistory(Request("PT_NO"), Request("DOCODE"), Nothing, "", IIf(Request("EntryFrom") = "PRC", "PRC", ""), "All", "")
            If Request("EntryFrom") = "PRC" And dtReferenceHistory.Rows.Count > 0 Then
                ' Single quotes in VREQSLNO are doubled so the value stays inside the DataTable
                ' expression literal. For example, 12'A becomes VREQSLNO='12''A'.
                Dim dtfiltered As DataRow() = dtReferenceHistory.Select("VREQSLNO='" & Replace(Request("VREQSLNO"), "'", "''") & "'")
                ' CopyToDataTable throws on an empty row array, so a selection with no matches
                ' falls back to an empty clone instead. The clone keeps the schema and drops every
                ' row.
                If dtfiltered.Length > 0 Then
                    dtReferenceHistory = dtfiltered.CopyToDataTable
                Else
                    dtReferenceHistory = dtReferenceHistory.Clone()
                End If
            End If
            ' A history with no rows, including a PRC filter that matched nothing, is never bound.
            ' Instead, a client script hides the history section.
            If dtReferenceHistory.Rows.Count > 0 Then
                rptPreviousPresc.DataSource = dtReferenceHistory
                rptPreviousPresc.DataBind()
            Else
                Call _genFun.RunScript(Me, "$('#divReferenceHistory').hide();", True)
            End If
        Catch ex As Exception
            ' Any failure in loading is only logged with a page prefix and is not shown to the
            ' user. Markup already written to the header divs before the failure still renders.
            _genFun.AddToLogFile("PatientReferenceHistory:" & ex.Message, Nothing, "", "")
        End Try
    End Sub
    ''' <summary>
    ''' Builds the title bar and a two-row patient summary for the PR and PRC entry points, then
    ''' writes it into divPatientDetl.
    ''' </summary>
    Private Sub PatientDetails()
        Dim _PatientBLL As PatientBLL
        _PatientBLL = New PatientBLL
        Dim _dt As DataTable = New DataTable
        Dim sb As New StringBuilder
        Try
            ' A missing PT_NO gives Len of 0, so no lookup happens and the patient block stays
            ' empty. An unknown patient leaves it empty too.
            If Len(Request("PT_NO")) > 0 Then
                _dt = _PatientBLL.GetPatientById(Request("PT_NO"), "", "", "", "")
                If _dt.Rows.Count > 0 Then
                    sb.AppendLine("<table width='100%' border='0' class='HeadStyle' cellspacing='0' cellpadding='1'>")
                    sb.AppendLine("<tr style='height: 25px;'>")
                    sb.AppendLine("<th style='text-align: center; font-size: medium; background-color: rgb(39, 147, 246);color: White;' colspan='6'>")
                    sb.AppendLine("" & Server.HtmlEncode(Request("MenuName")) & "</th></tr></table>")
                    sb.AppendLine("<table width='100%' id='TblDisPatInfo' class='CommonTable  TableData'> ")
                    sb.AppendLine("<tr><td bgcolor='#F5F5F5' class='style1'>Patient ID</td>")
                    sb.AppendLine("<td class='PatientDetails'><strong> " & Server.HtmlEncode(Convert.ToString(_dt.Rows(0)("PT_NO"))) & " </strong></td>")
                    sb.AppendLine("<td width='10%' bgcolor='#F5F5F5'>Patient Name</td>")
                    ' The name is converted to proper case before encoding; for example, "ABC DEF"
                    ' is shown as "Abc Def".
                    sb.AppendLine("<td width='37%' class='PatientDetails'><strong>" & Server.HtmlEncode(StrConv(_dt.Rows(0)("PTC_PTNAME"), VbStrConv.ProperCase)) & "</strong></td></tr>")

                    sb.AppendLine("<tr><td bgcolor='#F5F5F5'>Address</td>")
                    ' The four address parts print in sequence, with a blank line after the second
                    ' part.
                    sb.AppendLine("<td class='PatientDetails' style='word-break:break-word;white-space:normal;'><strong> " & Server.HtmlEncode(If(IsDBNull(_dt.Rows(0)("PTC_LOADD1").ToString), "", _dt.Rows(0)("PTC_LOADD1").ToString)) & " ")
                    sb.AppendLine("" & Server.HtmlEncode(If(IsDBNull(_dt.Rows(0)("PTC_LOADD2").ToString), "", _dt.Rows(0)("PTC_LOADD2").ToString)) & " <br><br>")
                    sb.AppendLine("" & Server.HtmlEncode(If(IsDBNull(_dt.Rows(0)("PTC_LOADD3").ToString), "", _dt.Rows(0)("PTC_LOADD3").ToString)) & "")
                    sb.AppendLine("" & Server.HtmlEncode(If(IsDBNull(_dt.Rows(0)("PTC_LOADD4").ToString), "", _dt.Rows(0)("PTC_LOADD4").ToString)) & "")
                    sb.AppendLine("<td bgcolor='#F5F5F5'>Age/Gender</td>")
                    sb.AppendLine("<td class='PatientDetails'><strong>" & Server.HtmlEncode(_dt.Rows(0)("PtAge").ToString) & "")
                    ' The sex code maps F, M and T to words, and any other non-null code shows as
                    ' "Others". A database null shows a blank. These fixed strings are appended
                    ' without encoding.
                    sb.AppendLine(" / " & If(IsDBNull(_dt.Rows(0)("PTC_SEX")), " ", If(_dt.Rows(0)("PTC_SEX").ToString = "F", "Female", If(_dt.Rows(0)("PTC_SEX").ToString = "M", "Male", If(_dt.Rows(0)("PTC_SEX").ToString = "T", "Transgender", "Others")))) & "</strong></td>")
                    sb.AppendLine("</tr>")
                    sb.AppendLine("</table>")
                    divPatientDetl.InnerHtml = sb.ToString()

                End If
            End If

        Catch ex As Exception
            _genFun.AddToLogFile("PatientReferenceHistory:" & ex.Message, Nothing, "", "")
        End Try
    End Sub


End Class
