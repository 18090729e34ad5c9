Namespace Cylaza.Mediware.CAS.Domain
    Public Class UserProfileBLL
    End Class
End Namespace
