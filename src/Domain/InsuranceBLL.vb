Namespace Cylaza.Mediware.CAS.Domain

    Public Class InsuranceBLL

        ''' <summary>The insurance companies as NAME, CODE and TYPE.</summary>
        Public Function GetInsurance(ByVal sFilter As String) As DataTable
            Return DataAccess.Lookup("INC_NAME AS NAME, IN_CODE AS CODE, INC_TYPE AS TYPE", "insurancemaster", "INC_NAME", sFilter)
        End Function

    End Class

End Namespace
