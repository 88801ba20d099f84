Option Explicit On

Imports System.Globalization
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
    Public Class laundry_unifromissue_aspx
        Inherits Global.Laundry_UnifromIssue
        Implements System.Web.SessionState.IRequiresSessionState

        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/Laundry/UnifromIssue.aspx"
            If Not __initialized Then
                __stringResource = Me.ReadStringResource()
                Dim dependencies(1) As String
                dependencies(0) = "~/Laundry/UnifromIssue.aspx"
                dependencies(1) = "~/Laundry/UnifromIssue.aspx.vb"
                __fileDependencies = GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
        End Sub

        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As HtmlTitle
            Dim htmlTitle As New HtmlTitle()
            Dim parser As IParserAccessor = htmlTitle
            parser.AddParsedSubObject(New LiteralControl("Uniform Issue"))
            Return htmlTitle
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As HtmlLink
            Dim link As New HtmlLink()
            CType(link, IAttributeAccessor).SetAttribute("rel", "shortcut icon")
            link.Href = "../Img/favicon.ico"
            Return link
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "../css/LaundryStyle.css"
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "../jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css"
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            Return link
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control2() As HtmlHead
            Dim head As New HtmlHead("head")
            Dim htmlTitle As HtmlTitle = Me.__BuildControl__control3()
            Dim iconLink, styleLink, themeLink As HtmlLink
            Dim parser As IParserAccessor = head
            parser.AddParsedSubObject(htmlTitle)
            iconLink = Me.__BuildControl__control4()
            parser.AddParsedSubObject(iconLink)
            styleLink = Me.__BuildControl__control5()
            parser.AddParsedSubObject(styleLink)
            themeLink = Me.__BuildControl__control6()
            parser.AddParsedSubObject(themeLink)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(0, 15899, True))
            Return head
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlScriptManger1() As ScriptManager
            Dim manager As New ScriptManager()
            ScriptManger1 = manager
            manager.ID = "ScriptManger1"
            Return manager
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control7(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                <div class=""divLoadStatus"" style=""top:28px"">" & vbCrLf & "                    Processing.. Please Wait...</div>" & vbCrLf & "            "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControldivLoadMessage() As UpdateProgress
            Dim progress As New UpdateProgress()
            divLoadMessage = progress
            progress.ProgressTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control7))
            progress.ID = "divLoadMessage"
            Return progress
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control10() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("style", "width: 10%; padding-left: 3%")
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(15899, 346, True))
            Return cell
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control11() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("style", "width: 10%;")
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(16245, 338, True))
            Return cell
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control12() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("style", "width: 10%;")
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(16583, 331, True))
            Return cell
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control13() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("style", "width: 15%;")
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(16914, 353, True))
            Return cell
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control14() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            cell.ColSpan = 2
            CType(cell, IAttributeAccessor).SetAttribute("style", "width: 10%;")
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(17267, 325, True))
            Return cell
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control9(ByVal __ctrl As HtmlTableCellCollection)
            Dim typeCell As HtmlTableCell = Me.__BuildControl__control10()
            __ctrl.Add(typeCell)
            Dim requestedByCell As HtmlTableCell = Me.__BuildControl__control11()
            __ctrl.Add(requestedByCell)
            Dim employeeCell As HtmlTableCell = Me.__BuildControl__control12()
            __ctrl.Add(employeeCell)
            Dim dateCell As HtmlTableCell = Me.__BuildControl__control13()
            __ctrl.Add(dateCell)
            Dim docCell As HtmlTableCell = Me.__BuildControl__control14()
            __ctrl.Add(docCell)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlDataEntryRow_1() As HtmlTableRow
            Dim row As New HtmlTableRow()
            DataEntryRow_1 = row
            row.TemplateControl = Me
            row.ID = "DataEntryRow_1"
            CType(row, IAttributeAccessor).SetAttribute("class", "TableHead2")
            CType(row, IAttributeAccessor).SetAttribute("style", "vertical-align: bottom; width: 100%;")
            Me.__BuildControl__control9(row.Cells)
            Return row
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlRDBHR() As RadioButton
            Dim radio As New RadioButton()
            RDBHR = radio
            radio.ApplyStyleSheetSkin(Me)
            radio.GroupName = "HRHOD"
            radio.AutoPostBack = True
            radio.Checked = True
            radio.Text = "HR"
            radio.ID = "RDBHR"
            radio.TabIndex = -1
            Return radio
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlRDBHOD() As RadioButton
            Dim radio As New RadioButton()
            RDBHOD = radio
            radio.ApplyStyleSheetSkin(Me)
            radio.GroupName = "HRHOD"
            radio.AutoPostBack = True
            radio.Text = "HOD"
            radio.ID = "RDBHOD"
            radio.TabIndex = -1
            Return radio
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control16() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("style", "width: 11%; padding-left: 3%")
            Dim hrRadio, hodRadio As RadioButton
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            <div class=""SelectAll"">" & vbCrLf & vbCrLf & vbCrLf & "                                                "))
            hrRadio = Me.__BuildControlRDBHR()
            parser.AddParsedSubObject(hrRadio)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                "))
            hodRadio = Me.__BuildControlRDBHOD()
            parser.AddParsedSubObject(hodRadio)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </div>" & vbCrLf & "                                        "))
            Return cell
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtRequestedBy() As HtmlInputText
            Dim input As New HtmlInputText()
            txtRequestedBy = input
            CType(input, IAttributeAccessor).SetAttribute("type", "text")
            input.Size = 20
            input.ID = "txtRequestedBy"
            CType(input, IAttributeAccessor).SetAttribute("tabindex", "1")
            CType(input, IAttributeAccessor).SetAttribute("autocomplete", "off")
            input.Value = ""
            CType(input, IAttributeAccessor).SetAttribute("placeholder", "HR/HOD Name")
            input.MaxLength = 10
            Return input
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtRequestedByActiveList() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            txtRequestedByActiveList = hidden
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "txtRequestedByActiveList"
            Return hidden
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtRequestedByHideList() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            txtRequestedByHideList = hidden
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "txtRequestedByHideList"
            Return hidden
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control17() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("style", "width: 10%;")
            Dim input As HtmlInputText
            Dim activeList, hideList As HtmlInputHidden
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            <div class=""SelectAll"">" & vbCrLf & vbCrLf & "                                                "))
            input = Me.__BuildControltxtRequestedBy()
            parser.AddParsedSubObject(input)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                "))
            activeList = Me.__BuildControltxtRequestedByActiveList()
            parser.AddParsedSubObject(activeList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                "))
            hideList = Me.__BuildControltxtRequestedByHideList()
            parser.AddParsedSubObject(hideList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </div>" & vbCrLf & "                                        "))
            Return cell
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtEmployee() As HtmlInputText
            Dim input As New HtmlInputText()
            txtEmployee = input
            CType(input, IAttributeAccessor).SetAttribute("type", "text")
            input.Size = 20
            input.ID = "txtEmployee"
            input.Value = ""
            CType(input, IAttributeAccessor).SetAttribute("placeholder", "Employe")
            CType(input, IAttributeAccessor).SetAttribute("tabindex", "2")
            CType(input, IAttributeAccessor).SetAttribute("autocomplete", "off")
            input.MaxLength = 10
            Return input
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtEmployeeActiveList() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            txtEmployeeActiveList = hidden
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "txtEmployeeActiveList"
            Return hidden
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtEmployeeHideList() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            txtEmployeeHideList = hidden
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "txtEmployeeHideList"
            Return hidden
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control18() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("style", "width: 10%;")
            Dim input As HtmlInputText
            Dim activeList, hideList As HtmlInputHidden
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            <div class=""SelectAll"">" & vbCrLf & vbCrLf & "                                                "))
            input = Me.__BuildControltxtEmployee()
            parser.AddParsedSubObject(input)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                "))
            activeList = Me.__BuildControltxtEmployeeActiveList()
            parser.AddParsedSubObject(activeList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                "))
            hideList = Me.__BuildControltxtEmployeeHideList()
            parser.AddParsedSubObject(hideList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </div>" & vbCrLf & "                                        "))
            Return cell
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtFRMdate() As HtmlInputText
            Dim input As New HtmlInputText()
            txtFRMdate = input
            input.Size = 8
            CType(input, IAttributeAccessor).SetAttribute("type", "text")
            input.MaxLength = 30
            input.ID = "txtFRMdate"
            CType(input, IAttributeAccessor).SetAttribute("onclick", "javascript: NewCal('txtFRMdate', 'ddmmyyyy')")
            CType(input, IAttributeAccessor).SetAttribute("tabindex", "3")
            CType(input, IAttributeAccessor).SetAttribute("autocomplete", "off")
            CType(input, IAttributeAccessor).SetAttribute("placeholder", "dd/mm/yyyy")
            Return input
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtTOdate() As HtmlInputText
            Dim input As New HtmlInputText()
            txtTOdate = input
            input.Size = 8
            CType(input, IAttributeAccessor).SetAttribute("type", "text")
            CType(input, IAttributeAccessor).SetAttribute("style", "margin-left: 5px;")
            input.MaxLength = 30
            input.ID = "txtTOdate"
            CType(input, IAttributeAccessor).SetAttribute("tabindex", "4")
            CType(input, IAttributeAccessor).SetAttribute("autocomplete", "off")
            CType(input, IAttributeAccessor).SetAttribute("onclick", "javascript: NewCal('txtTOdate', 'ddmmyyyy')")
            CType(input, IAttributeAccessor).SetAttribute("placeholder", "dd/mm/yyyy")
            Return input
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control19() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("style", "width: 15%;")
            Dim fromInput, toInput As HtmlInputText
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            <div class=""SelectAll"">" & vbCrLf & vbCrLf & "                                                <label>" & vbCrLf & "                                                    From</label>" & vbCrLf & "                                                "))
            fromInput = Me.__BuildControltxtFRMdate()
            parser.AddParsedSubObject(fromInput)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                <label style=""margin-left: 5px; margin-right: 5px;"" class=""ShowFavorite"">" & vbCrLf & "                                                    To</label>" & vbCrLf & "                                                "))
            toInput = Me.__BuildControltxtTOdate()
            parser.AddParsedSubObject(toInput)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </div>" & vbCrLf & "                                        "))
            Return cell
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtDocNo() As HtmlInputText
            Dim input As New HtmlInputText()
            txtDocNo = input
            CType(input, IAttributeAccessor).SetAttribute("type", "text")
            input.Size = 10
            CType(input, IAttributeAccessor).SetAttribute("onkeypress", "return NumbersOnly(event);")
            CType(input, IAttributeAccessor).SetAttribute("tabindex", "5")
            CType(input, IAttributeAccessor).SetAttribute("autocomplete", "off")
            input.ID = "txtDocNo"
            input.Value = ""
            CType(input, IAttributeAccessor).SetAttribute("placeholder", "Doc#")
            input.MaxLength = 10
            Return input
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control20() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("style", "width: 10%;")
            Dim input As HtmlInputText
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            <div class=""SelectAll"">" & vbCrLf & vbCrLf & "                                                "))
            input = Me.__BuildControltxtDocNo()
            parser.AddParsedSubObject(input)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </div>" & vbCrLf & "                                        "))
            Return cell
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnSearch() As Button
            Dim searchButton As New Button()
            btnSearch = searchButton
            searchButton.ApplyStyleSheetSkin(Me)
            CType(searchButton, IAttributeAccessor).SetAttribute("Style", "cursor: pointer;")
            searchButton.ID = "btnSearch"
            searchButton.CssClass = "NewButton"
            searchButton.TabIndex = 6
            CType(searchButton, IAttributeAccessor).SetAttribute("autocomplete", "off")
            searchButton.Text = "Search [Alt+R]"
            Return searchButton
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnClear() As Button
            Dim clearButton As New Button()
            btnClear = clearButton
            clearButton.ApplyStyleSheetSkin(Me)
            CType(clearButton, IAttributeAccessor).SetAttribute("Style", "cursor: pointer;")
            clearButton.ID = "btnClear"
            clearButton.CssClass = "NewButton"
            clearButton.TabIndex = 6
            CType(clearButton, IAttributeAccessor).SetAttribute("autocomplete", "off")
            clearButton.Text = "Clear"
            Return clearButton
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control21() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("style", "vertical-align: central; width: 20%")
            Dim searchButton, clearButton As Button
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            <div class=""SelectAll"">" & vbCrLf & "                                                "))
            searchButton = Me.__BuildControlbtnSearch()
            parser.AddParsedSubObject(searchButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                                                "))
            clearButton = Me.__BuildControlbtnClear()
            parser.AddParsedSubObject(clearButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </div>" & vbCrLf & "                                        "))
            Return cell
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control15(ByVal __ctrl As HtmlTableCellCollection)
            Dim typeCell As HtmlTableCell = Me.__BuildControl__control16()
            __ctrl.Add(typeCell)
            Dim requestedByCell As HtmlTableCell = Me.__BuildControl__control17()
            __ctrl.Add(requestedByCell)
            Dim employeeCell As HtmlTableCell = Me.__BuildControl__control18()
            __ctrl.Add(employeeCell)
            Dim dateCell As HtmlTableCell = Me.__BuildControl__control19()
            __ctrl.Add(dateCell)
            Dim docCell As HtmlTableCell = Me.__BuildControl__control20()
            __ctrl.Add(docCell)
            Dim buttonCell As HtmlTableCell = Me.__BuildControl__control21()
            __ctrl.Add(buttonCell)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlDataEntryRow_2() As HtmlTableRow
            Dim row As New HtmlTableRow()
            DataEntryRow_2 = row
            row.TemplateControl = Me
            row.ID = "DataEntryRow_2"
            CType(row, IAttributeAccessor).SetAttribute("class", "TableHead2")
            CType(row, IAttributeAccessor).SetAttribute("style", "width: 100%; vertical-align: top;")
            Me.__BuildControl__control15(row.Cells)
            Return row
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnMode() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hdnMode = hidden
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hdnMode"
            Return hidden
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control23(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(17592, 2589, True))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control25() As ImageButton
            Dim historyButton As New ImageButton()
            historyButton.TemplateControl = Me
            historyButton.ApplyStyleSheetSkin(Me)
            historyButton.ID = "imgHistory"
            CType(historyButton, IAttributeAccessor).SetAttribute("Style", "padding: 0px")
            historyButton.CssClass = "NewButton"
            historyButton.TabIndex = -1
            historyButton.ImageUrl = "../Img/26.png"
            historyButton.ToolTip = "Item Wise History"
            historyButton.OnClientClick = "PrintInfo(this);"
            Return historyButton
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control26() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(2, 1)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                                                    </td>" & vbCrLf & "                                                    <td style=""text-align: center;"" >" & vbCrLf & "                                                        ")
            literal.SetStaticString(1, vbCrLf & "                                                        ")
            AddHandler literal.DataBinding, AddressOf Me.__DataBind__control26
            Return literal
        End Function

        Public Sub __DataBind__control26(ByVal sender As Object, ByVal e As EventArgs)
            Dim container As RepeaterItem
            Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            container = CType(literal.BindingContainer, RepeaterItem)
            literal.SetDataBoundString(0, Convert.ToString(container.DataItem("Serial"), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control27() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidListSerial"
            AddHandler hidden.DataBinding, AddressOf Me.__DataBinding__control27
            Return hidden
        End Function

        Public Sub __DataBinding__control27(ByVal sender As Object, ByVal e As EventArgs)
            Dim container As RepeaterItem
            Dim hidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
            container = CType(hidden.BindingContainer, RepeaterItem)
            hidden.Value = Convert.ToString(container.DataItem("Serial"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control28() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(2, 1)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                                                    </td>" & vbCrLf & "                                                    <td style=""text-align: center;"">" & vbCrLf & "                                                        ")
            literal.SetStaticString(1, vbCrLf & "                                                        ")
            AddHandler literal.DataBinding, AddressOf Me.__DataBind__control28
            Return literal
        End Function

        Public Sub __DataBind__control28(ByVal sender As Object, ByVal e As EventArgs)
            Dim container As RepeaterItem
            Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            container = CType(literal.BindingContainer, RepeaterItem)
            literal.SetDataBoundString(0, Convert.ToString(container.DataItem("SLno"), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control29() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidSLno"
            AddHandler hidden.DataBinding, AddressOf Me.__DataBinding__control29
            Return hidden
        End Function

        Public Sub __DataBinding__control29(ByVal sender As Object, ByVal e As EventArgs)
            Dim container As RepeaterItem
            Dim hidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
            container = CType(hidden.BindingContainer, RepeaterItem)
            hidden.Value = Convert.ToString(container.DataItem("SLno"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control30() As Label
            Dim nameLabel As New Label()
            nameLabel.TemplateControl = Me
            nameLabel.ApplyStyleSheetSkin(Me)
            nameLabel.ID = "LBLHRHODname"
            AddHandler nameLabel.DataBinding, AddressOf Me.__DataBinding__control30
            Return nameLabel
        End Function

        Public Sub __DataBinding__control30(ByVal sender As Object, ByVal e As EventArgs)
            Dim container As RepeaterItem
            Dim nameLabel As Label = CType(sender, Label)
            container = CType(nameLabel.BindingContainer, RepeaterItem)
            nameLabel.Text = Convert.ToString(container.DataItem("HRHODname"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control31() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hiHRHODname"
            AddHandler hidden.DataBinding, AddressOf Me.__DataBinding__control31
            Return hidden
        End Function

        Public Sub __DataBinding__control31(ByVal sender As Object, ByVal e As EventArgs)
            Dim container As RepeaterItem
            Dim hidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
            container = CType(hidden.BindingContainer, RepeaterItem)
            hidden.Value = Convert.ToString(container.DataItem("HRHODname"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control32() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hiHRHODCode"
            AddHandler hidden.DataBinding, AddressOf Me.__DataBinding__control32
            Return hidden
        End Function

        Public Sub __DataBinding__control32(ByVal sender As Object, ByVal e As EventArgs)
            Dim container As RepeaterItem
            Dim hidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
            container = CType(hidden.BindingContainer, RepeaterItem)
            hidden.Value = Convert.ToString(container.DataItem("HRHODcode"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control33() As Label
            Dim deptLabel As New Label()
            deptLabel.TemplateControl = Me
            deptLabel.ApplyStyleSheetSkin(Me)
            deptLabel.ID = "LBLDeptName"
            AddHandler deptLabel.DataBinding, AddressOf Me.__DataBinding__control33
            Return deptLabel
        End Function

        Public Sub __DataBinding__control33(ByVal sender As Object, ByVal e As EventArgs)
            Dim container As RepeaterItem
            Dim deptLabel As Label = CType(sender, Label)
            container = CType(deptLabel.BindingContainer, RepeaterItem)
            deptLabel.Text = Convert.ToString(container.DataItem("DeptName"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control34() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidDeptName"
            AddHandler hidden.DataBinding, AddressOf Me.__DataBinding__control34
            Return hidden
        End Function

        Public Sub __DataBinding__control34(ByVal sender As Object, ByVal e As EventArgs)
            Dim container As RepeaterItem
            Dim hidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
            container = CType(hidden.BindingContainer, RepeaterItem)
            hidden.Value = Convert.ToString(container.DataItem("DeptName"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control35() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidDeptCode"
            AddHandler hidden.DataBinding, AddressOf Me.__DataBinding__control35
            Return hidden
        End Function

        Public Sub __DataBinding__control35(ByVal sender As Object, ByVal e As EventArgs)
            Dim container As RepeaterItem
            Dim hidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
            container = CType(hidden.BindingContainer, RepeaterItem)
            hidden.Value = Convert.ToString(container.DataItem("DeptCode"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control37() As Label
            Dim empLabel As New Label()
            empLabel.ApplyStyleSheetSkin(Me)
            empLabel.ID = "LBLempName"
            AddHandler empLabel.DataBinding, AddressOf Me.__DataBinding__control37
            Return empLabel
        End Function

        Public Sub __DataBinding__control37(ByVal sender As Object, ByVal e As EventArgs)
            Dim container As RepeaterItem
            Dim empLabel As Label = CType(sender, Label)
            container = CType(empLabel.BindingContainer, RepeaterItem)
            empLabel.Text = Convert.ToString(container.DataItem("EmpName"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control38() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidEmpName"
            AddHandler hidden.DataBinding, AddressOf Me.__DataBinding__control38
            Return hidden
        End Function

        Public Sub __DataBinding__control38(ByVal sender As Object, ByVal e As EventArgs)
            Dim container As RepeaterItem
            Dim hidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
            container = CType(hidden.BindingContainer, RepeaterItem)
            hidden.Value = Convert.ToString(container.DataItem("EmpName"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control39() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidEmpCode"
            AddHandler hidden.DataBinding, AddressOf Me.__DataBinding__control39
            Return hidden
        End Function

        Public Sub __DataBinding__control39(ByVal sender As Object, ByVal e As EventArgs)
            Dim container As RepeaterItem
            Dim hidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
            container = CType(hidden.BindingContainer, RepeaterItem)
            hidden.Value = Convert.ToString(container.DataItem("EmpCode"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control36() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            cell.TemplateControl = Me
            cell.ID = "TCemp"
            CType(cell, IAttributeAccessor).SetAttribute("style", "text-align: left; width:16%")
            Dim empLabel As Label
            Dim nameHidden, codeHidden As HtmlInputHidden
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
            empLabel = Me.__BuildControl__control37()
            parser.AddParsedSubObject(empLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
            nameHidden = Me.__BuildControl__control38()
            parser.AddParsedSubObject(nameHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
            codeHidden = Me.__BuildControl__control39()
            parser.AddParsedSubObject(codeHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
            Return cell
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control40() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(2, 1)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                                                    <td style=""text-align: left; width:12%;"">" & vbCrLf & "                                                        ")
            literal.SetStaticString(1, vbCrLf & "                                                        ")
            AddHandler literal.DataBinding, AddressOf Me.__DataBind__control40
            Return literal
        End Function

        Public Sub __DataBind__control40(ByVal sender As Object, ByVal e As EventArgs)
            Dim container As RepeaterItem
            Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            container = CType(literal.BindingContainer, RepeaterItem)
            literal.SetDataBoundString(0, Convert.ToString(container.DataItem("ItemName"), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control41() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidItemName"
            AddHandler hidden.DataBinding, AddressOf Me.__DataBinding__control41
            Return hidden
        End Function

        Public Sub __DataBinding__control41(ByVal sender As Object, ByVal e As EventArgs)
            Dim container As RepeaterItem
            Dim hidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
            container = CType(hidden.BindingContainer, RepeaterItem)
            hidden.Value = Convert.ToString(container.DataItem("ItemName"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control42() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidItemCode"
            AddHandler hidden.DataBinding, AddressOf Me.__DataBinding__control42
            Return hidden
        End Function

        Public Sub __DataBinding__control42(ByVal sender As Object, ByVal e As EventArgs)
            Dim container As RepeaterItem
            Dim hidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
            container = CType(hidden.BindingContainer, RepeaterItem)
            hidden.Value = Convert.ToString(container.DataItem("ItemCode"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control43() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(2, 1)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                                                    </td>" & vbCrLf & "                                                    <td style=""text-align: center"">" & vbCrLf & "                                                        ")
            literal.SetStaticString(1, vbCrLf & "                                                        ")
            AddHandler literal.DataBinding, AddressOf Me.__DataBind__control43
            Return literal
        End Function

        Public Sub __DataBind__control43(ByVal sender As Object, ByVal e As EventArgs)
            Dim container As RepeaterItem
            Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            container = CType(literal.BindingContainer, RepeaterItem)
            literal.SetDataBoundString(0, Convert.ToString(container.DataItem("Qty"), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control44() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidQty"
            AddHandler hidden.DataBinding, AddressOf Me.__DataBinding__control44
            Return hidden
        End Function

        Public Sub __DataBinding__control44(ByVal sender As Object, ByVal e As EventArgs)
            Dim container As RepeaterItem
            Dim hidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
            container = CType(hidden.BindingContainer, RepeaterItem)
            hidden.Value = Convert.ToString(container.DataItem("Qty"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control45() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(2, 1)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                                                    </td>" & vbCrLf & "                                                    <td style=""text-align: center"">" & vbCrLf & "                                                        ")
            literal.SetStaticString(1, vbCrLf & "                                                        ")
            AddHandler literal.DataBinding, AddressOf Me.__DataBind__control45
            Return literal
        End Function

        Public Sub __DataBind__control45(ByVal sender As Object, ByVal e As EventArgs)
            Dim container As RepeaterItem
            Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            container = CType(literal.BindingContainer, RepeaterItem)
            literal.SetDataBoundString(0, Convert.ToString(container.DataItem("IssuedQty"), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control46() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidIssuedQty"
            AddHandler hidden.DataBinding, AddressOf Me.__DataBinding__control46
            Return hidden
        End Function

        Public Sub __DataBinding__control46(ByVal sender As Object, ByVal e As EventArgs)
            Dim container As RepeaterItem
            Dim hidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
            container = CType(hidden.BindingContainer, RepeaterItem)
            hidden.Value = Convert.ToString(container.DataItem("IssuedQty"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control47() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(2, 1)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                                                    </td>" & vbCrLf & "                                                    <td style=""text-align: center;"">" & vbCrLf & "                                                        ")
            literal.SetStaticString(1, vbCrLf & "                                                        ")
            AddHandler literal.DataBinding, AddressOf Me.__DataBind__control47
            Return literal
        End Function

        Public Sub __DataBind__control47(ByVal sender As Object, ByVal e As EventArgs)
            Dim container As RepeaterItem
            Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            container = CType(literal.BindingContainer, RepeaterItem)
            literal.SetDataBoundString(0, Convert.ToString(container.DataItem("Qty") - container.DataItem("IssuedQty"), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control48() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidBalanceQty"
            AddHandler hidden.DataBinding, AddressOf Me.__DataBinding__control48
            Return hidden
        End Function

        Public Sub __DataBinding__control48(ByVal sender As Object, ByVal e As EventArgs)
            Dim container As RepeaterItem
            Dim hidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
            container = CType(hidden.BindingContainer, RepeaterItem)
            hidden.Value = Convert.ToString(container.DataItem("Qty") - container.DataItem("IssuedQty"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control49() As HtmlInputText
            Dim input As New HtmlInputText()
            input.TemplateControl = Me
            input.ID = "txtIssued"
            CType(input, IAttributeAccessor).SetAttribute("style", "text-align: center; padding-right: 2px; width: 80%")
            input.Size = 10
            CType(input, IAttributeAccessor).SetAttribute("onkeypress", "return NumbersOnly(event);")
            CType(input, IAttributeAccessor).SetAttribute("tabindex", "7")
            CType(input, IAttributeAccessor).SetAttribute("onkeyup", "CheckGreater(event);")
            CType(input, IAttributeAccessor).SetAttribute("autocomplete", "off")
            input.Value = ""
            CType(input, IAttributeAccessor).SetAttribute("placeholder", "Current Qty")
            Return input
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control24(ByVal __ctrl As Control)
            Dim historyButton As ImageButton
            Dim deptNameHidden, deptCodeHidden As HtmlInputHidden
            Dim empCell As HtmlTableCell
            Dim itemNameLiteral As DataBoundLiteralControl
            Dim itemNameHidden, itemCodeHidden As HtmlInputHidden
            Dim qtyLiteral As DataBoundLiteralControl
            Dim qtyHidden As HtmlInputHidden
            Dim issuedQtyLiteral As DataBoundLiteralControl
            Dim issuedQtyHidden As HtmlInputHidden
            Dim serialLiteral, balanceQtyLiteral As DataBoundLiteralControl
            Dim balanceQtyHidden As HtmlInputHidden
            Dim issuedInput As HtmlInputText
            Dim serialHidden As HtmlInputHidden
            Dim slNoLiteral As DataBoundLiteralControl
            Dim slNoHidden As HtmlInputHidden
            Dim hrHodNameLabel As Label
            Dim hrHodNameHidden, hrHodCodeHidden As HtmlInputHidden
            Dim deptNameLabel As Label
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                <tr class=""TableData"" style=""width: 100%;"">" & vbCrLf & "                                                    <td style=""text-align:center"" >" & vbCrLf & "                                                        "))
            historyButton = Me.__BuildControl__control25()
            parser.AddParsedSubObject(historyButton)
            serialLiteral = Me.__BuildControl__control26()
            parser.AddParsedSubObject(serialLiteral)
            serialHidden = Me.__BuildControl__control27()
            parser.AddParsedSubObject(serialHidden)
            slNoLiteral = Me.__BuildControl__control28()
            parser.AddParsedSubObject(slNoLiteral)
            slNoHidden = Me.__BuildControl__control29()
            parser.AddParsedSubObject(slNoHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    </td>" & vbCrLf & "                                                    <td style=""text-align: center;"">" & vbCrLf & "                                                        "))
            hrHodNameLabel = Me.__BuildControl__control30()
            parser.AddParsedSubObject(hrHodNameLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
            hrHodNameHidden = Me.__BuildControl__control31()
            parser.AddParsedSubObject(hrHodNameHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
            hrHodCodeHidden = Me.__BuildControl__control32()
            parser.AddParsedSubObject(hrHodCodeHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    </td>" & vbCrLf & "                                                    <td style=""text-align: left; "">" & vbCrLf & "                                                        "))
            deptNameLabel = Me.__BuildControl__control33()
            parser.AddParsedSubObject(deptNameLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
            deptNameHidden = Me.__BuildControl__control34()
            parser.AddParsedSubObject(deptNameHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
            deptCodeHidden = Me.__BuildControl__control35()
            parser.AddParsedSubObject(deptCodeHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    </td>" & vbCrLf & "                                                    "))
            empCell = Me.__BuildControl__control36()
            parser.AddParsedSubObject(empCell)
            itemNameLiteral = Me.__BuildControl__control40()
            parser.AddParsedSubObject(itemNameLiteral)
            itemNameHidden = Me.__BuildControl__control41()
            parser.AddParsedSubObject(itemNameHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
            itemCodeHidden = Me.__BuildControl__control42()
            parser.AddParsedSubObject(itemCodeHidden)
            qtyLiteral = Me.__BuildControl__control43()
            parser.AddParsedSubObject(qtyLiteral)
            qtyHidden = Me.__BuildControl__control44()
            parser.AddParsedSubObject(qtyHidden)
            issuedQtyLiteral = Me.__BuildControl__control45()
            parser.AddParsedSubObject(issuedQtyLiteral)
            issuedQtyHidden = Me.__BuildControl__control46()
            parser.AddParsedSubObject(issuedQtyHidden)
            balanceQtyLiteral = Me.__BuildControl__control47()
            parser.AddParsedSubObject(balanceQtyLiteral)
            balanceQtyHidden = Me.__BuildControl__control48()
            parser.AddParsedSubObject(balanceQtyHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    </td>" & vbCrLf & "                                                    <td style=""text-align: center"">" & vbCrLf & "                                                        "))
            issuedInput = Me.__BuildControl__control49()
            parser.AddParsedSubObject(issuedInput)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    </td>" & vbCrLf & "                                                </tr>" & vbCrLf & "                                            "))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control50(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                </tbody> " & vbCrLf & "                                            </table>" & vbCrLf & "                                            "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlrptItemSelection() As Repeater
            Dim itemRepeater As New Repeater()
            rptItemSelection = itemRepeater
            itemRepeater.TemplateControl = Me
            itemRepeater.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control23))
            itemRepeater.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control24))
            itemRepeater.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control50))
            itemRepeater.ID = "rptItemSelection"
            Return itemRepeater
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control22(ByVal __ctrl As Control)
            Dim modeHidden As HtmlInputHidden
            Dim itemRepeater As Repeater
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    <div id=""divItemSelection"" style=""height: 100%; width: 100%; border: none;""> " & vbCrLf & "                                        "))
            modeHidden = Me.__BuildControlhdnMode()
            parser.AddParsedSubObject(modeHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            itemRepeater = Me.__BuildControlrptItemSelection()
            parser.AddParsedSubObject(itemRepeater)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        " & vbCrLf & "                                    </div>" & vbCrLf & "                                "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlupdPanel1() As UpdatePanel
            Dim panel As New UpdatePanel()
            updPanel1 = panel
            panel.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control22))
            panel.ID = "updPanel1"
            panel.UpdateMode = UpdatePanelUpdateMode.Conditional
            If TypeOf CObj(panel) Is IAttributeAccessor Then CType(CObj(panel), IAttributeAccessor).SetAttribute("style", "width: 100%; height: 99%;")
            Return panel
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControldivRepeater() As HtmlGenericControl
            Dim div As New HtmlGenericControl("div")
            divRepeater = div
            div.TemplateControl = Me
            div.ID = "divRepeater"
            CType(div, IAttributeAccessor).SetAttribute("class", "LGBorder LGShadow")
            CType(div, IAttributeAccessor).SetAttribute("style", "width: 100%;margin-top:1px ;box-sizing: border-box;")
            Dim panel As UpdatePanel
            Dim parser As IParserAccessor = div
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            panel = Me.__BuildControlupdPanel1()
            parser.AddParsedSubObject(panel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Return div
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLBLmsg() As Label
            Dim msgLabel As New Label()
            LBLmsg = msgLabel
            msgLabel.TemplateControl = Me
            msgLabel.ApplyStyleSheetSkin(Me)
            msgLabel.ID = "LBLmsg"
            msgLabel.Visible = False
            msgLabel.ForeColor = System.Drawing.Color.Green
            Dim font As FontInfo = msgLabel.Font
            Dim pointSize As New Unit(12.0R, UnitType.Point)
            Dim fontSize As New FontUnit(pointSize)
            font.Size = fontSize
            msgLabel.Text = ""
            Return msgLabel
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control8(ByVal __ctrl As Control)
            Dim firstRow, secondRow As HtmlTableRow
            Dim div As HtmlGenericControl
            Dim msgLabel As Label
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(20181, 441, True))
            firstRow = Me.__BuildControlDataEntryRow_1()
            parser.AddParsedSubObject(firstRow)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                                    "))
            secondRow = Me.__BuildControlDataEntryRow_2()
            parser.AddParsedSubObject(secondRow)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                                </table>" & vbCrLf & "                            </div>" & vbCrLf & "                        </div>" & vbCrLf & "                        "))
            div = Me.__BuildControldivRepeater()
            parser.AddParsedSubObject(div)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                        "))
            msgLabel = Me.__BuildControlLBLmsg()
            parser.AddParsedSubObject(msgLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control52() As AsyncPostBackTrigger
            Dim trigger As New AsyncPostBackTrigger()
            trigger.ControlID = "cmdSave"
            trigger.EventName = "Click"
            Return trigger
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control53() As AsyncPostBackTrigger
            Dim trigger As New AsyncPostBackTrigger()
            trigger.ControlID = "cmdCancel"
            trigger.EventName = "Click"
            Return trigger
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control54() As AsyncPostBackTrigger
            Dim trigger As New AsyncPostBackTrigger()
            trigger.ControlID = "btnSearch"
            trigger.EventName = "Click"
            Return trigger
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control55() As AsyncPostBackTrigger
            Dim trigger As New AsyncPostBackTrigger()
            trigger.ControlID = "btnClear"
            trigger.EventName = "Click"
            Return trigger
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control51(ByVal __ctrl As UpdatePanelTriggerCollection)
            Dim saveTrigger As AsyncPostBackTrigger = Me.__BuildControl__control52()
            __ctrl.Add(saveTrigger)
            Dim cancelTrigger As AsyncPostBackTrigger = Me.__BuildControl__control53()
            __ctrl.Add(cancelTrigger)
            Dim searchTrigger As AsyncPostBackTrigger = Me.__BuildControl__control54()
            __ctrl.Add(searchTrigger)
            Dim clearTrigger As AsyncPostBackTrigger = Me.__BuildControl__control55()
            __ctrl.Add(clearTrigger)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlUpdatePanel1() As UpdatePanel
            Dim panel As New UpdatePanel()
            UpdatePanel1 = panel
            panel.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control8))
            panel.ID = "UpdatePanel1"
            If TypeOf CObj(panel) Is IAttributeAccessor Then CType(CObj(panel), IAttributeAccessor).SetAttribute("style", "width:100%")
            Me.__BuildControl__control51(panel.Triggers)
            Return panel
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlcmdSave() As Button
            Dim saveButton As New Button()
            cmdSave = saveButton
            saveButton.ApplyStyleSheetSkin(Me)
            saveButton.ID = "cmdSave"
            CType(saveButton, IAttributeAccessor).SetAttribute("Style", "width: 100px; cursor: pointer;")
            saveButton.Text = "Save [Alt+S]"
            saveButton.TabIndex = 8
            saveButton.CssClass = "NewButton"
            Return saveButton
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlcmdCancel() As Button
            Dim cancelButton As New Button()
            cmdCancel = cancelButton
            cancelButton.ApplyStyleSheetSkin(Me)
            cancelButton.ID = "cmdCancel"
            CType(cancelButton, IAttributeAccessor).SetAttribute("Style", "width: 100px; cursor: pointer;")
            cancelButton.TabIndex = 9
            cancelButton.Text = "Cancel[Alt+L]"
            cancelButton.CssClass = "NewButton"
            cancelButton.UseSubmitBehavior = False
            Return cancelButton
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlcmdClose() As Button
            Dim closeButton As New Button()
            cmdClose = closeButton
            closeButton.ApplyStyleSheetSkin(Me)
            closeButton.ID = "cmdClose"
            CType(closeButton, IAttributeAccessor).SetAttribute("Style", "width: 100px; cursor: pointer;")
            closeButton.Text = "Close [Alt+O]"
            closeButton.TabIndex = 10
            closeButton.CssClass = "NewButton"
            closeButton.UseSubmitBehavior = False
            Return closeButton
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControldivFooterTools() As HtmlGenericControl
            Dim div As New HtmlGenericControl("div")
            divFooterTools = div
            div.ID = "divFooterTools"
            CType(div, IAttributeAccessor).SetAttribute("class", "LGShadow LGBorder")
            CType(div, IAttributeAccessor).SetAttribute("style", "position: fixed; bottom: 2px; left: 0px; background-color: #f1f1f1; width: 100%; padding: 10px; overflow: hidden;")
            Dim saveButton, cancelButton, closeButton As Button
            Dim parser As IParserAccessor = div
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            <table width=""100%"" border=""0"" cellspacing=""0"" cellpadding=""2"" style=""height: 100%;"">" & vbCrLf & "                <tr>" & vbCrLf & "                    <td style=""float: right; margin-right: 2%;"">" & vbCrLf & "                        "))
            saveButton = Me.__BuildControlcmdSave()
            parser.AddParsedSubObject(saveButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            cancelButton = Me.__BuildControlcmdCancel()
            parser.AddParsedSubObject(cancelButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            closeButton = Me.__BuildControlcmdClose()
            parser.AddParsedSubObject(closeButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "            </table>" & vbCrLf & "        "))
            Return div
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlform1() As HtmlForm
            Dim form As New HtmlForm()
            form1 = form
            form.ID = "form1"
            Dim manager As ScriptManager
            Dim progress As UpdateProgress
            Dim panel As UpdatePanel
            Dim footer As HtmlGenericControl
            Dim parser As IParserAccessor = form
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
            manager = Me.__BuildControlScriptManger1()
            parser.AddParsedSubObject(manager)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(20622, 622, True))
            progress = Me.__BuildControldivLoadMessage()
            parser.AddParsedSubObject(progress)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
            panel = Me.__BuildControlUpdatePanel1()
            parser.AddParsedSubObject(panel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        </div>" & vbCrLf & "        " & vbCrLf & vbCrLf & "        "))
            footer = Me.__BuildControldivFooterTools()
            parser.AddParsedSubObject(footer)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Return form
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As laundry_unifromissue_aspx)
            Me.InitializeCulture()
            Dim head As HtmlHead
            Dim form As HtmlForm
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.0 Transitional//EN"" ""http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd"">" & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbCrLf))
            head = Me.__BuildControl__control2()
            parser.AddParsedSubObject(head)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<body>" & vbCrLf & "    "))
            form = Me.__BuildControlform1()
            parser.AddParsedSubObject(form)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(__stringResource, 0)
            Me.__BuildControlTree(Me)
            Me.AddWrappedFileDependencies(__fileDependencies)
            Me.Request.ValidateInput()
        End Sub

        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return 2029688530
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
