Imports System.Globalization
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP

    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Partial Public Class moneynettransfer_aspx
        Inherits Global.MoneyNetTransfer

        ''' <summary>
        ''' Shared by every instance of the page in the application domain. The first constructor
        ''' run fills the two fields below and then sets this flag, so later instances skip that
        ''' block and reuse the same resource and dependency objects.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Holds the page's string resource, read once in the constructor. The resource-based
        ''' literal controls in the payment panels take their markup from it, so it must be loaded
        ''' before any control tree is built.
        ''' </summary>
        Private Shared __stringResource As Object
        ''' <summary>
        ''' Wrapped list of the ten source files this page depends on, built once in the
        ''' constructor.
        ''' </summary>
        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            ' Set on every construction, before the one-time block, so each instance carries its
            ' own path whether or not shared initialization has already run.
            Me.AppRelativeVirtualPath = "~/MoneyNetTransfer.aspx"
            If Not __initialized Then
                __stringResource = Me.ReadStringResource()
                ' In VB the array bound is the upper index, so New String(9) gives ten slots, 0
                ' through 9, one for each of the ten paths assigned below. Adding a path means
                ' raising the bound as well.
                Dim dependencies As String() = New String(9) {}
                dependencies(0) = "~/MoneyNetTransfer.aspx.vb"
                dependencies(1) = "~/UserControls/VerticalMenu.ascx"
                dependencies(2) = "~/HelpDesk.master"
                dependencies(3) = "~/UserControls/HorizontalMenu.ascx"
                dependencies(4) = "~/UserControls/HorizontalMenu.ascx.vb"
                dependencies(5) = "~/UserControls/VerticalMenu.ascx.vb"
                dependencies(6) = "~/MoneyNetTransfer.aspx"
                dependencies(7) = "~/UserControls/PELRAVIADatePicker.ascx.vb"
                dependencies(8) = "~/UserControls/PelraviaDatePicker.ascx"
                dependencies(9) = "~/HelpDesk.master.vb"
                ' Wrapping turns the plain path list into the form the page framework keeps for
                ' dependency checks. A change to any listed file invalidates this page.
                __fileDependencies = GetWrappedFileDependencies(dependencies)
                ' Set last, after both shared fields are filled, so an instance that finds True
                ' also finds them populated.
                __initialized = True
            End If
            ' Runs for every instance, outside the one-time block. ScriptTimeout is measured in
            ' seconds and applies to the current request.
            Server.ScriptTimeout = 30000000
        End Sub

        ''' <summary>
        ''' Returning False turns off automatic wiring of Page_ named methods such as Page_Load.
        ''' Every event handler for this page has to be attached explicitly, as the AddHandler calls
        ''' in the grid and row builders do.
        ''' </summary>
        Protected Overrides ReadOnly Property SupportAutoEvents As Boolean
            Get
                Return False
            End Get
        End Property

        ''' <summary>
        ''' The seven option radios built by this and the next six methods share GroupName "A", so
        ''' the browser keeps only one of them checked. AutoPostBack submits the form as soon as the
        ''' choice changes. Each builder assigns the page field before configuring the control, so
        ''' the field and the tree hold the same instance.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControluxManageReceipient() As RadioButton
            Dim ctrl As RadioButton = New RadioButton()
            uxManageReceipient = ctrl
            ' Applies the page's style-sheet theme skin, if there is one, before the explicit
            ' settings. Properties set after this call override values from the skin.
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "uxManageReceipient"
            ctrl.Text = "Add Receipient/Beneficiary"
            ' Set through IAttributeAccessor, so "class" goes out as a plain attribute in the
            ' rendered markup rather than through CssClass.
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "radio")
            ctrl.GroupName = "A"
            ctrl.AutoPostBack = True
            Return ctrl
        End Function

        ''' <summary>
        ''' Starts hidden. A control with Visible False renders nothing, so its row in uxMain shows
        ''' only the empty wrapper divs until server code sets Visible to True.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControluxConfirmReceipient() As RadioButton
            Dim ctrl As RadioButton = New RadioButton()
            uxConfirmReceipient = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "uxConfirmReceipient"
            ctrl.Text = "Confirm Receipient/Beneficiary"
            ctrl.Visible = False
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "radio")
            ctrl.GroupName = "A"
            ctrl.AutoPostBack = True
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControluxManageReceipientBank() As RadioButton
            Dim ctrl As RadioButton = New RadioButton()
            uxManageReceipientBank = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "uxManageReceipientBank"
            ctrl.Text = "Add Receipient/Beneficiary Bank"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "radio")
            ctrl.GroupName = "A"
            ctrl.AutoPostBack = True
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControluxConfirmReceipientBank() As RadioButton
            Dim ctrl As RadioButton = New RadioButton()
            uxConfirmReceipientBank = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "uxConfirmReceipientBank"
            ctrl.Text = "Confirm Receipient/Beneficiary Bank"
            ctrl.Visible = True
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "radio")
            ctrl.GroupName = "A"
            ctrl.AutoPostBack = True
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControluxMakePayment() As RadioButton
            Dim ctrl As RadioButton = New RadioButton()
            uxMakePayment = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "uxMakePayment"
            ctrl.Text = "Wire Transfer"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "radio")
            ctrl.GroupName = "A"
            ctrl.AutoPostBack = True
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControluxDeleteReceipient() As RadioButton
            Dim ctrl As RadioButton = New RadioButton()
            uxDeleteReceipient = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "uxDeleteReceipient"
            ctrl.Text = "Delete Receipient/Beneficiary"
            ctrl.Visible = True
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "radio")
            ctrl.GroupName = "A"
            ctrl.AutoPostBack = True
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControluxDeleteReceipientBank() As RadioButton
            Dim ctrl As RadioButton = New RadioButton()
            uxDeleteReceipientBank = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "uxDeleteReceipientBank"
            ctrl.Text = "Delete Receipient/Beneficiary Bank"
            ctrl.Visible = True
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "radio")
            ctrl.GroupName = "A"
            ctrl.AutoPostBack = True
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the option block: a fieldset with its legend, then seven row/col-lg-12 divs, each
        ''' holding one radio. The order is add recipient, confirm recipient, add bank, confirm
        ''' bank, wire transfer, delete recipient, delete bank. AddParsedSubObject appends children
        ''' in call order, which is also render order, so moving a call moves that option on screen.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControluxMain() As HtmlGenericControl
            Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
            uxMain = ctrl
            ctrl.ID = "uxMain"
            Dim manageRadio, confirmRadio, manageBankRadio, confirmBankRadio, paymentRadio, deleteRadio, deleteBankRadio As RadioButton
            ' Going through IParserAccessor adds children the same way markup parsing does, so
            ' literal text and server controls interleave in one Controls collection.
            Dim parser As IParserAccessor = ctrl
            ' The fieldset is closed straight after its legend, so the radio rows that follow sit
            ' after it rather than inside it.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <fieldset>" & vbCrLf &
                "                        <legend>International Wire Transfer</legend>" & vbCrLf &
                "                    </fieldset>" & vbCrLf &
                "                    <div class=""row"">" & vbCrLf &
                "                        <div class=""col-lg-12"">" & vbCrLf &
                "                            "))
            manageRadio = __BuildControluxManageReceipient()
            parser.AddParsedSubObject(manageRadio)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </div>" & vbCrLf &
                "                    </div>" & vbCrLf &
                "                    <div class=""row"">" & vbCrLf &
                "                        <div class=""col-lg-12"">" & vbCrLf &
                "                            "))
            confirmRadio = __BuildControluxConfirmReceipient()
            parser.AddParsedSubObject(confirmRadio)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </div>" & vbCrLf &
                "                    </div>" & vbCrLf &
                "                    <div class=""row"">" & vbCrLf &
                "                        <div class=""col-lg-12"">" & vbCrLf &
                "                            "))
            manageBankRadio = __BuildControluxManageReceipientBank()
            parser.AddParsedSubObject(manageBankRadio)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            " & vbCrLf &
                "                        </div>" & vbCrLf &
                "                    </div>" & vbCrLf &
                "                    <div class=""row"">" & vbCrLf &
                "                        <div class=""col-lg-12"">" & vbCrLf &
                "                            "))
            confirmBankRadio = __BuildControluxConfirmReceipientBank()
            parser.AddParsedSubObject(confirmBankRadio)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            " & vbCrLf &
                "                        </div>" & vbCrLf &
                "                    </div>" & vbCrLf &
                "                    <div class=""row"">" & vbCrLf &
                "                        <div class=""col-lg-12"">" & vbCrLf &
                "                            "))
            paymentRadio = __BuildControluxMakePayment()
            parser.AddParsedSubObject(paymentRadio)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </div>" & vbCrLf &
                "                    </div>" & vbCrLf &
                "                    <div class=""row"">" & vbCrLf &
                "                        <div class=""col-lg-12"">" & vbCrLf &
                "                            "))
            deleteRadio = __BuildControluxDeleteReceipient()
            parser.AddParsedSubObject(deleteRadio)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            " & vbCrLf &
                "                        </div>" & vbCrLf &
                "                    </div>" & vbCrLf &
                "                    <div class=""row"">" & vbCrLf &
                "                        <div class=""col-lg-12"">" & vbCrLf &
                "                            "))
            deleteBankRadio = __BuildControluxDeleteReceipientBank()
            parser.AddParsedSubObject(deleteBankRadio)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            " & vbCrLf &
                "                        </div>" & vbCrLf &
                "                    </div>" & vbCrLf &
                "                "))
            Return ctrl
        End Function

        ''' <summary>
        ''' Hidden from the start. While Visible is False it neither renders nor can be clicked.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlTst() As Button
            Dim ctrl As Button = New Button()
            Tst = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Tst"
            ctrl.CssClass = "btn btn-default"
            ctrl.Text = "Register"
            ctrl.Visible = False
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the per-row selection radio. It has no GroupName, so inside the grid each row's
        ''' radio gets its own name from the row's naming container, and the browser does not make
        ''' the rows exclusive. The onclick script RadioCheck runs on the client ahead of the
        ''' AutoPostBack script. On the server, CheckedChanged then reaches checked_changed for the
        ''' radio whose state changed.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As RadioButton
            Dim ctrl As RadioButton = New RadioButton()
            ' The control is created inside a row template rather than directly in the page tree,
            ' so its template control is set explicitly to this page.
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "uxselectrdo"
            ctrl.AutoPostBack = True
            CType(ctrl, IAttributeAccessor).SetAttribute("AllowSorting", "True")
            CType(ctrl, IAttributeAccessor).SetAttribute("onclick", "RadioCheck(this);")
            AddHandler ctrl.CheckedChanged, AddressOf checked_changed
            Return ctrl
        End Function

        ''' <summary>
        ''' Per-row hidden field that carries the row's AccountId through the round trip. It sits
        ''' next to the selection radio in the same cell.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As HiddenField
            Dim ctrl As HiddenField = New HiddenField()
            ctrl.TemplateControl = Me
            ctrl.ID = "hidgridaccountId"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control6
            Return ctrl
        End Function

        ''' <summary>
        ''' Runs as the grid binds each row. Me.Eval reads "AccountId" from the data item currently
        ''' being bound, which is that row's item. Convert.ToString turns Nothing or DBNull into an
        ''' empty string, so a row without an id gets an empty Value. A source with no AccountId
        ''' property at all makes Eval throw.
        ''' </summary>
        Public Sub __DataBinding__control6(ByVal sender As Object, ByVal e As EventArgs)
            Dim container As IDataItemContainer
            Dim hidden As HiddenField = CType(sender, HiddenField)
            container = CType(hidden.BindingContainer, IDataItemContainer)
            hidden.Value = Convert.ToString(Me.Eval("AccountId"), CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Template body for the select column, called once per data row with that row's cell as
        ''' the container. Both controls share the row's naming container, so
        ''' FindControl("uxselectrdo") and FindControl("hidgridaccountId") on a row find that row's
        ''' pair.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control4(ByVal container As Control)
            Dim selectRadio As RadioButton
            Dim accountIdField As HiddenField
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            selectRadio = __BuildControl__control5()
            parser.AddParsedSubObject(selectRadio)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            accountIdField = __BuildControl__control6()
            parser.AddParsedSubObject(accountIdField)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        End Sub

        ''' <summary>
        ''' Header style for the select column. The same left-aligned "selnora-th" style is repeated
        ''' by the other header style builders.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control7(ByVal style As TableItemStyle)
            style.HorizontalAlign = HorizontalAlign.Left
            style.CssClass = "selnora-th"
        End Sub

        ''' <summary>
        ''' Column 0 of the grid, with no header text. The template builder calls
        ''' __BuildControl__control4 for each row. Passing Nothing as the extract method means this
        ''' template hands no two-way bound values back to the grid.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As TemplateField
            Dim field As TemplateField = New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control4), Nothing)
            __BuildControl__control7(field.HeaderStyle)
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control9(ByVal style As TableItemStyle)
            style.HorizontalAlign = HorizontalAlign.Left
            style.CssClass = "selnora-th"
        End Sub

        ''' <summary>
        ''' Only the account-number column also left-aligns its data cells. The other bound columns
        ''' leave item alignment at the grid default.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control10(ByVal style As TableItemStyle)
            style.HorizontalAlign = HorizontalAlign.Left
        End Sub

        ''' <summary>
        ''' Column 1 shows each item's FullAccountNumber as text. A BoundField HTML-encodes its
        ''' values by default.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As BoundField
            Dim field As BoundField = New BoundField()
            field.HeaderText = "Account Number"
            field.DataField = "FullAccountNumber"
            __BuildControl__control9(field.HeaderStyle)
            __BuildControl__control10(field.ItemStyle)
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control12(ByVal style As TableItemStyle)
            style.HorizontalAlign = HorizontalAlign.Left
            style.CssClass = "selnora-th"
        End Sub

        ''' <summary>
        ''' Column 2 is bound to AccountType; only its header is styled.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control11() As BoundField
            Dim field As BoundField = New BoundField()
            field.HeaderText = "Account Type"
            field.DataField = "AccountType"
            __BuildControl__control12(field.HeaderStyle)
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control14(ByVal style As TableItemStyle)
            style.HorizontalAlign = HorizontalAlign.Left
            style.CssClass = "selnora-th"
        End Sub

        ''' <summary>
        ''' Column 3 is bound to BranchName; only its header is styled.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control13() As BoundField
            Dim field As BoundField = New BoundField()
            field.HeaderText = "Branch Name"
            field.DataField = "BranchName"
            __BuildControl__control14(field.HeaderStyle)
            Return field
        End Function

        ''' <summary>
        ''' Show-balance link in the balance column. CommandName "Edit" makes the grid treat a click
        ''' as its edit command, raising RowCommand and then RowEditing for that row.
        ''' CausesValidation False lets the postback skip the page validators.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control17() As LinkButton
            Dim ctrl As LinkButton = New LinkButton()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "uxShowBalance"
            CType(ctrl, IAttributeAccessor).SetAttribute("AutoPostBack", "true")
            ctrl.Text = "Show Balance"
            ctrl.CommandName = "Edit"
            ctrl.CausesValidation = False
            Return ctrl
        End Function

        ''' <summary>
        ''' Holds the row's Balance value, filled during binding by __DataBinding__control18.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control18() As HiddenField
            Dim ctrl As HiddenField = New HiddenField()
            ctrl.TemplateControl = Me
            ctrl.ID = "hdBalance"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control18
            Return ctrl
        End Function

        ''' <summary>
        ''' Same pattern as the account-id binder, reading "Balance". Formatting uses the current
        ''' culture, so a decimal 1234.5 becomes "1234,5" under a culture that uses a comma
        ''' separator. Nothing or DBNull gives an empty Value.
        ''' </summary>
        Public Sub __DataBinding__control18(ByVal sender As Object, ByVal e As EventArgs)
            Dim container As IDataItemContainer
            Dim hidden As HiddenField = CType(sender, HiddenField)
            container = CType(hidden.BindingContainer, IDataItemContainer)
            hidden.Value = Convert.ToString(Me.Eval("Balance"), CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Hide-balance link, hidden at first. It carries the same "Edit" command name as the show
        ''' link, so code reacting to the command sees the same name from both and has to tell them
        ''' apart another way, such as by the sending control.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control19() As LinkButton
            Dim ctrl As LinkButton = New LinkButton()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "uxHideBalance"
            CType(ctrl, IAttributeAccessor).SetAttribute("AutoPostBack", "true")
            ctrl.Text = "Hide Balance"
            ctrl.CommandName = "Edit"
            ctrl.Visible = False
            ctrl.CausesValidation = False
            Return ctrl
        End Function

        ''' <summary>
        ''' Template body for the balance column, called per row: show link, hidden balance, then
        ''' hide link, all in the row's naming container.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control16(ByVal container As Control)
            Dim showBalance As LinkButton
            Dim balanceField As HiddenField
            Dim hideBalance As LinkButton
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            showBalance = __BuildControl__control17()
            parser.AddParsedSubObject(showBalance)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            balanceField = __BuildControl__control18()
            parser.AddParsedSubObject(balanceField)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            hideBalance = __BuildControl__control19()
            parser.AddParsedSubObject(hideBalance)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control20(ByVal style As TableItemStyle)
            style.HorizontalAlign = HorizontalAlign.Left
            style.CssClass = "selnora-th"
        End Sub

        ''' <summary>
        ''' Column 4 is the balance template, under the header "Balance".
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control15() As TemplateField
            Dim field As TemplateField = New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control16), Nothing)
            field.HeaderText = "Balance"
            __BuildControl__control20(field.HeaderStyle)
            Return field
        End Function

        ''' <summary>
        ''' Adds the five columns in order, and that order fixes the cell indexes: Cells(0) select,
        ''' 1 account number, 2 account type, 3 branch, 4 balance. Code that reads cells by index
        ''' depends on it.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(ByVal columns As DataControlFieldCollection)
            Dim selectField As TemplateField = __BuildControl__control3()
            columns.Add(selectField)
            Dim accountNumberField As BoundField = __BuildControl__control8()
            columns.Add(accountNumberField)
            Dim accountTypeField As BoundField = __BuildControl__control11()
            columns.Add(accountTypeField)
            Dim branchNameField As BoundField = __BuildControl__control13()
            columns.Add(branchNameField)
            Dim balanceField As TemplateField = __BuildControl__control15()
            columns.Add(balanceField)
        End Sub

        ''' <summary>
        ''' Account grid with fixed columns only, paged five rows at a time. For example, 12
        ''' accounts give three pages of 5, 5 and 2 rows. A grid bound from code needs the
        ''' PageIndexChanging handler attached below, and that handler has to set the new page index
        ''' and rebind.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControluxaccountdetailsGV() As GridView
            Dim ctrl As GridView = New GridView()
            uxaccountdetailsGV = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "uxaccountdetailsGV"
            ctrl.Width = New Unit(100.0R, UnitType.Percentage)
            ctrl.AutoGenerateColumns = False
            ctrl.PageSize = 5
            ctrl.AllowPaging = True
            ' One key field: each row's OrgElementId is kept in DataKeys and stays readable by row
            ' index after a postback. Binding a source without that field throws.
            Dim keyNames As String() = New String(0) {}
            keyNames(0) = "OrgElementId"
            ctrl.DataKeyNames = keyNames
            __BuildControl__control2(ctrl.Columns)
            AddHandler ctrl.PageIndexChanging, AddressOf uxaccountdetailsGV_Pageindexchanging
            Return ctrl
        End Function

        ''' <summary>
        ''' Account-details section, hidden at first. The grid inside renders only when this div is
        ''' visible and uxmoneyNetTransfer, which contains it, is visible too.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlAccDetails() As HtmlGenericControl
            Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
            AccDetails = ctrl
            ctrl.ID = "AccDetails"
            ctrl.Visible = False
            Dim grid As GridView
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        <fieldset>" & vbCrLf &
                "                            <legend>Account Details</legend>" & vbCrLf &
                vbCrLf &
                "                            "))
            grid = __BuildControluxaccountdetailsGV()
            parser.AddParsedSubObject(grid)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf &
                "                        </fieldset>" & vbCrLf &
                "                    "))
            Return ctrl
        End Function

        ''' <summary>
        ''' Disabled, so the user cannot edit it and browsers do not submit its value. Its text
        ''' comes from server code and view state, not from the form post. "Length" is written as a
        ''' plain HTML attribute and does not set MaxLength.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControluxIDSender() As TextBox
            Dim ctrl As TextBox = New TextBox()
            uxIDSender = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.CssClass = "form-control"
            ctrl.ID = "uxIDSender"
            CType(ctrl, IAttributeAccessor).SetAttribute("Length", "100")
            ctrl.Width = New Unit(300.0R, UnitType.Pixel)
            ctrl.Enabled = False
            Return ctrl
        End Function

        ''' <summary>
        ''' Same disabled pattern as uxIDSender, for the sender's ID type.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControluxIdTypeSender() As TextBox
            Dim ctrl As TextBox = New TextBox()
            uxIdTypeSender = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.CssClass = "form-control"
            ctrl.ID = "uxIdTypeSender"
            CType(ctrl, IAttributeAccessor).SetAttribute("Length", "100")
            ctrl.Width = New Unit(300.0R, UnitType.Pixel)
            ctrl.Enabled = False
            Return ctrl
        End Function

        ''' <summary>
        ''' Same disabled pattern, but the width is 99.5 percent of the container instead of the 300
        ''' pixels used by the other sender fields.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControluxCompanyNameSender() As TextBox
            Dim ctrl As TextBox = New TextBox()
            uxCompanyNameSender = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.CssClass = "form-control"
            ctrl.ID = "uxCompanyNameSender"
            CType(ctrl, IAttributeAccessor).SetAttribute("Length", "100")
            ctrl.Width = New Unit(99.5R, UnitType.Percentage)
            ctrl.Enabled = False
            Return ctrl
        End Function

        ''' <summary>
        ''' Disabled sender first-name field, following the uxIDSender pattern.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControluxFNameSender() As TextBox
            Dim ctrl As TextBox = New TextBox()
            uxFNameSender = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.CssClass = "form-control"
            ctrl.ID = "uxFNameSender"
            CType(ctrl, IAttributeAccessor).SetAttribute("Length", "100")
            ctrl.Width = New Unit(300.0R, UnitType.Pixel)
            ctrl.Enabled = False
            Return ctrl
        End Function

        ''' <summary>
        ''' Disabled sender last-name field, following the uxIDSender pattern.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControluxLNameSender() As TextBox
            Dim ctrl As TextBox = New TextBox()
            uxLNameSender = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.CssClass = "form-control"
            ctrl.ID = "uxLNameSender"
            CType(ctrl, IAttributeAccessor).SetAttribute("Length", "100")
            ctrl.Width = New Unit(300.0R, UnitType.Pixel)
            ctrl.Enabled = False
            Return ctrl
        End Function

        ''' <summary>
        ''' Date picker for the sender's date of birth, created from code. InitializeAsUserControl
        ''' with the page lets a user control created this way set up its own child controls. Width
        ''' 250 and Enabled False are properties of the picker itself.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControluxDOB() As usercontrols_tssipldatepicker_ascx
            Dim ctrl As usercontrols_tssipldatepicker_ascx = New usercontrols_tssipldatepicker_ascx()
            uxDOB = ctrl
            ctrl.InitializeAsUserControl(Me.Page)
            ctrl.ID = "uxDOB"
            ctrl.Width = 250
            ctrl.Enabled = False
            Return ctrl
        End Function

        ''' <summary>
        ''' Placeholder item with value "0", so code can detect that no gender was chosen by
        ''' comparing SelectedValue with "0".
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control22() As ListItem
            Dim item As ListItem = New ListItem()
            item.Text = "Select"
            item.Value = "0"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control23() As ListItem
            Dim item As ListItem = New ListItem()
            item.Text = "Male"
            item.Value = "M"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control24() As ListItem
            Dim item As ListItem = New ListItem()
            item.Text = "Female"
            item.Value = "F"
            Return item
        End Function

        ''' <summary>
        ''' Adds the items in order, so index 0 is the placeholder, 1 is "M" and 2 is "F".
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control21(ByVal items As ListItemCollection)
            Dim selectItem As ListItem = __BuildControl__control22()
            items.Add(selectItem)
            Dim maleItem As ListItem = __BuildControl__control23()
            items.Add(maleItem)
            Dim femaleItem As ListItem = __BuildControl__control24()
            items.Add(femaleItem)
        End Sub

        ''' <summary>
        ''' Sender gender list, disabled like the other identity fields. AppendDataBoundItems True
        ''' keeps the three static items when the list is bound and appends bound items after them.
        ''' Binding twice without clearing would repeat the bound items.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControluxGender() As DropDownList
            Dim ctrl As DropDownList = New DropDownList()
            uxGender = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "uxGender"
            ctrl.CssClass = "form-control"
            ctrl.Enabled = False
            ctrl.AutoPostBack = False
            ctrl.AppendDataBoundItems = True
            ctrl.Width = New Unit(300.0R, UnitType.Pixel)
            __BuildControl__control21(ctrl.Items)
            Return ctrl
        End Function

        ''' <summary>
        ''' No Value is set, so ListItem.Value falls back to the text, and this placeholder's value
        ''' reads "Select".
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control26() As ListItem
            Dim item As ListItem = New ListItem()
            item.Text = "Select"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control25(ByVal items As ListItemCollection)
            Dim selectItem As ListItem = __BuildControl__control26()
            items.Add(selectItem)
        End Sub

        ''' <summary>
        ''' Country list, enabled unlike most sender fields. AppendDataBoundItems keeps the "Select"
        ''' placeholder first when countries are bound in.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControluxCountry() As DropDownList
            Dim ctrl As DropDownList = New DropDownList()
            uxCountry = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "uxCountry"
            ctrl.CssClass = "form-control"
            ctrl.Enabled = True
            ctrl.AutoPostBack = False
            ctrl.AppendDataBoundItems = True
            ctrl.Width = New Unit(300.0R, UnitType.Pixel)
            __BuildControl__control25(ctrl.Items)
            Return ctrl
        End Function

        ''' <summary>
        ''' City box is enabled, so unlike the disabled sender fields its value is posted back.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControluxCity() As TextBox
            Dim ctrl As TextBox = New TextBox()
            uxCity = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.CssClass = "form-control"
            ctrl.ID = "uxCity"
            CType(ctrl, IAttributeAccessor).SetAttribute("Length", "100")
            ctrl.Width = New Unit(300.0R, UnitType.Pixel)
            ctrl.Enabled = True
            Return ctrl
        End Function

        ''' <summary>
        ''' Post-code box is disabled like the identity fields, so the browser does not post its
        ''' value.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControluxPostCode() As TextBox
            Dim ctrl As TextBox = New TextBox()
            uxPostCode = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.CssClass = "form-control"
            ctrl.ID = "uxPostCode"
            CType(ctrl, IAttributeAccessor).SetAttribute("Length", "100")
            ctrl.Width = New Unit(300.0R, UnitType.Pixel)
            ctrl.Enabled = False
            Return ctrl
        End Function

    End Class

End Namespace
