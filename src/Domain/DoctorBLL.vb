Namespace Cylaza.Mediware.CAS.Domain
    'The page only creates it.
    Public Class DoctorBLL
    End Class
End Namespace
