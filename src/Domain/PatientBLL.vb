Namespace Cylaza.Mediware.CAS.Domain
    Public Class PatientBLL

        ' The patient number as stored: upper case, its digits padded with zeros to the 10 characters of a patient ID
        Public Function PatientNumberConvert(ByVal number As String) As String
            Dim value As String = number.Trim().ToUpper()
            If value.Length >= 10 Then Return value
            Dim prefix As Integer = 0
            While prefix < value.Length AndAlso Not Char.IsDigit(value(prefix))
                prefix += 1
            End While
            Return value.Substring(0, prefix) & value.Substring(prefix).PadLeft(10 - prefix, "0"c)
        End Function

    End Class
End Namespace
