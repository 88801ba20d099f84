Imports System.Data.Odbc
Imports System.Net
Imports System.Net.Http
Imports System.Text.RegularExpressions
Imports System.Web

''' <summary>A visitor of the served site (start.sh), with its own cookies; SITE_URL names another address.</summary>
Public Class Site
    ''' <summary>
    ''' Without SITE_URL, the tests expect the site on port 8080 of this machine.
    ''' </summary>
    Public Shared ReadOnly Address As String = If(Environment.GetEnvironmentVariable("SITE_URL"), "http://localhost:8080")
    Public Const PagePath As String = "/Laundry/UnifromIssue.aspx"
    ''' <summary>
    ''' The cookie container keeps the session cookie that sign-in gets, so later requests from the
    ''' same Site share that session. A new Site starts with none.
    ''' </summary>
    Private ReadOnly Client As New HttpClient(New HttpClientHandler With {.CookieContainer = New CookieContainer})

    Public Sub SignIn(ByVal userCode As String)
        ' No ReturnUrl is sent, so the sign-in page redirects to the Uniform Issue page and the
        ' client follows; only the session cookie is kept from this exchange.
        Send("/Login.aspx", New Dictionary(Of String, String) From {{"UserCode", userCode}})
    End Sub

    Public Function Open(ByVal path As String) As WebPage
        Return Send(path, Nothing)
    End Function

    ''' <summary>Posts the form back as the browser does when button is pressed; values: field names and their new values, in pairs.</summary>
    Public Function PostBack(ByVal page As WebPage, ByVal button As String, ParamArray values As String()) As WebPage
        ' Starts from a copy of the fields the page was served with, hidden state included. The
        ' same page can therefore be posted back several times with different values, and no post
        ' changes the next.
        Dim form As New Dictionary(Of String, String)(page.Fields)
        ' cmdCancel and cmdClose are posted as a script postback names them, through
        ' __EVENTTARGET. Any other button is posted the way a submit button is: its name, with
        ' itself as the value.
        If button = "cmdCancel" OrElse button = "cmdClose" Then form("__EVENTTARGET") = button Else form(button) = button
        ' values must come in name and value pairs; an odd count makes values(i + 1) fall outside
        ' the array.
        For i As Integer = 0 To values.Length - 1 Step 2
            form(values(i)) = values(i + 1)
        Next
        ' Every postback goes to the Uniform Issue page, whatever page was passed in.
        Return Send(PagePath, form)
    End Function

    Private Function Send(ByVal path As String, ByVal form As Dictionary(Of String, String)) As WebPage
        Dim response As HttpResponseMessage
        If form Is Nothing Then
            ' .Result waits synchronously for the response, and the handler follows redirects on
            ' the way.
            response = Client.GetAsync(Address & path).Result
        Else
            response = Client.PostAsync(Address & path, New FormUrlEncodedContent(form)).Result
        End If
        ' Any status outside 200 to 299 throws here, so a server error fails the test at this
        ' point.
        response.EnsureSuccessStatusCode()
        ' RequestUri of the request behind the final response is the address after any redirect;
        ' this is how the no-session test sees the sign-in address.
        Return New WebPage(response.RequestMessage.RequestUri, response.Content.ReadAsStringAsync().Result)
    End Function
End Class

''' <summary>A page as served: its address, its HTML, the form fields a browser would post, and the repeater's lines.</summary>
Public Class WebPage
    Public ReadOnly Address As Uri
    Public ReadOnly Html As String
    Public ReadOnly Fields As New Dictionary(Of String, String)
    ''' <summary>Each line as "document/employee/item", with the name prefix of its fields.</summary>
    Public ReadOnly Lines As New Dictionary(Of String, String)

    Public Sub New(ByVal address As Uri, ByVal html As String)
        Me.Address = address
        Me.Html = html
        ' Only input elements are read, and only attributes written in double quotes are picked
        ' up.
        For Each input As Match In Regex.Matches(html, "<input\s[^>]*>")
            Dim attributes As New Dictionary(Of String, String)
            For Each attribute As Match In Regex.Matches(input.Value, "(\w+)=""([^""]*)""")
                ' Attribute values are HTML-decoded, so they are posted back as a browser would
                ' send them, for example &amp; as &.
                attributes(attribute.Groups(1).Value) = HttpUtility.HtmlDecode(attribute.Groups(2).Value)
            Next
            Dim type As String = If(attributes.ContainsKey("type"), attributes("type"), "text")
            ' Unnamed inputs and buttons are left out, since a browser posts only the button that
            ' was pressed, and PostBack adds that one.
            If Not attributes.ContainsKey("name") OrElse {"submit", "button", "image"}.Contains(type) Then Continue For
            ' Of a radio group, only the checked input is posted.
            If type = "radio" AndAlso Not attributes.ContainsKey("checked") Then Continue For
            Fields(attributes("name")) = If(attributes.ContainsKey("value"), attributes("value"), "")
        Next
        For Each name As String In Fields.Keys.Where(Function(field) field.EndsWith("$hidSLno"))
            Dim prefix As String = name.Substring(0, name.Length - "hidSLno".Length)
            Lines(Fields(name) & "/" & Fields(prefix & "hidEmpCode") & "/" & Fields(prefix & "hidItemCode")) = prefix
        Next
    End Sub

    ''' <summary>The lines of these documents alone.</summary>
    Public Function LinesOf(ParamArray documents As Integer()) As String()
        ' Lets a test ignore pending lines of other documents that earlier tests left in the
        ' database.
        Return Lines.Keys.Where(Function(line) documents.Contains(CInt(line.Split("/"c)(0)))).ToArray()
    End Function
