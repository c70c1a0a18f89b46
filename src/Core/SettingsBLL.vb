Namespace Cylaza.Mediware.CAS.Core
    Public Class SettingsBLL
        ''' <summary>The code of the financial year that holds the date; "" when none does.</summary>
        Public Function GetFinancialYear(ByVal day As Date) As String
            Return If(DataAccess.GetValue("SELECT fyc_code FROM finyear WHERE @p0::date BETWEEN fyd_from AND fyd_to", day), "").ToString()
        End Function
    End Class
End Namespace
