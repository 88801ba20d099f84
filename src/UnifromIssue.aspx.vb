Imports Cylaza.Sysatro.CAS.Domain
Imports System.IO
Imports Cylaza.Sysatro.CAS.Core
Imports System.Reflection
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls

Public Class Laundry_UnifromIssue
    Inherits System.Web.UI.Page

    Protected WithEvents ScriptManger1 As ScriptManager
    Protected WithEvents divLoadMessage As UpdateProgress
    Protected WithEvents DataEntryRow_1 As HtmlTableRow
    Protected WithEvents RDBHR As RadioButton
    Protected WithEvents RDBHOD As RadioButton
    Protected WithEvents txtRequestedBy As HtmlInputText
    Protected WithEvents txtRequestedByActiveList As HtmlInputHidden
    Protected WithEvents txtRequestedByHideList As HtmlInputHidden
    Protected WithEvents txtEmployee As HtmlInputText
    Protected WithEvents txtEmployeeActiveList As HtmlInputHidden
    Protected WithEvents txtEmployeeHideList As HtmlInputHidden
    Protected WithEvents txtFRMdate As HtmlInputText
    Protected WithEvents txtTOdate As HtmlInputText
    Protected WithEvents txtDocNo As HtmlInputText
    Protected WithEvents btnSearch As Button
    Protected WithEvents btnClear As Button
    Protected WithEvents DataEntryRow_2 As HtmlTableRow
    Protected WithEvents hdnMode As HtmlInputHidden
    Protected WithEvents rptItemSelection As Repeater
    Protected WithEvents updPanel1 As UpdatePanel
    Protected WithEvents divRepeater As HtmlGenericControl
    Protected WithEvents LBLmsg As Label
    Protected WithEvents UpdatePanel1 As UpdatePanel
    Protected WithEvents cmdSave As Button
    Protected WithEvents cmdCancel As Button
    Protected WithEvents cmdClose As Button
    Protected WithEvents divFooterTools As HtmlGenericControl
    Protected WithEvents form1 As HtmlForm

    ''' <summary>
    ''' Runs on every request, so GenFunction.CheckSession applies to postbacks too; the repeater is
    ''' filled only on the first load. A non-blank DocNo query value becomes a document-number
    ''' search with default dates and empty codes. For example, ?DocNo=42 puts 42 in txtDocNo and
    ''' calls fillRepeater(True, , , , , 42). A non-numeric DocNo makes CInt throw, and the catch
    ''' only logs it, leaving the repeater unbound.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim GenFun As New GenFunction
        GenFun.CheckSession()

        If Not Page.IsPostBack Then
            Try
                If Not IsNothing(Request("DocNo")) AndAlso Request("DocNo").Trim.Length > 0 Then
                    txtDocNo.Value = CInt(Request("DocNo"))
                    fillRepeater(True, , , , , CInt(Request("DocNo")))

                    ' The selector matches every input whose id contains txtIssued, which are the
                    ' repeater's quantity boxes, so the user can start typing an issued quantity
                    ' right away.
                    GenFun.RunScript(Me, "$('[id*=txtIssued]').focus();", True)
                Else
                    fillRepeater()
                End If
            Catch ex As Exception
                ' Errors on first load are logged but not shown, so the page renders with whatever
                ' had been bound before the failure.
                Dim LogFun As New GenFunction
                LogFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , " & _
                                                   "Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex)
            End Try

        End If
    End Sub
    ''' <summary>
    ''' With forSearch False every other argument is ignored and the list comes from
    ''' GetDtlsSearchResult(0, "uniformRequestHRHOD"). With True, all five filters go to
    ''' GetHRHODrequestedData. Unset dates arrive as DateTime.MinValue, codes as empty strings and
    ''' docno as 0; LaundryBLL decides how those are treated. Errors are caught here, so callers
    ''' never see them.
    ''' </summary>
    Sub fillRepeater(Optional ByVal forSearch As Boolean = False, Optional ByVal FRMdate As DateTime = Nothing, Optional ByVal TOdate As DateTime = Nothing, Optional ByVal RequestedCode As String = "", Optional ByVal EMPcode As String = "", Optional ByVal docno As Integer = 0)
        Try
            Dim LaundryBLL As New LaundryBLL
            If Not forSearch Then
                rptItemSelection.DataSource = LaundryBLL.GetDtlsSearchResult(0, "uniformRequestHRHOD")
            Else
                rptItemSelection.DataSource = LaundryBLL.GetHRHODrequestedData(FRMdate, TOdate, RequestedCode, EMPcode, docno)
            End If
            rptItemSelection.DataBind()
        Catch ex As Exception
            ' The message is JavaScript-encoded so quotes in it cannot break the ShowError string
            ' literal.
            RunScript("ShowError('Error','" & HttpUtility.JavaScriptStringEncode(ex.Message) & "');")
            Dim GenFun As New GenFunction
            GenFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , " & _
                                                "Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex)
        End Try
    End Sub
    Sub fillgrid()

    End Sub

    ''' <summary>
    ''' Collects the filter inputs and runs a filtered fillRepeater. Dates must match dd/MM/yyyy
    ''' exactly. A non-empty value in another order, such as month first with a day above 12, throws
    ''' "Invalid Transaction Date", and the catch reports it through ShowError.
    ''' </summary>
    Protected Sub btnSearch_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSearch.Click

        Try
            Dim LaundryBLL As New LaundryBLL
            Dim dtSearch As New DataTable
            Dim GenFun As New GenFunction
            Dim DocNum As Integer
            Dim ReqDept As String
            Dim empcode As String
            Dim FrmDate As DateTime
            Dim ToDate As DateTime
            empcode = ""
            ReqDept = ""
            DocNum = 0
            If txtFRMdate.Value <> "" Then
                If Not GenFun.ConvertToDate(txtFRMdate.Value, FrmDate, "dd/MM/yyyy") Then Throw New Exception("Invalid Transaction Date")
            End If

            If txtTOdate.Value <> "" Then
                If Not GenFun.ConvertToDate(txtTOdate.Value, ToDate, "dd/MM/yyyy") Then Throw New Exception("Invalid Transaction Date")
            End If
            If txtRequestedBy.Value <> "" Then
                ReqDept = txtRequestedBy.Value
            End If
            If txtEmployee.Value <> "" Then
                empcode = txtEmployee.Value
            End If
            ' Val reads the leading numeric part of the text, so "15abc" gives 15 and "abc" gives
            ' 0, which leaves DocNum at 0. The Double is rounded when stored in the Integer, so
            ' "12.7" becomes 13.
            If Val(txtDocNo.Value) > 0 Then
                DocNum = Val(txtDocNo.Value)
            End If
            fillRepeater(True, FrmDate, ToDate, ReqDept, empcode, DocNum)
            If rptItemSelection.Items.Count <= 0 Then
                rptItemSelection.DataSource = ""
                rptItemSelection.DataBind()
            End If
        Catch ex As Exception
            RunScript("ShowError('Error','" & ex.Message & "');")
            Dim GenFun As New GenFunction
            GenFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , " & _
                                               "Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex)
        End Try
    End Sub
    ''' <summary>
    ''' When addScriptTag is True, the script is wrapped in a jQuery document-ready handler.
    ''' Registering through ScriptManager lets the script reach the browser on UpdatePanel partial
    ''' postbacks as well as on full posts. The key joins the current second with a Rnd value, so
    ''' that several scripts registered in one request, as cmdSave does, get different keys.
    ''' </summary>
    Private Sub RunScript(ByVal Script As String, Optional ByVal addScriptTag As Boolean = False)
        If addScriptTag Then
            Script = "$(document).ready(function() {" & _
                  "   " & Script & "});"
        End If

        ScriptManager.RegisterClientScriptBlock(Me, Me.GetType(), Now.ToString("yyyyMMddHHmmss") & CStr(Rnd(1500)), Script, True)
    End Sub
    ''' <summary>
    ''' The script runs in the browser and closes the jQuery UI dialog with id CallingPageDiv in the
    ''' parent window, so this page expects to be hosted inside that dialog.
    ''' </summary>
    Protected Sub cmdClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Try
            RunScript("window.parent.$('#CallingPageDiv').dialog('close');")
        Catch ex As Exception
            Dim GenFun As New GenFunction
            GenFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , " & _
                                               "Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Resets the filters and reloads the unfiltered list through clear().
    ''' </summary>
    Protected Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Try
            clear()
        Catch ex As Exception
            Dim GenFun As New GenFunction
            GenFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , " & _
                                               "Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Walks every repeater row and builds one detail item per row, whose IssuedQty is the earlier
    ''' issued total plus the newly typed quantity. Rows with a positive new quantity also get a
    ''' history entry. For example, hidIssuedQty 3 and txtIssued 2 give a detail IssuedQty of 5, and
    ''' a history row with IssuedQty 3 and CurrentQty 2. A blank txtIssued gives 0, so the detail
    ''' keeps 3 and no history row is added.
    ''' </summary>
    Protected Sub cmdSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSave.Click
        Try

            Dim UnifromIssue As New LLuniformIssue
            Dim UniformIssuelist As New List(Of LLuniformIssueDTL)
            Dim LLuniformIssueHistory As New List(Of LLuniformIssueHistory)
            Dim LaundryBLL As New LaundryBLL
            Dim GenFun As New GenFunction
            Dim dt As New DataTable
            Dim Status As Boolean
            Dim count As Integer
            Status = False
            With rptItemSelection
                Dim OldQty As Double
                Dim NewQTY As Double
                Dim Issueditem As LLuniformIssueDTL
                Dim hisRow As LLuniformIssueHistory

                For i As Integer = 0 To .Items.Count - 1

                    Issueditem = New LLuniformIssueDTL

                    ' The same hidSLno value becomes the history row's DocSerial, which ties each
                    ' history entry to its detail row.
                    Issueditem.SerialNo = CType(.Items(i).FindControl("hidSLno"), HtmlInputHidden).Value

                    ' ReferenceNo is the 1-based position of the row in the repeater, not a value
                    ' from the data.
                    Issueditem.ReferenceNo = i + 1

                    ' Doubling single quotes is the escaping used inside SQL string literals, and
                    ' it is applied to each code taken from the hidden fields.
                    Issueditem.DepartmentCode = CType(.Items(i).FindControl("hidDeptCode"), HtmlInputHidden).Value.Replace("'", "''")

                    Issueditem.EmployeeCode = CType(.Items(i).FindControl("hidEmpCode"), HtmlInputHidden).Value.Replace("'", "''")

                    Issueditem.ItemCode = CType(.Items(i).FindControl("hidItemCode"), HtmlInputHidden).Value.Replace("'", "''")

                    ' Val turns a non-numeric or blank value into 0 and keeps fractions, so "2.5"
                    ' stays 2.5.
                    OldQty = Val(CType(.Items(i).FindControl("hidIssuedQty"), HtmlInputHidden).Value.Replace("'", "''"))

                    NewQTY = Val(CType(.Items(i).FindControl("txtIssued"), HtmlInputText).Value.Replace("'", "''"))

                    Issueditem.IssuedQty = OldQty + NewQTY

                    ' The user code is taken from Session and stamped on every detail row.
                    Issueditem.UserCode = CType(Session("UserCode"), String)

                    UniformIssuelist.Add(Issueditem)

                    ' Only a positive entry creates history. A negative entry still changes the
                    ' detail total: with 3 already issued, -1 stores 2 and adds no history row.
                    If NewQTY > 0 Then

                        hisRow = New LLuniformIssueHistory

                        hisRow.ListingNo = CType(.Items(i).FindControl("hidListSerial"), HtmlInputHidden).Value

                        hisRow.DocSerial = CType(.Items(i).FindControl("hidSLno"), HtmlInputHidden).Value

                        hisRow.Department = CType(.Items(i).FindControl("hidDeptCode"), HtmlInputHidden).Value.Replace("'", "''")

                        hisRow.Employee = CType(.Items(i).FindControl("hidEmpCode"), HtmlInputHidden).Value.Replace("'", "''")

                        hisRow.Item = CType(.Items(i).FindControl("hidItemCode"), HtmlInputHidden).Value.Replace("'", "''")

                        ' RequestedQty and BalanceQty are copied from the hidden fields as
                        ' rendered; they are not recomputed from NewQTY.
                        hisRow.RequestedQty = Val(CType(.Items(i).FindControl("hidQty"), HtmlInputHidden).Value.Replace("'", "''"))

                        hisRow.IssuedQty = OldQty

                        hisRow.BalanceQty = Val(CType(.Items(i).FindControl("hidBalanceQty"), HtmlInputHidden).Value.Replace("'", "''"))

                        hisRow.CurrentQty = NewQTY

                        hisRow.User = CType(Session("UserCode"), String)

                        LLuniformIssueHistory.Add(hisRow)

                    End If

                Next
            End With
            UnifromIssue.UnfrmISSUElist = UniformIssuelist
            UnifromIssue.TransactionHistory = LLuniformIssueHistory
            ' History rows are only added when NewQTY > 0, so this count equals the number of
            ' history rows.
            count = (From x As LLuniformIssueHistory In LLuniformIssueHistory Where x.CurrentQty > 0 Select x.CurrentQty).Count
            ' There are three outcomes. Rows exist but nothing was entered: a warning is shown and
            ' the method returns early. Rows exist and some quantity was entered: the issue is
            ' saved. No rows exist: the user is told there is nothing to save. The Finally block
            ' still runs after the early Exit Sub.
            If rptItemSelection.Items.Count > 0 AndAlso count <= 0 Then
                GenFun.RunScript(Me, "ShowError('Warning','Please enter Issued Quantity')", True)
                Exit Sub
            ElseIf rptItemSelection.Items.Count > 0 Then
                ' The disable script is registered before the BLL call, and the Finally block
                ' registers the re-enable script on every path.
                RunScript("$('#cmdSave').attr('disabled', 'disabled');")
                Status = LaundryBLL.SaveLLuniformIssue(UnifromIssue)

                If Status = True Then

                    RunScript("ShowSuccess();")
                    ' On success, clear() empties the filters and reloads the unfiltered list,
                    ' which drops the quantities just entered.
                    clear()
                Else

                    RunScript("ShowError('Warning','Sorry, Unable to save...Something went wrong ');")

                    RunScript("$('#cmdSave').removeAttr('disabled');")

                End If

            Else

                Status = False
                RunScript("ShowError('Warning','No Data to Save.');")

            End If
        Catch ex As Exception

            RunScript("ShowError('Error','" & HttpUtility.JavaScriptStringEncode(ex.Message) & "');")

            Dim GenFun As New GenFunction

            GenFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , " & _
                                               "Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex)

        Finally
            ' Registered on success, on failure, on exception and after the early exit, so the
            ' browser ends each save attempt with the button enabled.
            RunScript("$('#cmdSave').removeAttr('disabled');")
        End Try

    End Sub
    ''' <summary>
    ''' Shared by cmdCancel and successful saves. It empties the requester, employee, date and
    ''' document-number inputs, then rebinds the repeater to the unfiltered list.
    ''' </summary>
    Sub clear()
        Try
            txtRequestedBy.Value = ""
            txtEmployee.Value = ""
            txtFRMdate.Value = ""
            txtTOdate.Value = ""
            txtDocNo.Value = ""
            fillRepeater()
        Catch ex As Exception
            Dim GenFun As New GenFunction
            GenFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , " & _
                                               "Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex)
        End Try
    End Sub

    Protected Sub rptItemSelection_ItemCreated(ByVal sender As Object, ByVal e As RepeaterItemEventArgs) Handles rptItemSelection.ItemCreated


    End Sub

    ''' <summary>
    ''' Unlike clear(), this only empties the filter inputs and moves focus to the requester box. It
    ''' does not rebind the repeater, so the rows currently shown stay on the page.
    ''' </summary>
    Protected Sub btnClear_Click(sender As Object, e As EventArgs) Handles btnClear.Click
        txtRequestedBy.Value = ""
        txtEmployee.Value = ""
        txtFRMdate.Value = ""
        txtTOdate.Value = ""
        txtDocNo.Value = ""
        txtRequestedBy.Focus()
    End Sub
End Class
