Namespace Cylaza.Sysatro.CAS.Domain
    ''' <summary>One save of the Uniform Issue screen: the request lines with their new issued quantities and the history rows of what is handed out now.</summary>
    Public Class LLuniformIssue
        Public Property UnfrmISSUElist As List(Of LLuniformIssueDTL)
        Public Property TransactionHistory As List(Of LLuniformIssueHistory)
    End Class
End Namespace
