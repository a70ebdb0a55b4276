Namespace Cylaza.Mediware.CAS.Domain
    Public Class SettingsBLL
        Public Function GetHospitalSettings() As HospitalSettingsDto
            Dim _dto As New HospitalSettingsDto
            Dim _dt As DataTable = GetDataTable("SELECT mhcode FROM settings")
            ' Only the first settings row is read. With no rows MHCODE stays Nothing, and a
            ' database null becomes an empty string through Convert.ToString.
            If _dt.Rows.Count > 0 Then _dto.MHCODE = Convert.ToString(_dt.Rows(0)("mhcode"))
            Return _dto
        End Function
    End Class

    Public Class HospitalSettingsDto
        Public Property MHCODE As String
    End Class
End Namespace
