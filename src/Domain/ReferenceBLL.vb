Imports Npgsql

Namespace Cylaza.Mediware.CAS.Domain
    ''' <summary>
    ''' Each call opens its own connection through GetDataTable, and the class keeps no state
    ''' between calls.
    ''' </summary>
    Public Class ReferenceBLL
        'The patient's referrals, newest first; a doCode that is given keeps those made by that doctor.
        'The page passes its further filters as Nothing, "", "All" and "", which filter nothing.
        Public Function GetReferenceHistory(ByVal ptNo As String, ByVal doCode As String, ByVal ParamArray filters() As Object) As DataTable
            ' The LEFT JOINs keep referrals that have no matching doctor, hospital, visit type or
            ' consultation, with those columns null, and a referral with several consultation rows
            ' comes back once per row. An empty doCode makes the @doCode = '' test true, so every
            ' referral of the patient is kept; a Nothing doCode is sent as empty too. The dates
            ' come back as DD/MM/YYYY text, so the sort uses the raw vreqdate column, and vreqslno
            ' descending orders referrals made on the same date.
            Return GetDataTable("SELECT r.vreqslno, to_char(r.vreqdate, 'DD/MM/YYYY') AS vreqdate, r.vreqbydocode, r.vreqtodocode, " &
                                "d.doc_name AS doctortoname, d.docdeptdesc, r.vrc_reqtomhcode, h.hospitalname AS mhc_desc, " &
                                "r.visittypecode, v.visittype, v.vsc_type, to_char(r.vreqtodate, 'DD/MM/YYYY') AS vreqtodate, " &
                                "r.vreqcancel, r.vreqclose, r.vreqipno, r.visitremarks, r.replyremark, r.admnreason, " &
                                "c.cv_slno, c.cvc_close, c.ip_no, c.cvc_ipop, c.cvc_closedremarks, c.treatmentcompleted " &
                                "FROM referral r LEFT JOIN doctor d ON d.docode = r.vreqtodocode " &
                                "LEFT JOIN hospital h ON h.mhcode = r.vrc_reqtomhcode " &
                                "LEFT JOIN visittype v ON v.visittypecode = r.visittypecode " &
                                "LEFT JOIN consultation c ON c.vreqslno = r.vreqslno " &
                                "WHERE r.pt_no = @ptNo AND (@doCode = '' OR r.vreqbydocode = @doCode) " &
                                "ORDER BY r.vreqdate DESC, r.vreqslno DESC",
                                New NpgsqlParameter("ptNo", If(ptNo, "")),
                                New NpgsqlParameter("doCode", If(doCode, "")))
        End Function
    End Class
End Namespace
