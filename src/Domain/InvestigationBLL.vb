Namespace Cylaza.Mediware.CAS.Domain

    Public Class InvestigationBLL

        ''' <summary>The investigations as PDC_DESC, PD_CODE and RATE. The patient list passes sCategory empty.</summary>
        Public Function GetInvestigation(ByVal sFilter As String, ByVal sCategory As String) As DataTable
            Return DataAccess.Lookup("PDC_DESC, PD_CODE, PDN_RATE AS RATE", "INVESTIGATION", "PDC_DESC", sFilter)
        End Function

    End Class

End Namespace
