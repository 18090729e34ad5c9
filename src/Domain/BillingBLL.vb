Namespace Cylaza.Mediware.CAS.Domain
    Public Class BillingBLL

        ' search: the page's "and ..." conditions on BILLMAST, PATIENTMAST and their amounts
        Public Function BL_DashBoard(ByVal search As String) As DataTable
            ' The date is returned as DD/MM/YYYY text. The one-letter BMC_CACR is spelled out, and
            ' any other letter gives null. Total is tax + cess + net with nulls as zero, e.g. net
            ' 97.5, tax 2 and cess 0.5 give 100. "where 1 = 1" lets search start with "and".
            ' PATIENTMAST is left-joined, so a bill needs no patient row. A bill whose salutation
            ' or user is missing is dropped by the inner joins.
            Return GetTable("select to_char(BILLMAST.BMD_DATE, 'DD/MM/YYYY') as ""BMD_DATE"", BILLMAST.BM_NO as ""BM_NO"", BILLMAST.BMC_IPOP as ""BMC_IPOP"", " &
                "case BILLMAST.BMC_CACR when 'C' then 'Cash' when 'R' then 'Credit' when 'M' then 'Complimentary' when 'I' then 'InPatient' when 'O' then 'OpCredit' end as ""PAYMENTTYPE"", " &
                "BILLMAST.PT_NO as ""PT_NO"", SALUTATION.SAC_ALIAS as ""SAC_ALIAS"", BILLMAST.PTC_NAME as ""PTC_NAME"", " &
                "nvl(BMN_TOTTAX, 0) + nvl(BMN_TOTCESS, 0) + nvl(BILLMAST.BMN_NETAMT, 0) as ""Total"", " &
                "case when BILLMAST.BMC_CANCEL = 'Y' then 'Cancelled' else '' end as ""CancelStatus"", BILLMAST.BMC_SLNO as ""BMC_SLNO"", USERMAST.USER_NAME as ""UserName"" " &
                "from BILLMAST left join PATIENTMAST on PATIENTMAST.PT_NO = BILLMAST.PT_NO " &
                "join SALUTATION on SALUTATION.SA_CODE = BILLMAST.SA_CODE join USERMAST on USERMAST.USER_CODE = BILLMAST.USER_CODE " &
                "where 1 = 1 " & search & " order by BILLMAST.BMD_DATE, BILLMAST.BM_NO")
        End Function

        Public Function GetNursparamDetails(ByVal outletCode As String) As DataTable
            ' Returns the NURSPARAM row of the outlet with its OU_LABCODE. An outlet with no row
            ' gives an empty table.
            Return GetTable("select OU_CODE as ""OU_CODE"", OU_LABCODE as ""OU_LABCODE"" from NURSPARAM where OU_CODE = @p0", outletCode)
        End Function

    End Class
End Namespace
