''' <summary>One edited lab bill (or, inside billEditDtoList, one of its lines).</summary>
Public Class BillEditDto
    ''' <summary>
    ''' Every member is a string, amounts included; in RuleTests a save whose amounts are not
    ''' numbers returns False.
    ''' </summary>
    Public Property APC_BEFORE As String
    Public Property BMC_RECEDITED As String
    Public Property BMC_SLNO As String
    Public Property BMN_COLLECTED As String
    Public Property BMN_CREDIT As String
    Public Property BMN_DISAMT As String
    Public Property BMN_DISPER As String
    Public Property BMN_GROAMT As String
    Public Property BMN_NETAMT As String
    Public Property MH_CODE As String
    Public Property Pt_no As String
    Public Property RPN_COPAYMENT As String
    Public Property RPN_PTPAYABLE As String
    Public Property RPN_TOTCOPAYMENT As String
    Public Property UserCode As String
    ''' <summary>
    ''' Lines of the bill, each a BillEditDto; in RuleTests a line naming another bill's BMC_SLNO
    ''' leaves that bill's lines unchanged.
    ''' </summary>
    Public Property billEditDtoList As List(Of BillEditDto)
End Class
