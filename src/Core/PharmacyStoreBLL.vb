Namespace Cylaza.Mediware.CAS.Core
    Public Class PharmacyStoreBLL
        ''' <summary>1 when the monthly closing of that type is recorded for the outlet and the date's month, else 0.</summary>
        Public Function CheckMonthlyProcessExists(ByVal ouCode As String, ByVal day As Date, ByVal processType As String) As Integer
            Return If(CLng(DataAccess.GetValue("SELECT count(*) FROM monthlyclose WHERE ou_code = @p0 AND mcn_year = @p1 AND mcn_month = @p2 AND mcc_type = @p3",
                                               ouCode, day.Year, day.Month, processType)) > 0, 1, 0)
        End Function
    End Class
End Namespace
