Namespace Cylaza.Mediware.CAS.Core
    Public Class UserRightsDto
    End Class
End Namespace
