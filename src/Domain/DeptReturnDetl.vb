Namespace Cylaza.Mediware.CAS.Domain
    ''' <summary>One returned line of an issue.</summary>
    Public Class DeptReturnDetl
        Public Property IT_CODE As String
        ''' <summary>
        ''' SaveDepartmentReturn files this line under the master whose DRC_SLNO equals it as text.
        ''' </summary>
        Public Property IMC_SLNO As String
        ''' <summary>
        ''' Empty text is saved as NULL, and the same holds for DRC_BATCHNO, TX_CODE and
        ''' PDN_BARCODE.
        ''' </summary>
        Public Property SU_CODE As String
        Public Property DRC_BATCHNO As String
        ''' <summary>
        ''' Only the date part is stored; the time of day is dropped.
        ''' </summary>
        Public Property DRD_EXPDATE As Date
        ''' <summary>
        ''' Numeric fields are kept as text. On save, blank becomes NULL and anything else is parsed
        ''' as a decimal in the current culture.
        ''' </summary>
        Public Property DRN_QTY As String
        Public Property DRC_MRPTYPE As String
        Public Property DRN_MRP As String
        Public Property TX_CODE As String
        Public Property TXN_SALPER As String
        Public Property DRC_PURTYPE As String
        Public Property DRN_PRATE As String
        Public Property OUC_STOCK As String
        Public Property DRC_OUCODE As String
        Public Property DRN_STRIP As String
        Public Property DRC_BATCHRQD As String
        Public Property DRD_DATE As Date
        Public Property DRC_CANCEL As String
        Public Property DRN_PACK As String
        Public Property ITC_DOCTYPE As String
        ''' <summary>
        ''' This value is converted with CInt on save, so it must hold an integer.
        ''' </summary>
        Public Property ITC_SLNO As String
        Public Property ITC_DOCNO As String
        Public Property PDN_BARCODE As String
        Public Property ITN_ORIGINALMRP As String
        Public Property DPC_ITC_BREAKABLE As String
        Public Property DPN_ITN_BREAKQTY As String
        Public Property DDC_MHCODE As String
        Public Property US_CODE As String
        Public Property DRC_FINYEAR As String
        ''' <summary>
        ''' The value on details(0) picks the return number, while each master takes the value on
        ''' its own first line.
        ''' </summary>
        Public Property OU_CODE As String
        Public Property DRN_AMOUNT As String
    End Class
End Namespace
