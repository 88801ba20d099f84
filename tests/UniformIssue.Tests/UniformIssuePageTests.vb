''' <summary>The Uniform Issue page's jobs, through the served site; each test makes its own request documents.</summary>
Public Class UniformIssuePageTests
    Private Function SignedIn() As Site
        Dim visitor As New Site
        ' TU01 is the code the save test later finds as issued_by and as user_code.
        visitor.SignIn("TU01")
        Return visitor
    End Function

    <Fact>
    Public Sub OpeningThePageListsThePendingLinesAndNotTheFullyIssuedOnes()
        ' The second line is fully issued, 2 of 2, so the l.qty > l.issued_qty condition keeps it
        ' off the page.
        MakeRequest(9101, "2030-01-05", "TH1", "TE1/TI1/3/1", "TE1/TI2/2/2")

        Dim page As WebPage = SignedIn().Open(Site.PagePath)

        ' LinesOf ignores pending lines of other documents left in the database by earlier tests.
        Assert.Equal({"9101/TE1/TI1"}, page.LinesOf(9101))
    End Sub

    <Fact>
    Public Sub OpeningWithADocNoListsThatDocumentFillsDocNoAndFocusesTheQuantities()
        MakeRequest(9102, "2030-01-06", "TH1", "TE1/TI1/2/0", "TE2/TI1/2/0")
        MakeRequest(9103, "2030-01-06", "TH1", "TE1/TI1/2/0")

        Dim page As WebPage = SignedIn().Open(Site.PagePath & "?DocNo=9102")

        ' Lines.Keys is compared whole, so 9103 and every other document must be absent when DocNo
        ' is given.
        Assert.Equal({"9102/TE1/TI1", "9102/TE2/TI1"}, page.Lines.Keys)
        Assert.Equal("9102", page.Fields("txtDocNo"))
        ' The expected text is the wrapped form that RunScript makes with addScriptTag, three
        ' spaces included.
        Assert.Contains("$(document).ready(function() {   $('[id*=txtIssued]').focus();});", page.Html)
    End Sub

    <Fact>
    Public Sub SearchNarrowsByDateRangeRequesterEmployeeAndDocNo()
        MakeRequest(9111, "2031-03-01", "TH1", "TE1/TI1/2/0")
        MakeRequest(9112, "2031-03-10", "TH2", "TE2/TI1/2/0", "TE1/TI2/1/0")
        MakeRequest(9113, "2031-03-20", "TH2", "TE2/TI2/2/1")
        Dim visitor As Site = SignedIn()
        Dim page As WebPage = visitor.Open(Site.PagePath)

        ' Dates are day first: 5 to 15 March 2031 takes only 9112, dated the 10th. Each search
        ' posts the same opening page, so no filter carries over to the next search.
        Dim byDates As WebPage = visitor.PostBack(page, "btnSearch", "txtFRMdate", "05/03/2031", "txtTOdate", "15/03/2031")
        ' TH2 requested 9112 and 9113. 9113 counts because its line has only 1 of 2 issued.
        Dim byRequester As WebPage = visitor.PostBack(page, "btnSearch", "txtRequestedBy", "TH2")
        Dim byRequesterName As WebPage = visitor.PostBack(page, "btnSearch", "txtRequestedBy", "requester th2")
        ' Part of the name, in another case, still matches the requester named Requester TH2.
        Dim byRequesterNamePart As WebPage = visitor.PostBack(page, "btnSearch", "txtRequestedBy", "QUESTER TH2")
        Dim byEmployee As WebPage = visitor.PostBack(page, "btnSearch", "txtEmployee", "TE1")
        Dim byEmployeeName As WebPage = visitor.PostBack(page, "btnSearch", "txtEmployee", "Employee TE1")
        Dim byDocNo As WebPage = visitor.PostBack(page, "btnSearch", "txtDocNo", "9113")

        Assert.Equal({"9112/TE2/TI1", "9112/TE1/TI2"}, byDates.LinesOf(9111, 9112, 9113))
        Assert.Equal({"9112/TE2/TI1", "9112/TE1/TI2", "9113/TE2/TI2"}, byRequester.LinesOf(9111, 9112, 9113))
        Assert.Equal(byRequester.LinesOf(9111, 9112, 9113), byRequesterName.LinesOf(9111, 9112, 9113))
        Assert.Equal(byRequester.LinesOf(9111, 9112, 9113), byRequesterNamePart.LinesOf(9111, 9112, 9113))
        ' TE1 appears on 9111 and on the second line of 9112; TE2's lines are left out.
        Assert.Equal({"9111/TE1/TI1", "9112/TE1/TI2"}, byEmployee.LinesOf(9111, 9112, 9113))
        Assert.Equal(byEmployee.LinesOf(9111, 9112, 9113), byEmployeeName.LinesOf(9111, 9112, 9113))
        ' The document filter is checked against every line listed, not only those of 9111 to
        ' 9113.
        Assert.Equal({"9113/TE2/TI2"}, byDocNo.Lines.Keys)
    End Sub

    <Fact>
    Public Sub SearchAnswersAnInvalidDate()
        Dim visitor As Site = SignedIn()

        ' 31 February does not exist, so the exact date parse fails and the page answers with an
        ' error instead of searching.
        Dim page As WebPage = visitor.PostBack(visitor.Open(Site.PagePath), "btnSearch", "txtTOdate", "31/02/2031")

        Assert.Contains("ShowError('Error','Invalid Transaction Date');", page.Html)
    End Sub

    <Fact>
    Public Sub SaveStoresTheIssuedQuantitiesAndTheHistoryAndListsThePendingLinesAgain()
        MakeRequest(9121, "2030-02-01", "TH1", "TE1/TI1/3/1", "TE2/TI1/2/0", "TE2/TI2/1/0")
        Dim visitor As Site = SignedIn()
        Dim page As WebPage = visitor.Open(Site.PagePath & "?DocNo=9121")

        ' 1 is entered on TE1/TI1, which had 1 of 3 issued, and 2 on TE2/TI1; TE2/TI2 is left
        ' blank.
        Dim saved As WebPage = visitor.PostBack(page, "cmdSave",
            page.Lines("9121/TE1/TI1") & "txtIssued", "1", page.Lines("9121/TE2/TI1") & "txtIssued", "2")

        Assert.Contains("ShowSuccess();", saved.Html)
        ' After a save the document filter is cleared. TE1/TI1, now at 2 of 3, and the untouched
        ' TE2/TI2 are still pending, while TE2/TI1, at 2 of 2, is gone.
        Assert.Equal("", saved.Fields("txtDocNo"))
        Assert.Equal({"9121/TE1/TI1", "9121/TE2/TI2"}, saved.LinesOf(9121))
        Dim lines As DataTable = Query("SELECT emp_code, item_code, issued_qty, issued_by FROM request_line WHERE doc_no = 9121 ORDER BY serial")
        ' Every listed line is updated with the signed-in user, even TE2/TI2, whose quantity stays
        ' 0.
        Assert.Equal({"TE1 TI1 2 TU01", "TE2 TI1 2 TU01", "TE2 TI2 0 TU01"},
                     lines.Rows.Cast(Of DataRow).Select(Function(row) String.Join(" ", row.ItemArray)))
        Dim history As DataTable = Query("SELECT emp_code, item_code, requested_qty, issued_qty, balance_qty, current_qty, user_code, " &
                                         "issue_date > now() - interval '1 hour' FROM issue_history WHERE doc_no = 9121 ORDER BY history_no")
        ' Each history row holds the quantity requested, the quantity issued before, the balance
        ' (requested less issued before) and the quantity issued now. For TE1/TI1 that is 3, 1, 3
        ' - 1 = 2, and 1. The blank line gets no history row, and the last column checks that the
        ' issue date falls within the past hour.
        Assert.Equal({"TE1 TI1 3 1 2 1 TU01 1", "TE2 TI1 2 0 2 2 TU01 1"},
                     history.Rows.Cast(Of DataRow).Select(Function(row) String.Join(" ", row.ItemArray)))
    End Sub

    <Fact>
    Public Sub SaveWarnsWithoutAQuantityAndWithoutLines()
        MakeRequest(9122, "2030-02-02", "TH1", "TE1/TI1/2/0")
        MakeRequest(9123, "2030-02-02", "TH1", "TE1/TI1/2/2")
        Dim visitor As Site = SignedIn()

        Dim noQuantity As WebPage = visitor.PostBack(visitor.Open(Site.PagePath & "?DocNo=9122"), "cmdSave")
        ' 9123's only line is fully issued, so its page lists nothing to save.
        Dim noLines As WebPage = visitor.PostBack(visitor.Open(Site.PagePath & "?DocNo=9123"), "cmdSave")

        Assert.Contains("ShowError('Warning','Please enter Issued Quantity')", noQuantity.Html)
        Assert.Contains("ShowError('Warning','No Data to Save.');", noLines.Html)
        ' A warning must not store history for the line left blank.
        Assert.Equal(0, Query("SELECT * FROM issue_history WHERE doc_no = 9122").Rows.Count)
    End Sub

    <Fact>
    Public Sub SaveThatFailsStoresNothingAndWarns()
        MakeRequest(9124, "2030-02-03", "TH1", "TE1/TI1/2/0", "TE2/TI1/2/0")
        Dim visitor As Site = SignedIn()
        Dim page As WebPage = visitor.Open(Site.PagePath & "?DocNo=9124")

        ' Changing the second line's hidListSerial to 0 makes the save fail.
        Dim failed As WebPage = visitor.PostBack(page, "cmdSave", page.Lines("9124/TE1/TI1") & "txtIssued", "1",
            page.Lines("9124/TE2/TI1") & "txtIssued", "1", page.Lines("9124/TE2/TI1") & "hidListSerial", "0")

        Assert.Contains("ShowError('Warning','Sorry, Unable to save...Something went wrong ');", failed.Html)
        ' Neither line keeps an issued quantity and no history is stored, so the first line's work
        ' was undone along with the rest.
        Assert.Equal(0, Query("SELECT * FROM request_line WHERE doc_no = 9124 AND issued_qty > 0").Rows.Count)
        Assert.Equal(0, Query("SELECT * FROM issue_history WHERE doc_no = 9124").Rows.Count)
    End Sub

    <Fact>
    Public Sub CancelClearsTheFiltersAndListsThePendingLinesAgain()
        MakeRequest(9131, "2030-03-01", "TH1", "TE1/TI1/2/0")
        MakeRequest(9132, "2030-03-01", "TH1", "TE1/TI1/2/0")
        Dim visitor As Site = SignedIn()
        Dim page As WebPage = visitor.Open(Site.PagePath & "?DocNo=9131")

        ' Filters typed into the same post are discarded by cancel, which lists both documents
        ' again.
        Dim cancelled As WebPage = visitor.PostBack(page, "cmdCancel", "txtEmployee", "TE1", "txtFRMdate", "01/03/2030")

        Assert.Equal({"", "", ""}, {cancelled.Fields("txtDocNo"), cancelled.Fields("txtEmployee"), cancelled.Fields("txtFRMdate")})
        Assert.Equal({"9131/TE1/TI1", "9132/TE1/TI1"}, cancelled.LinesOf(9131, 9132))
    End Sub

    <Fact>
    Public Sub ClearEmptiesTheFilterFields()
        Dim visitor As Site = SignedIn()

        Dim cleared As WebPage = visitor.PostBack(visitor.Open(Site.PagePath), "btnClear", "txtRequestedBy", "TH1",
            "txtEmployee", "TE1", "txtFRMdate", "01/03/2030", "txtTOdate", "02/03/2030", "txtDocNo", "9131")

        ' All five filter fields come back empty, whatever was posted.
        Assert.Equal({"", "", "", "", ""}, {"txtRequestedBy", "txtEmployee", "txtFRMdate", "txtTOdate", "txtDocNo"}.Select(Function(field) cleared.Fields(field)))
    End Sub

    <Fact>
    Public Sub CloseClosesTheCallingPagesDialog()
        Dim visitor As Site = SignedIn()

        Dim closed As WebPage = visitor.PostBack(visitor.Open(Site.PagePath), "cmdClose")

        ' The page closes a jQuery UI dialog in the parent window that hosts it.
        Assert.Contains("window.parent.$('#CallingPageDiv').dialog('close');", closed.Html)
    End Sub

    <Fact>
    Public Sub AVisitorWithNoSessionIsSentToSignIn()
        ' A new Site has no cookies and so no session.
        Dim page As WebPage = New Site().Open(Site.PagePath & "?DocNo=9101")

        ' This is the address after the redirect that CheckSession sends. HttpUtility.UrlEncode
        ' writes the escapes in lower case, such as %2f, and folds the page's own query string
        ' into ReturnUrl.
        Assert.Equal("/Login.aspx?ReturnUrl=%2fLaundry%2fUnifromIssue.aspx%3fDocNo%3d9101", page.Address.PathAndQuery)
    End Sub
End Class
