Namespace Cylaza.Mediware.CAS.Domain
    ''' <summary>What a Retrieve call selects; an empty criteria selects every row.</summary>
    Public Class Criteria
    End Class
End Namespace
