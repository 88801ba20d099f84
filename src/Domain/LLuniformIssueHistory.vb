Namespace Cylaza.Sysatro.CAS.Domain
    ''' <summary>One issue of a request line: ListingNo is the line, DocSerial its document, IssuedQty what was issued before, CurrentQty what is issued now.</summary>
    Public Class LLuniformIssueHistory
        Public Property ListingNo As Integer
        Public Property DocSerial As Integer
        Public Property Department As String
        Public Property Employee As String
        Public Property Item As String
        Public Property RequestedQty As Double
        Public Property IssuedQty As Double
        Public Property BalanceQty As Double
        Public Property CurrentQty As Double
        Public Property User As String
    End Class
End Namespace
