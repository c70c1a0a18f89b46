Namespace Cylaza.Mediware.CAS.Core
    Public Class IpDischargeBillBLL
        ''' <summary>The hospital's in-patient parameters (IPN_NETDECROUND: decimals of net amounts).</summary>
        Public Function GET_IPPARAMDATA(ByVal hoCode As String) As DataTable
            Return DataAccess.GetTable("SELECT ipn_netdecround FROM ipparam WHERE ho_code = @p0", hoCode)
        End Function
    End Class
End Namespace
