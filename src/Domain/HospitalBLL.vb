Namespace Cylaza.Mediware.CAS.Domain
    Public Class HospitalBLL

        Public Function RetrieveAsDt() As DataTable
            ' Reads every hospital row, in no set order: name, four address lines, phone, web and
            ' email.
            Return GetTable("SELECT hospitalname, hospitaladdress1, hospitaladdress2, hospitaladdress3, hospitaladdress4, " &
                            "hospitalphone, hospitalweb, hospitalemail FROM hospital")
        End Function

    End Class
End Namespace