End Class

''' <summary>The site's database, for the tests' own data.</summary>
Public Module Database
    ''' <summary>
    ''' The tests write straight into the PostgreSQL database on this machine through its ODBC
    ''' driver.
    ''' </summary>
    Public Const ConnectionString As String = "Driver={PostgreSQL Unicode};Server=localhost;Port=5432;Database=laundry;Uid=laundry;Pwd=laundry;"

    Public Function Query(ByVal sql As String, ParamArray values As Object()) As DataTable
        Using connection As New OdbcConnection(ConnectionString)
            Dim command As New OdbcCommand(sql, connection)
            For Each value As Object In values
                ' Parameter names are empty because ODBC binds by position; the values fill the ?
                ' markers in order.
                command.Parameters.AddWithValue("", value)
            Next
            Dim table As New DataTable
            Dim adapter As New OdbcDataAdapter(command)
            ' Fill opens and closes the connection. A statement that returns no rows leaves the
            ' table empty, so Query also serves for inserts and deletes.
            adapter.Fill(table)
            Return table
        End Using
    End Function

    ''' <summary>Makes request document docNo anew, with lines "employee/item/requested/issued"; its employees, items and department too.</summary>
    Public Sub MakeRequest(ByVal docNo As Integer, ByVal docDate As String, ByVal requestedBy As String, ParamArray lines As String())
        ' ON CONFLICT DO NOTHING keeps rows from earlier runs, so repeated runs reuse the same
        ' department, employees and items.
        Query("INSERT INTO department VALUES ('TD', 'Test Department') ON CONFLICT DO NOTHING")
        ' The document's history and lines are removed before the document itself, so each test
        ' starts from exactly the lines it names.
        Query("DELETE FROM issue_history WHERE doc_no = ?", docNo)
        Query("DELETE FROM request_line WHERE doc_no = ?", docNo)
        Query("DELETE FROM uniform_request WHERE doc_no = ?", docNo)
        ' The requester's name is "Requester " plus the code; the name searches in the tests rely
        ' on this.
        Query("INSERT INTO employee VALUES (?, ?, 'TD') ON CONFLICT DO NOTHING", requestedBy, "Requester " & requestedBy)
        Query("INSERT INTO uniform_request VALUES (?, ?, ?)", docNo, Date.Parse(docDate), requestedBy)
        For Each line As String In lines
            ' For example, "TE1/TI1/3/1" is employee TE1 and item TI1, with 3 requested and 1
            ' issued, so the line stays pending with 2 still to issue.
            Dim parts As String() = line.Split("/"c)
            Query("INSERT INTO employee VALUES (?, ?, 'TD') ON CONFLICT DO NOTHING", parts(0), "Employee " & parts(0))
            Query("INSERT INTO item VALUES (?, ?) ON CONFLICT DO NOTHING", parts(1), "Item " & parts(1))
            Query("INSERT INTO request_line (doc_no, dept_code, emp_code, item_code, qty, issued_qty) VALUES (?, 'TD', ?, ?, ?, ?)",
                  docNo, parts(0), parts(1), CInt(parts(2)), CInt(parts(3)))
        Next
    End Sub
End Module
