Namespace Cylaza.Mediware.CAS.Domain
    'The page only declares it.
    Public Class PTAYTDto
    End Class
End Namespace
