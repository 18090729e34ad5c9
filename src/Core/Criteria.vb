Namespace Cylaza.Mediware.CAS.Core
    ''' <summary>
    ''' Has no members; HospitalBLL.Retrieve accepts one and never reads it.
    ''' </summary>
    Public Class Criteria
    End Class
End Namespace
