Imports Cylaza.Mediware.CAS.Domain

Namespace Cylaza.Mediware.CAS.Core
    Public Class HospitalBLL
        ''' <summary>The hospitals, in code order.</summary>
        Public Function Retrieve(ByVal criteria As Criteria) As List(Of HospitalDto)
            ' Each row gives one HospitalDto carrying only hon_decimal. CInt throws on a NULL
            ' there, because the row holds DBNull.
            Return DataAccess.GetTable("SELECT hon_decimal FROM hospital ORDER BY ho_code").Rows.Cast(Of DataRow)() _
                .Select(Function(row) New HospitalDto With {.HospitalDecimal = CInt(row("hon_decimal"))}).ToList()
        End Function
    End Class
End Namespace
