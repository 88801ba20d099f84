Namespace Cylaza.Sysatro.CAS.Domain
    ''' <summary>A request line as saved: SerialNo is the request document, IssuedQty the whole quantity issued so far.</summary>
    Public Class LLuniformIssueDTL
        Public Property SerialNo As Integer
        Public Property ReferenceNo As Integer
        Public Property DepartmentCode As String
        Public Property EmployeeCode As String
        Public Property ItemCode As String
        Public Property IssuedQty As Double
        Public Property UserCode As String
    End Class
End Namespace
