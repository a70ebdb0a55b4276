Imports Cylaza.Mediware.CAS.Core
Imports Npgsql

Namespace Cylaza.Mediware.CAS.Domain
    Public Class HospitalBLL
        ''' <summary>
        ''' Returns the hospital's name, address lines and email for mhCode. A Nothing code is sent
        ''' as an empty string rather than a null parameter.
        ''' </summary>
        Public Function RetrieveAsDt(ByVal criteria As Criteria, ByVal mhCode As String) As DataTable
            Return GetDataTable("SELECT hospitalname, hospitaladdress1, hospitaladdress2, hospitalemail FROM hospital WHERE mhcode = @mhCode",
                                New NpgsqlParameter("mhCode", If(mhCode, "")))
        End Function
    End Class
End Namespace
