Namespace Cylaza.Mediware.CAS.Domain

    ''' <summary>
    ''' The masters the patient assessment pages look up. The patient list passes the arguments
    ''' after the filter empty.
    ''' </summary>
    Public Class PAssessmentBLL

        Public Function GetRoomType(ByVal sFilter As String, ByVal sWard As String, ByVal sBed As String) As DataTable
            ' Each method here hands Lookup one master table, the columns to answer and the
            ' description column that both matches and orders the rows, so a filter 'lux' finds
            ' RCC_DESC 'Deluxe'.
            Return DataAccess.Lookup("RCC_DESC, RC_CODE", "ROOMCATEGORY", "RCC_DESC", sFilter)
        End Function

        Public Function GetAdmissionReason(ByVal sFilter As String, ByVal sType As String) As DataTable
            Return DataAccess.Lookup("RSC_DESC, RS_CODE", "admnreason", "RSC_DESC", sFilter)
        End Function

        Public Function GetCompanyName(ByVal sFilter As String) As DataTable
            ' Companies come from the customer table as CUC_NAME and CU_CODE.
            Return DataAccess.Lookup("CUC_NAME, CU_CODE", "customer", "CUC_NAME", sFilter)
        End Function

        Public Function GetSurgery(ByVal sFilter As String, ByVal sCategory As String) As DataTable
            ' SRN_AMT is aliased AMT, the same name GetAnesthesiaType gives ANN_AMT, so callers
            ' read either amount as AMT.
            Return DataAccess.Lookup("SRC_DESC, SR_CODE, SRN_AMT AS AMT", "SURGERY", "SRC_DESC", sFilter)
        End Function

        Public Function GetAnesthesiaType(ByVal sFilter As String, ByVal sSurgery As String, ByVal sRoom As String, ByVal sCategory As String) As DataTable
            Return DataAccess.Lookup("ANC_DESC, AN_CODE, ANN_AMT AS AMT", "ANESTHESIA", "ANC_DESC", sFilter)
        End Function

    End Class

End Namespace
