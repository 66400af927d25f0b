' Builds the part of the money-transfer page used to manage a recipient's bank details and to
' confirm a recipient's bank. Each builder creates one control, column or style, stores it in the
' page's field of the same name, applies the theme skin and settings, and returns it. A parent
' builder then attaches it through IParserAccessor.AddParsedSubObject, so the order of those calls
' fixes the rendered order. The manage-bank div mixes static markup with input boxes, Register and
' Cancel buttons, a paged grid of banks with a Modify button per row, a hidden field and a Back
' button. A separate table holds an auto-posting recipient list, a hidden div holds a grid of
' recipient banks with a Select button per row, and disabled boxes show a chosen bank's details;
' during data binding each row button copies its row's Id into CommandArgument.
Imports Microsoft.VisualBasic
Imports System.Web
Imports System.IO
Imports System.IO.StringWriter
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls


Namespace ASP
Partial Public Class moneynettransfer_aspx
    Inherits Global.MoneyNetTransfer

    ''' <summary>
    ''' Builds the multi-line branch address box and assigns it to uxbankbranchAddress before any
    ''' property is set, so page code reaches this exact instance through the field once the tree is
    ''' built.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControluxbankbranchAddress() As TextBox
        Dim ctrl As New TextBox()
        uxbankbranchAddress = ctrl
        ' The stylesheet skin is applied first, so the CssClass, width and other values set below
        ' override whatever the skin supplies.
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.CssClass = "form-control"
        ctrl.ID = "uxbankbranchAddress"
        ctrl.TextMode = TextBoxMode.MultiLine
        ' "Length" goes through IAttributeAccessor and is written onto the rendered element as-is;
        ' it is not the TextBox MaxLength property.
        CType(ctrl, IAttributeAccessor).SetAttribute("Length", "100")
        ctrl.Width = New Unit(300.0R, UnitType.Pixel)
        ctrl.Enabled = True
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the single-line branch city box; it follows the same pattern as the address box but
    ''' carries a Length attribute of 500 instead of 100.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControluxbankbranchCity() As TextBox
        Dim ctrl As New TextBox()
        uxbankbranchCity = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.CssClass = "form-control"
        ctrl.ID = "uxbankbranchCity"
        CType(ctrl, IAttributeAccessor).SetAttribute("Length", "500")
        ctrl.Width = New Unit(300.0R, UnitType.Pixel)
        ctrl.Enabled = True
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the Register button; CausesValidation keeps its default of True, so any validators in
    ''' its group run before its click is handled.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControluxBankRegister() As Button
        Dim ctrl As New Button()
        uxBankRegister = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxBankRegister"
        ctrl.CssClass = "btn btn-default"
        ctrl.Text = "Register"
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the Cancel button that sits next to Register in the manage-bank form.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControluxbankCancel() As Button
        Dim ctrl As New Button()
        uxbankCancel = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxbankCancel"
        ctrl.CssClass = "btn btn-default"
        ' With validation off, Cancel still posts back when required fields are empty or invalid.
        ctrl.CausesValidation = False
        ctrl.Text = "Cancel"
        Return ctrl
    End Function

    ''' <summary>
    ''' Header style for the Recipient Name column: the selnora-th class with right alignment. Item
    ''' cells are left-aligned by the next method.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control100(ByVal style As TableItemStyle)
        style.CssClass = "selnora-th"
        style.HorizontalAlign = HorizontalAlign.Right
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control101(ByVal style As TableItemStyle)
        style.HorizontalAlign = HorizontalAlign.Left
    End Sub

    ''' <summary>
    ''' Bound column that shows each row's RecName value under the heading "Recipient Name".
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control99() As BoundField
        Dim field As New BoundField()
        field.HeaderText = "Recipient Name"
        field.DataField = "RecName"
        __BuildControl__control100(field.HeaderStyle)
        __BuildControl__control101(field.ItemStyle)
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control103(ByVal style As TableItemStyle)
        style.CssClass = "selnora-th"
        style.HorizontalAlign = HorizontalAlign.Right
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control104(ByVal style As TableItemStyle)
        style.HorizontalAlign = HorizontalAlign.Left
    End Sub

    ''' <summary>
    ''' Bound column for BankName in the manage grid, styled like the name column.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control102() As BoundField
        Dim field As New BoundField()
        field.HeaderText = "Recipient Bank Name"
        field.DataField = "BankName"
        __BuildControl__control103(field.HeaderStyle)
        __BuildControl__control104(field.ItemStyle)
        Return field
    End Function

    ''' <summary>
    ''' Creates one Modify button per grid row; the template builder calls this once for every row
    ''' the grid instantiates.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control107() As Button
        Dim ctrl As New Button()
        ' TemplateControl is set to the page so the DataBinding handler, which is a page method,
        ' runs against this page.
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ' Every row gets the ID uxModify; the GridViewRow is a naming container, so the rendered
        ' client IDs stay unique per row.
        ctrl.ID = "uxModify"
        ctrl.Text = "Modify"
        ctrl.CssClass = "btn btn-default"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control107
        Return ctrl
    End Function

    ''' <summary>
    ''' Runs when the Modify button in a row is data-bound and copies that row's Id into the button,
    ''' so a later row command can tell which record was clicked.
    ''' </summary>
    Public Sub __DataBinding__control107(ByVal sender As Object, ByVal e As EventArgs)
        Dim Container As IDataItemContainer
        Dim target As Button = CType(sender, Button)
        Container = CType(target.BindingContainer, IDataItemContainer)
        ' Me.Eval reads "Id" from the data item currently being bound, which is this row's item.
        ' For example, a row whose Id is 42 gets CommandArgument "42".
        target.CommandArgument = Convert.ToString(Me.Eval("Id"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Fills one template instance: whitespace literals around the Modify button keep the markup
    ''' layout, and the button becomes a child of the row cell.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control106(ByVal container As Control)
        Dim modifyButton As Button
        Dim parser As IParserAccessor = container
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
        modifyButton = __BuildControl__control107()
        parser.AddParsedSubObject(modifyButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control108(ByVal style As TableItemStyle)
        style.CssClass = "selnora-th"
        style.HorizontalAlign = HorizontalAlign.Left
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control109(ByVal style As TableItemStyle)
        style.HorizontalAlign = HorizontalAlign.Center
    End Sub

    ''' <summary>
    ''' Template column that holds the Modify button, with a left-aligned header and centered items.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control105() As TemplateField
        Dim field As New TemplateField()
        ' The extract-values delegate is Nothing, so no two-way bound values are read back out of
        ' this template.
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control106), Nothing)
        __BuildControl__control108(field.HeaderStyle)
        __BuildControl__control109(field.ItemStyle)
        Return field
    End Function

    ''' <summary>
    ''' Adds the columns in display order: recipient name, bank name, then the Modify column.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control98(ByVal columns As DataControlFieldCollection)
        Dim nameField As BoundField = __BuildControl__control99()
        columns.Add(nameField)
        Dim bankField As BoundField = __BuildControl__control102()
        columns.Add(bankField)
        Dim modifyField As TemplateField = __BuildControl__control105()
        columns.Add(modifyField)
    End Sub

    ''' <summary>
    ''' Builds the grid of existing banks shown inside the manage-bank div.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControluxModifyBank() As GridView
        Dim ctrl As New GridView()
        uxModifyBank = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxModifyBank"
        ctrl.Width = New Unit(100.0R, UnitType.Percentage)
        ' Automatic columns are off, so only the three declared columns render, even if the bound
        ' data has more fields.
        ctrl.AutoGenerateColumns = False
        ' With paging on and three rows per page, seven records split into pages of 3, 3 and 1.
        ' Without a data source control, the page moves between pages only by handling
        ' PageIndexChanging and rebinding.
        ctrl.PageSize = 3
        Dim keys(0) As String
        keys(0) = "Id"
        ' Naming "Id" as the data key lets server code read DataKeys(rowIndex).Value for a row
        ' without showing the id in a column.
        ctrl.DataKeyNames = keys
        ctrl.AllowPaging = True
        ctrl.CssClass = "grid"
        __BuildControl__control98(ctrl.Columns)
        Return ctrl
    End Function

    ''' <summary>
    ''' Hidden field that starts empty; its value travels with the form on every postback.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControluxmodifyBankId() As HiddenField
        Dim ctrl As New HiddenField()
        uxmodifyBankId = ctrl
        ctrl.ID = "uxmodifyBankId"
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the Back to Options button. Validation is off, so leaving the form never needs valid
    ''' input.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControluxbackMain2() As Button
        Dim ctrl As New Button()
        uxbackMain2 = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxbackMain2"
        ctrl.CssClass = "btn btn-default"
        ctrl.CausesValidation = False
        ctrl.Text = "Back to Options"
        ctrl.Visible = True
        Return ctrl
    End Function

    ''' <summary>
    ''' Assembles the whole manage-recipient-bank panel. The children are added strictly in markup
    ''' order, alternating static markup blocks with the controls built by the field builders.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControluxManageReceipientBankdIV() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("div")
        uxManageReceipientBankdIV = ctrl
        ctrl.ID = "uxManageReceipientBankdIV"
        ' The div starts invisible and is not rendered until page code sets Visible to True; its
        ' child controls are still created and keep their state.
        ctrl.Visible = False
        Dim recipientList As DropDownList
        Dim accountNo As TextBox
        Dim accountName As TextBox
        Dim branchAddress As TextBox
        Dim branchCity As TextBox
        Dim registerButton As Button
        Dim cancelButton As Button
        Dim modifyGrid As GridView
        Dim modifyBankId As HiddenField
        Dim backButton As Button
        Dim countryList As DropDownList
        Dim bankName As TextBox
        Dim bankCity As TextBox
        Dim bankAddress As TextBox
        Dim branchCode As TextBox
        Dim branchName As TextBox
        Dim swiftCode As TextBox
        Dim iban As TextBox
        Dim parser As IParserAccessor = ctrl
        ' Inserts a block of static markup stored in the page's resource data, identified by
        ' offset and length. These blocks carry the table rows and labels between the inputs.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(34847, 584, True))
        ' The recipient list comes first, followed by country, bank, branch, SWIFT, IBAN and
        ' account inputs. Moving any of these pairs would misplace the field relative to its label
        ' markup.
        recipientList = __BuildControluxbankrecipient()
        parser.AddParsedSubObject(recipientList)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(35431, 440, True))
        countryList = __BuildControluxbankCountry()
        parser.AddParsedSubObject(countryList)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(35871, 371, True))
        bankName = __BuildControluxbankbankName()
        parser.AddParsedSubObject(bankName)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(36242, 325, True))
        bankCity = __BuildControluxbankCity()
        parser.AddParsedSubObject(bankCity)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(36567, 260, True))
        bankAddress = __BuildControluxBankAddress()
        parser.AddParsedSubObject(bankAddress)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(36827, 444, True))
        branchCode = __BuildControluxBankBranchCode()
        parser.AddParsedSubObject(branchCode)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(37271, 373, True))
        branchName = __BuildControluxBankBranchName()
        parser.AddParsedSubObject(branchName)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(37644, 443, True))
        swiftCode = __BuildControluxBankSwiftCode()
        parser.AddParsedSubObject(swiftCode)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(38087, 366, True))
        iban = __BuildControluxBankIBAN()
        parser.AddParsedSubObject(iban)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(38453, 447, True))
        accountNo = __BuildControluxBankAccNo()
        parser.AddParsedSubObject(accountNo)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(38900, 374, True))
        accountName = __BuildControluxBankAccName()
        parser.AddParsedSubObject(accountName)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(39274, 338, True))
        branchAddress = __BuildControluxbankbranchAddress()
        parser.AddParsedSubObject(branchAddress)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(39612, 265, True))
        branchCity = __BuildControluxbankbranchCity()
        parser.AddParsedSubObject(branchCity)
        ' Closes the last input row and opens a right-aligned row spanning four columns that holds
        ' the Register and Cancel buttons.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                            </tr>" & vbCrLf & vbCrLf & "                            <tr class=""bg2"">" & vbCrLf & "                                <td colspan=""4"" style=""text-align: right;"">" & vbCrLf & "                                    "))
        registerButton = __BuildControluxBankRegister()
        parser.AddParsedSubObject(registerButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        cancelButton = __BuildControluxbankCancel()
        parser.AddParsedSubObject(cancelButton)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(39877, 258, True))
        ' The grid of banks is placed after the form buttons, so it renders below the entry form
        ' within the same panel.
        modifyGrid = __BuildControluxModifyBank()
        parser.AddParsedSubObject(modifyGrid)
        ' Closes an inner div; the hidden field and the Back button come after it, outside that
        ' inner block but still inside this panel.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                </div>" & vbCrLf & "                    "))
        modifyBankId = __BuildControluxmodifyBankId()
        parser.AddParsedSubObject(modifyBankId)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        backButton = __BuildControluxbackMain2()
        parser.AddParsedSubObject(backButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        Return ctrl
    End Function

    ''' <summary>
    ''' Label cell for the recipient selector, bold and 150 px wide, with a red asterisk marking the
    ''' field as required.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control113() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "bold")
        CType(cell, IAttributeAccessor).SetAttribute("style", "text-align: left; width: 150px")
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(New LiteralControl("Select Recipient:" & vbCrLf & "                                     <span style=""color: #ff0000"">*</span>" & vbCrLf & "                                "))
        Return cell
    End Function

    ''' <summary>
    ''' Placeholder item with text "Select" and no value. ListItem.Value falls back to Text, so
    ''' choosing it posts "Select" as the selected value.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control116() As ListItem
        Dim item As New ListItem()
        item.Text = "Select"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control115(ByVal items As ListItemCollection)
        Dim item As ListItem = __BuildControl__control116()
        items.Add(item)
    End Sub

    ''' <summary>
    ''' Builds the recipient drop-down used to pick whose bank to confirm.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControluxConfBankRec() As DropDownList
        Dim ctrl As New DropDownList()
        uxConfBankRec = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxConfBankRec"
        ctrl.Enabled = True
        ctrl.CssClass = "form-control"
        ' AutoPostBack makes each change of selection submit the form at once, so the server can
        ' react to the chosen recipient.
        ctrl.AutoPostBack = True
        ' AppendDataBoundItems keeps the "Select" placeholder at index 0 when data is bound.
        ' Binding again without clearing the items appends the bound entries a second time.
        ctrl.AppendDataBoundItems = True
        ctrl.Width = New Unit(300.0R, UnitType.Pixel)
        __BuildControl__control115(ctrl.Items)
        Return ctrl
    End Function

    ''' <summary>
    ''' Cell that holds the recipient drop-down, fixed at 300 px and left-aligned.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control114() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("style", "text-align: left; width: 300px")
        Dim recipientList As DropDownList
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        recipientList = __BuildControluxConfBankRec()
        parser.AddParsedSubObject(recipientList)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        Return cell
    End Function

    ''' <summary>
    ''' Third cell, which contains only whitespace and pads the row out to four columns.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control117() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                                "))
        Return cell
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control118() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        Return cell
    End Function

    ''' <summary>
    ''' Adds the four cells in order: label, selector, whitespace cell and empty cell.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control112(ByVal cells As HtmlTableCellCollection)
        Dim labelCell As HtmlTableCell = __BuildControl__control113()
        cells.Add(labelCell)
        Dim listCell As HtmlTableCell = __BuildControl__control114()
        cells.Add(listCell)
        Dim spacerCell As HtmlTableCell = __BuildControl__control117()
        cells.Add(spacerCell)
        Dim emptyCell As HtmlTableCell = __BuildControl__control118()
        cells.Add(emptyCell)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control111() As HtmlTableRow
        Dim row As New HtmlTableRow()
        __BuildControl__control112(row.Cells)
        Return row
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control110(ByVal rows As HtmlTableRowCollection)
        Dim row As HtmlTableRow = __BuildControl__control111()
        rows.Add(row)
    End Sub

    ''' <summary>
    ''' Builds a single-row bordered table, 100% wide with no padding or spacing, that holds the
    ''' recipient selector.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControluxrecdetails() As HtmlTable
        Dim ctrl As New HtmlTable()
        uxrecdetails = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "customer-details")
        ctrl.Border = 1
        ctrl.CellPadding = 0
        ctrl.CellSpacing = 0
        ctrl.Width = "100%"
        ctrl.ID = "uxrecdetails"
        __BuildControl__control110(ctrl.Rows)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control121(ByVal style As TableItemStyle)
        style.CssClass = "selnora-th"
        style.HorizontalAlign = HorizontalAlign.Right
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control122(ByVal style As TableItemStyle)
        style.HorizontalAlign = HorizontalAlign.Left
    End Sub

    ''' <summary>
    ''' BankName column for the confirmation grid, with the same header and item styling as the
    ''' manage grid.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control120() As BoundField
        Dim field As New BoundField()
        field.HeaderText = "Recipient Bank Name"
        field.DataField = "BankName"
        __BuildControl__control121(field.HeaderStyle)
        __BuildControl__control122(field.ItemStyle)
        Return field
    End Function

    ''' <summary>
    ''' Select button placed in each confirmation-grid row; it is wired to the page the same way as
    ''' the Modify button.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control125() As Button
        Dim ctrl As New Button()
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxConfirmRec"
        ctrl.Text = "Select"
        ctrl.CssClass = "btn btn-default"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control125
        Return ctrl
    End Function

    ''' <summary>
    ''' Copies the bound row's Id into the Select button's CommandArgument, the same way as the
    ''' Modify handler, so a select command carries the record key.
    ''' </summary>
    Public Sub __DataBinding__control125(ByVal sender As Object, ByVal e As EventArgs)
        Dim Container As IDataItemContainer
        Dim target As Button = CType(sender, Button)
        Container = CType(target.BindingContainer, IDataItemContainer)
        target.CommandArgument = Convert.ToString(Me.Eval("Id"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Template body for each confirmation row, adding whitespace literals and one Select button.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control124(ByVal container As Control)
        Dim selectButton As Button
        Dim parser As IParserAccessor = container
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
        selectButton = __BuildControl__control125()
        parser.AddParsedSubObject(selectButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control126(ByVal style As TableItemStyle)
        style.CssClass = "selnora-th"
        style.HorizontalAlign = HorizontalAlign.Left
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control127(ByVal style As TableItemStyle)
        style.HorizontalAlign = HorizontalAlign.Center
    End Sub

    ''' <summary>
    ''' Template column that hosts the Select button, with centered items.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control123() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control124), Nothing)
        __BuildControl__control126(field.HeaderStyle)
        __BuildControl__control127(field.ItemStyle)
        Return field
    End Function

    ''' <summary>
    ''' The confirmation grid has only two columns, bank name and Select, with no recipient name
    ''' column.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control119(ByVal columns As DataControlFieldCollection)
        Dim bankField As BoundField = __BuildControl__control120()
        columns.Add(bankField)
        Dim selectField As TemplateField = __BuildControl__control123()
        columns.Add(selectField)
    End Sub

    ''' <summary>
    ''' Builds the confirmation grid. It pages five rows at a time, keys rows by "Id" and, unlike
    ''' the manage grid, sets no CssClass.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControluxConfirmRecipientBankGrid() As GridView
        Dim ctrl As New GridView()
        uxConfirmRecipientBankGrid = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxConfirmRecipientBankGrid"
        ctrl.Width = New Unit(100.0R, UnitType.Percentage)
        ctrl.AutoGenerateColumns = False
        ctrl.PageSize = 5
        Dim keys(0) As String
        keys(0) = "Id"
        ctrl.DataKeyNames = keys
        ctrl.AllowPaging = True
        __BuildControl__control119(ctrl.Columns)
        Return ctrl
    End Function

    ''' <summary>
    ''' Hidden wrapper div around the confirmation grid. Page code must set Visible to True before
    ''' the grid renders.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControluxConfirmRecipientBankList() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("div")
        uxConfirmRecipientBankList = ctrl
        ctrl.ID = "uxConfirmRecipientBankList"
        ctrl.Visible = False
        Dim bankGrid As GridView
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
        bankGrid = __BuildControluxConfirmRecipientBankGrid()
        parser.AddParsedSubObject(bankGrid)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control129() As ListItem
        Dim item As New ListItem()
        item.Text = "Select"
        Return item
    End Function

    ''' <summary>
    ''' Seeds the country list with the single "Select" placeholder.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control128(ByVal items As ListItemCollection)
        Dim item As ListItem = __BuildControl__control129()
        items.Add(item)
    End Sub

    ''' <summary>
    ''' Builds the country list for the confirmation view, created disabled and without
    ''' AutoPostBack, so it only displays a value.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControluxconfrecbankCountry() As DropDownList
        Dim ctrl As New DropDownList()
        uxconfrecbankCountry = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxconfrecbankCountry"
        ' A disabled select is not submitted by the browser, so on postback this control keeps its
        ' view-state value rather than any value from the client.
        ctrl.Enabled = False
        ctrl.CssClass = "form-control"
        ctrl.AutoPostBack = False
        ' Bound countries are appended after "Select", so the placeholder stays first.
        ctrl.AppendDataBoundItems = True
        ctrl.Width = New Unit(300.0R, UnitType.Pixel)
        __BuildControl__control128(ctrl.Items)
        Return ctrl
    End Function

    ''' <summary>
    ''' Read-only bank name box for the confirmation view. Because it is disabled, it shows data but
    ''' the browser does not post it back.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControluxconfrecbanBankame() As TextBox
        Dim ctrl As New TextBox()
        uxconfrecbanBankame = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.CssClass = "form-control"
        ctrl.ID = "uxconfrecbanBankame"
        CType(ctrl, IAttributeAccessor).SetAttribute("Length", "100")
        ctrl.Width = New Unit(300.0R, UnitType.Pixel)
        ctrl.Enabled = False
        Return ctrl
    End Function

    ''' <summary>
    ''' Read-only bank city box, with the same settings as the bank name box.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControluxconfrecbankCity() As TextBox
        Dim ctrl As New TextBox()
        uxconfrecbankCity = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.CssClass = "form-control"
        ctrl.ID = "uxconfrecbankCity"
        CType(ctrl, IAttributeAccessor).SetAttribute("Length", "100")
        ctrl.Width = New Unit(300.0R, UnitType.Pixel)
        ctrl.Enabled = False
        Return ctrl
    End Function

    ''' <summary>
    ''' Read-only multi-line bank address box, with a Length attribute of 500.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControluxconfrecbankAddress() As TextBox
        Dim ctrl As New TextBox()
        uxconfrecbankAddress = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.CssClass = "form-control"
        ctrl.ID = "uxconfrecbankAddress"
        ctrl.TextMode = TextBoxMode.MultiLine
        CType(ctrl, IAttributeAccessor).SetAttribute("Length", "500")
        ctrl.Width = New Unit(300.0R, UnitType.Pixel)
        ctrl.Enabled = False
        Return ctrl
    End Function

    ''' <summary>
    ''' Read-only branch code box in the confirmation view.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControluxconfrecbankBrachCOde() As TextBox
        Dim ctrl As New TextBox()
        uxconfrecbankBrachCOde = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.CssClass = "form-control"
        ctrl.ID = "uxconfrecbankBrachCOde"
        CType(ctrl, IAttributeAccessor).SetAttribute("Length", "100")
        ctrl.Width = New Unit(300.0R, UnitType.Pixel)
        ctrl.Enabled = False
        Return ctrl
    End Function

    ''' <summary>
    ''' Read-only branch name box, disabled like the other confirmation fields, with a Length
    ''' attribute of 500.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControluxconfrecbankBrachName() As TextBox
        Dim ctrl As New TextBox()
        uxconfrecbankBrachName = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.CssClass = "form-control"
        ctrl.ID = "uxconfrecbankBrachName"
        CType(ctrl, IAttributeAccessor).SetAttribute("Length", "500")
        ctrl.Width = New Unit(300.0R, UnitType.Pixel)
        ctrl.Enabled = False
        Return ctrl
    End Function
End Class
End Namespace
