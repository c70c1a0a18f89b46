Namespace Cylaza.Mediware.CAS.Domain
    ''' <summary>A hospital of the hospital table.</summary>
    Public Class HospitalDto
        ''' <summary>How many decimals the hospital shows in amounts.</summary>
        Public Property HospitalDecimal As Integer
    End Class
End Namespace
