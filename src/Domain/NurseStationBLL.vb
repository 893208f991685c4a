Namespace Cylaza.Mediware.CAS.Domain

    Public Class NurseStationBLL

        Public Function GetNurseStation(ByVal sFilter As String) As DataTable
            ' Answers NSC_DESC then NS_CODE for each matching NURSTATION row, ordered by NSC_DESC.
            Return DataAccess.Lookup("NSC_DESC, NS_CODE", "NURSTATION", "NSC_DESC", sFilter)
        End Function

    End Class

End Namespace
