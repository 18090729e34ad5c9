Namespace Cylaza.Mediware.CAS.Core
    Public Class HospitalDto
        ''' <summary>
        ''' The test with 3 here expects an amount of 12.5 to show as 12.500.
        ''' </summary>
        Public Property HospitalDecimal As Integer
    End Class
End Namespace
