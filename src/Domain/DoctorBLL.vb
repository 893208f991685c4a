Namespace Cylaza.Mediware.CAS.Domain

    Public Class DoctorBLL

        Public Function GetDoctor(ByVal sFilter As String) As DataTable
            ' Answers DOC_NAME then DO_CODE for each matching doctor, ordered by DOC_NAME.
            Return DataAccess.Lookup("DOC_NAME, DO_CODE", "DOCTOR", "DOC_NAME", sFilter)
        End Function

    End Class

End Namespace
