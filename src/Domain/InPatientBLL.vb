Namespace Cylaza.Mediware.CAS.Domain

    ''' <summary>
    ''' Reads the front desk's list of assessed in-patients; the page supplies the filter, and this
    ''' class supplies the joins and the columns.
    ''' </summary>
    Public Class InPatientBLL

        ''' <summary>
        ''' The in-patients under assessment for the front desk, one row per assessment. The
        ''' condition is SQL that the page builds on these tables by name; it starts with AND.
        ''' </summary>
        Public Function GetInPatientListFrontDesk(ByVal sCondition As String) As DataTable
            ' The inner join drops an assessment that has no IPADMISS row. The left joins keep a
            ' patient whose salutation, station, doctor, reason, insurer or customer code is null,
            ' and give nulls for those columns. TRIM removes the space left when there is no
            ' salutation, so a bare name 'PATIENT' stays 'PATIENT'. difdays runs to the discharge
            ' date, or to CURRENT_DATE while that date is null. Quoted aliases keep their case as
            ' DataTable column names. WHERE 1 = 1 lets the condition be appended unchanged.
            Return DataAccess.GetDataTable(
                "SELECT PATIENTASSESSMENT.PAC_ASSMENTNO AS ""PAC_ASSMENTNO"", IPADMISS.PT_NO AS ""pt_no"", IPADMISS.IP_NO AS ""IP_NO"", " &
                "TRIM(COALESCE(SALUTATION.SAC_ALIAS, '') || ' ' || IPADMISS.PTC_PTNAME) AS ""PatientName"", " &
                "NURSTATION.NSC_DESC AS ""ns"", IPADMISS.IPC_BEDNO AS ""BedNo"", IPADMISS.IPD_DATE AS ""IPD_DATE"", DOCTOR.DOC_NAME AS ""DoctorName"", " &
                "COALESCE(TRUNC(IPADMISS.IPD_DISCHARGEDATE), CURRENT_DATE) - TRUNC(IPADMISS.IPD_DATE) AS ""difdays"", " &
                "insurancemaster.INC_NAME AS ""insurance"", IPADMISS.IPD_DISCHARGEDATE AS ""DischargeDate"", " &
                "PATIENTASSESSMENT.PAN_BALLIMITAMT AS ""balencelimitedamt"", PATIENTASSESSMENT.PAN_NETAMOUNT AS ""netamount"", " &
                "PATIENTASSESSMENT.PAN_PATIENTPAYABLE AS ""patientpayable"", PATIENTASSESSMENT.PAN_ADVANCEAMOUNT AS ""advanceamount"", " &
                "PATIENTASSESSMENT.PAN_CREDITLIMIT AS ""creditlimit"", customer.CUC_NAME AS ""CUSTOMERNAME"", admnreason.RSC_DESC AS ""Reason"", " &
                "IPADMISS.IPC_STATUS AS ""disstatus"", IPADMISS.IPC_PAYMODE AS ""paymode"", PATIENTASSESSMENT.PAN_ESTIMATEDDAYS AS ""estimateddays"" " &
                "FROM PATIENTASSESSMENT JOIN IPADMISS ON IPADMISS.IP_NO = PATIENTASSESSMENT.IP_NO " &
                "LEFT JOIN SALUTATION ON SALUTATION.SA_CODE = IPADMISS.SA_CODE " &
                "LEFT JOIN NURSTATION ON NURSTATION.NS_CODE = IPADMISS.NS_CODE " &
                "LEFT JOIN DOCTOR ON DOCTOR.DO_CODE = IPADMISS.DO_CODE " &
                "LEFT JOIN admnreason ON admnreason.RS_CODE = IPADMISS.RS_CODE " &
                "LEFT JOIN insurancemaster ON insurancemaster.IN_CODE = IPADMISS.IN_CODE " &
                "LEFT JOIN customer ON customer.CU_CODE = IPADMISS.CU_CODE " &
                "WHERE 1 = 1 " & sCondition & " ORDER BY PATIENTASSESSMENT.PAC_ASSMENTNO")
        End Function

    End Class

End Namespace
