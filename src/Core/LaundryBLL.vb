Imports System.Configuration
Imports System.Data.Odbc
Imports Cylaza.Sysatro.CAS.Domain

Namespace Cylaza.Sysatro.CAS.Core
    ''' <summary>The laundry module's data, in the database that web.config's "Laundry" connection string names.</summary>
    Public Class LaundryBLL
        Private ReadOnly ConnectionString As String = ConfigurationManager.ConnectionStrings("Laundry").ConnectionString

        ''' <summary>The search "uniformRequestHRHOD", the only one the page asks for: the pending uniform request lines of document id (0: of every document).</summary>
        Public Function GetDtlsSearchResult(ByVal id As Integer, ByVal searchName As String) As DataTable
            ' searchName is not read. The Nothing dates and empty codes switch those filters off,
            ' so only id narrows the list.
            Return GetHRHODrequestedData(Nothing, Nothing, "", "", id)
        End Function

        ''' <summary>The uniform request lines that are requested more than issued, narrowed by each filter that is set;
        ''' the requester and the employee by code, or by their name or a part of it, case ignored.</summary>
        Public Function GetHRHODrequestedData(ByVal FRMdate As DateTime, ByVal TOdate As DateTime, ByVal RequestedCode As String, ByVal EMPcode As String, ByVal docno As Integer) As DataTable
            ' The command gathers its parameters while the SQL is built. ODBC binds ? markers by
            ' position, not by name, so each AddWithValue must follow the order of the markers it
            ' answers.
            Dim command As New OdbcCommand
            Dim sql As String = "SELECT l.serial AS ""Serial"", r.doc_no AS ""SLno"", q.emp_name AS ""HRHODname"", q.emp_code AS ""HRHODcode"", " & _
                "d.dept_name AS ""DeptName"", d.dept_code AS ""DeptCode"", e.emp_name AS ""EmpName"", e.emp_code AS ""EmpCode"", " & _
                "i.item_name AS ""ItemName"", i.item_code AS ""ItemCode"", l.qty AS ""Qty"", l.issued_qty AS ""IssuedQty"" " & _
                "FROM request_line l JOIN uniform_request r ON r.doc_no = l.doc_no JOIN employee q ON q.emp_code = r.requested_by " & _
                "JOIN department d ON d.dept_code = l.dept_code JOIN employee e ON e.emp_code = l.emp_code JOIN item i ON i.item_code = l.item_code " & _
                "WHERE l.qty > l.issued_qty"
            ' A DateTime compared with Nothing is compared with DateTime.MinValue, so passing
            ' Nothing leaves that end of the range open. Only the date part of each bound is sent.
            If FRMdate <> Nothing Then
                sql &= " AND r.doc_date >= ?"
                command.Parameters.AddWithValue("FRMdate", FRMdate.Date)
            End If
            If TOdate <> Nothing Then
                sql &= " AND r.doc_date <= ?"
                command.Parameters.AddWithValue("TOdate", TOdate.Date)
            End If
            If RequestedCode <> "" Then
                ' The code is bound twice because it fills two markers: one exact code match and
                ' one case-blind substring of the name. For example, "QUESTER TH2" finds the
                ' requester named "Requester TH2".
                sql &= " AND (r.requested_by = ? OR strpos(lower(q.emp_name), lower(?)) > 0)"
                command.Parameters.AddWithValue("RequestedCode", RequestedCode)
                command.Parameters.AddWithValue("RequestedName", RequestedCode)
            End If
            If EMPcode <> "" Then
                sql &= " AND (l.emp_code = ? OR strpos(lower(e.emp_name), lower(?)) > 0)"
                command.Parameters.AddWithValue("EMPcode", EMPcode)
                command.Parameters.AddWithValue("EMPname", EMPcode)
            End If
            ' Zero or a negative number means every document.
            If docno > 0 Then
                sql &= " AND r.doc_no = ?"
                command.Parameters.AddWithValue("docno", docno)
            End If
            ' Ordering by document, then by line serial, keeps each document's lines together and
            ' in serial order.
            command.CommandText = sql & " ORDER BY r.doc_no, l.serial"

            Dim result As New DataTable
            ' The connection is not opened here: Fill opens it for the query and closes it again,
            ' and the Using block disposes of it afterwards.
            Using connection As New OdbcConnection(ConnectionString)
                command.Connection = connection
                Dim adapter As New OdbcDataAdapter(command)
                adapter.Fill(result)
            End Using
            Return result
        End Function

        ''' <summary>Stores the issued quantity of each line and one history row for each item handed out now, in one transaction.</summary>
        Public Function SaveLLuniformIssue(ByVal issue As LLuniformIssue) As Boolean
            Using connection As New OdbcConnection(ConnectionString)
                connection.Open()
                ' Every update and insert below runs in this transaction, so a failure on any
                ' command leaves none of the lines or history stored.
                Dim transaction As OdbcTransaction = connection.BeginTransaction()
                Try
                    ' Each line overwrites issued_qty with the whole total so far, not an
                    ' increment, and records UserCode as the issuer. SerialNo is matched against
                    ' doc_no, and department, employee and item pick the line within that
                    ' document.
                    For Each line As LLuniformIssueDTL In issue.UnfrmISSUElist
                        Dim command As New OdbcCommand("UPDATE request_line SET issued_qty = ?, issued_by = ? " & _
                            "WHERE doc_no = ? AND dept_code = ? AND emp_code = ? AND item_code = ?", connection, transaction)
                        command.Parameters.AddWithValue("IssuedQty", line.IssuedQty)
                        command.Parameters.AddWithValue("UserCode", line.UserCode)
                        command.Parameters.AddWithValue("SerialNo", line.SerialNo)
                        command.Parameters.AddWithValue("DepartmentCode", line.DepartmentCode)
                        command.Parameters.AddWithValue("EmployeeCode", line.EmployeeCode)
                        command.Parameters.AddWithValue("ItemCode", line.ItemCode)
                        command.ExecuteNonQuery()
                    Next
                    For Each row As LLuniformIssueHistory In issue.TransactionHistory
                        Dim command As New OdbcCommand("INSERT INTO issue_history (issue_date, listing_no, doc_no, dept_code, emp_code, item_code, " & _
                            "requested_qty, issued_qty, balance_qty, current_qty, user_code) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)", connection, transaction)
                        ' The issue date comes from the web server's clock, read again for each
                        ' history row, not from the caller.
                        command.Parameters.AddWithValue("IssueDate", Now)
                        command.Parameters.AddWithValue("ListingNo", row.ListingNo)
                        command.Parameters.AddWithValue("DocSerial", row.DocSerial)
                        command.Parameters.AddWithValue("Department", row.Department)
                        command.Parameters.AddWithValue("Employee", row.Employee)
                        command.Parameters.AddWithValue("Item", row.Item)
                        command.Parameters.AddWithValue("RequestedQty", row.RequestedQty)
                        command.Parameters.AddWithValue("IssuedQty", row.IssuedQty)
                        command.Parameters.AddWithValue("BalanceQty", row.BalanceQty)
                        command.Parameters.AddWithValue("CurrentQty", row.CurrentQty)
                        command.Parameters.AddWithValue("User", row.User)
                        command.ExecuteNonQuery()
                    Next
                    ' Commit is reached only when every command has succeeded. Returning inside
                    ' Using still disposes of the connection.
                    transaction.Commit()
                    Return True
                Catch ex As Exception
                    ' After the rollback, the error is written to App_Data/Log.txt with its stack
                    ' trace and reported to the caller as False rather than thrown.
                    transaction.Rollback()
                    Dim GenFun As New GenFunction
                    GenFun.AddToLogFile("Method : SaveLLuniformIssue , Exception: " & ex.Message, ex)
                    Return False
                End Try
            End Using
        End Function
    End Class
End Namespace
