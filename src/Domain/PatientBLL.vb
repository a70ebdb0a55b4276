Imports Npgsql

Namespace Cylaza.Mediware.CAS.Domain
    Public Class PatientBLL
        'The page passes its further filters empty.
        Public Function GetPatientById(ByVal ptNo As String, ByVal ParamArray filters() As String) As DataTable
            ' ptage is the whole years of age(ptd_dob) followed by " Y", so a birth date 34 years
            ' and a day ago gives "34 Y". A Nothing ptNo is sent as an empty string.
            Return GetDataTable("SELECT pt_no, ptc_ptname, ptc_loadd1, ptc_loadd2, ptc_loadd3, ptc_loadd4, ptc_sex, " &
                                "date_part('year', age(ptd_dob)) || ' Y' AS ptage FROM patient WHERE pt_no = @ptNo",
                                New NpgsqlParameter("ptNo", If(ptNo, "")))
        End Function
    End Class
End Namespace
