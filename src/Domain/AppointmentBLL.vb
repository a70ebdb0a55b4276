Namespace Cylaza.Mediware.CAS.Domain
    'The page only creates it.
    Public Class AppointmentBLL
    End Class
End Namespace
