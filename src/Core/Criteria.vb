Namespace Cylaza.Mediware.CAS.Core
    'Search criteria of a BLL retrieval; the page sets none.
    Public Class Criteria
    End Class
End Namespace
