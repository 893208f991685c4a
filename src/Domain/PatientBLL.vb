Namespace Cylaza.Mediware.CAS.Domain

    Public Class PatientBLL

        ''' <summary>
        ''' Patient and IP numbers are stored ten characters wide: a number of digits only that is
        ''' shorter comes back padded with leading zeros; anything else comes back as typed.
        ''' </summary>
        Public Function PatientNumberConvert(ByVal sNumber As String) As String
            If sNumber.Length > 0 AndAlso sNumber.Length < 10 AndAlso sNumber.All(AddressOf Char.IsDigit) Then
                Return sNumber.PadLeft(10, "0"c)
            End If
            Return sNumber
        End Function

    End Class

End Namespace
