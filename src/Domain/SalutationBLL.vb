Namespace Cylaza.Mediware.CAS.Domain

    Public Class SalutationBLL

        ''' <summary>The salutations, as SaAlias (the text shown) and SaCode.</summary>
        Public Function RetrieveAsDt() As DataTable
            Return DataAccess.GetDataTable("SELECT SAC_ALIAS AS ""SaAlias"", SA_CODE AS ""SaCode"" FROM SALUTATION ORDER BY SAC_ALIAS")
        End Function

    End Class

End Namespace
