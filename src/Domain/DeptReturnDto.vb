Namespace Cylaza.Mediware.CAS.Domain
    ''' <summary>One department return master: the return of the lines of one issue.</summary>
    Public Class DeptReturnDto
        ''' <summary>The issue (IMC_SLNO) whose lines are returned.</summary>
        Public Property DRC_SLNO As String
        Public Property DRC_TYPE As String
        Public Property DRC_MRPTYPE As String
        Public Property DRC_CANCEL As String
        Public Property DRC_FINYEAR As String
        Public Property DRN_AMOUNT As Double
    End Class
End Namespace
