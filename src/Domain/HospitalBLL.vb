Imports Cylaza.Mediware.CAS.Core

Namespace Cylaza.Mediware.CAS.Domain
    Public Class HospitalBLL

        ''' <summary>
        ''' Builds one DTO per HOSPITALMAST row, ordered by MH_CODE. An empty table gives an empty
        ''' list.
        ''' </summary>
        Public Function Retrieve(ByVal criteria As Criteria) As List(Of HospitalDto)
            Dim hospitals As New List(Of HospitalDto)
            For Each row As DataRow In GetTable("select MH_DECIMAL from HOSPITALMAST order by MH_CODE").Rows
                ' The column value is converted to Integer implicitly.
                hospitals.Add(New HospitalDto With {.HospitalDecimal = row("MH_DECIMAL")})
            Next
            Return hospitals
        End Function

    End Class
End Namespace
