Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls

Namespace ASP
Partial Public Class moneynettransfer_aspx
    Inherits Global.MoneyNetTransfer

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControluxDeleteReceipientGrid() As GridView
        ' Builds the grid for deleting recipients and stores it in the uxDeleteReceipientGrid
        ' field before configuring it, so page code can reach the grid through that field. With
        ' AllowPaging on and a PageSize of 10, a source of 23 rows shows as three pages of 10, 10
        ' and 3. DataKeyNames makes each bound row's Id value available through the grid's
        ' DataKeys, so every data item must expose an Id field. Its columns are added by
        ' __BuildControl__control136.
        Dim grid As GridView = New GridView()
        uxDeleteReceipientGrid = grid
        grid.ApplyStyleSheetSkin(Me)
        grid.ID = "uxDeleteReceipientGrid"
        grid.Width = New Unit(100.0R, UnitType.Percentage)
        grid.AutoGenerateColumns = False
        grid.PageSize = 10
        grid.DataKeyNames = New String() {"Id"}
        grid.AllowPaging = True
        Me.__BuildControl__control136(grid.Columns)
        Return grid
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControluxBackMain5() As Button
        ' Builds the "Back to Options" button for the delete-recipient panel. CausesValidation is
        ' off so the button posts back even when validators on the page would fail.
        Dim backButton As Button = New Button()
        uxBackMain5 = backButton
        backButton.ApplyStyleSheetSkin(Me)
        backButton.ID = "uxBackMain5"
        backButton.CssClass = "btn btn-default"
        backButton.CausesValidation = False
        backButton.Text = "Back to Options"
        backButton.Visible = True
        Return backButton
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControluxDeleteReceipientDiv() As HtmlGenericControl
        ' Builds the delete-recipient panel, which holds the recipient grid followed by its back
        ' button. The order of the AddParsedSubObject calls is the order in which the children
        ' render, and the literal controls only carry whitespace between them.
        Dim div As HtmlGenericControl = New HtmlGenericControl("div")
        uxDeleteReceipientDiv = div
        div.ID = "uxDeleteReceipientDiv"
        ' The panel starts hidden, and a server control with Visible set to False emits no HTML at
        ' all, so page code must set Visible to True on uxDeleteReceipientDiv before the grid and
        ' button can appear.
        div.Visible = False
        Dim grid As GridView
        Dim backButton As Button
        Dim parser As IParserAccessor = CType(div, IParserAccessor)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                       "))
        grid = Me.__BuildControluxDeleteReceipientGrid()
        parser.AddParsedSubObject(grid)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                      "))
        backButton = Me.__BuildControluxBackMain5()
        parser.AddParsedSubObject(backButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                 "))
        Return div
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control147(ByVal __ctrl As TableItemStyle)
        __ctrl.CssClass = "selnora-th"
        __ctrl.HorizontalAlign = HorizontalAlign.Right
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control148(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control146() As BoundField
        ' The recipient-name column binds to the RecName field. Its header is right-aligned with
        ' the selnora-th class, while its cells are left-aligned.
        Dim field As BoundField = New BoundField()
        field.HeaderText = "Recipient Name"
        field.DataField = "RecName"
        Me.__BuildControl__control147(field.HeaderStyle)
        Me.__BuildControl__control148(field.ItemStyle)
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control150(ByVal __ctrl As TableItemStyle)
        __ctrl.CssClass = "selnora-th"
        __ctrl.HorizontalAlign = HorizontalAlign.Right
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control151(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control149() As BoundField
        ' The bank-name column binds to BankName and uses the same header and cell styling as the
        ' name column.
        Dim field As BoundField = New BoundField()
        field.HeaderText = "Recipient Bank Name"
        field.DataField = "BankName"
        Me.__BuildControl__control150(field.HeaderStyle)
        Me.__BuildControl__control151(field.ItemStyle)
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control153(ByVal __ctrl As TableItemStyle)
        __ctrl.CssClass = "selnora-th"
        __ctrl.HorizontalAlign = HorizontalAlign.Right
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control154(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control152() As BoundField
        ' The status column binds to Status and uses the same styling as the other bound columns.
        Dim field As BoundField = New BoundField()
        field.HeaderText = "Status"
        field.DataField = "Status"
        Me.__BuildControl__control153(field.HeaderStyle)
        Me.__BuildControl__control154(field.ItemStyle)
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control157() As Button
        ' Builds the Delete button that appears in every row of the recipient-bank grid. Setting
        ' TemplateControl to the page lets the data-binding handler resolve Eval against the page.
        Dim deleteButton As Button = New Button()
        deleteButton.TemplateControl = Me
        deleteButton.ApplyStyleSheetSkin(Me)
        deleteButton.ID = "uxDeleteRec"
        deleteButton.Text = "Delete"
        deleteButton.CssClass = "btn btn-default"
        ' The postback goes ahead only if the client-side ConfirmDelete function returns true. If
        ' it returns false, the click is cancelled and no request reaches the server.
        deleteButton.OnClientClick = "return ConfirmDelete()"
        AddHandler deleteButton.DataBinding, AddressOf Me.__DataBinding__control157
        Return deleteButton
    End Function

    Public Sub __DataBinding__control157(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As IDataItemContainer
        Dim deleteButton As Button = CType(sender, Button)
        container = CType(deleteButton.BindingContainer, IDataItemContainer)
        ' Runs while each grid row is data-bound. Page.Eval reads Id from the row's current data
        ' item and stores it in CommandArgument, so a click handler can tell which record the
        ' button belongs to. An Id of 42, for example, gives the CommandArgument "42", formatted
        ' with the current culture.
        deleteButton.CommandArgument = System.Convert.ToString(Me.Eval("Id"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control156(ByVal __ctrl As Control)
        Dim deleteButton As Button
        ' Instantiates the item template once per grid row, placing a fresh Delete button between
        ' whitespace literals inside the row's cell container.
        Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
        deleteButton = Me.__BuildControl__control157()
        parser.AddParsedSubObject(deleteButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control158(ByVal __ctrl As TableItemStyle)
        __ctrl.CssClass = "selnora-th"
        __ctrl.HorizontalAlign = HorizontalAlign.Left
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control159(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Center
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control155() As TemplateField
        Dim field As TemplateField = New TemplateField()
        ' The item template is rebuilt for each row by __BuildControl__control156. Because the
        ' extract method is Nothing, the template supplies no two-way bound values back to the
        ' grid.
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control156), Nothing)
        ' The header of the delete column is left-aligned, and its button cell is centred.
        Me.__BuildControl__control158(field.HeaderStyle)
        Me.__BuildControl__control159(field.ItemStyle)
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control145(ByVal __ctrl As DataControlFieldCollection)
        ' Columns appear in the order they are added: recipient name, bank name, status, then the
        ' delete button column.
        Dim nameField As BoundField = Me.__BuildControl__control146()
        __ctrl.Add(nameField)
        Dim bankField As BoundField = Me.__BuildControl__control149()
        __ctrl.Add(bankField)
        Dim statusField As BoundField = Me.__BuildControl__control152()
        __ctrl.Add(statusField)
        Dim deleteField As TemplateField = Me.__BuildControl__control155()
        __ctrl.Add(deleteField)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControluxDeleteReceipientBankGrid() As GridView
        ' Builds the recipient-bank grid with the same paging, width and Id data key as the
        ' recipient grid, but fills its columns through __BuildControl__control145.
        Dim grid As GridView = New GridView()
        uxDeleteReceipientBankGrid = grid
        grid.ApplyStyleSheetSkin(Me)
        grid.ID = "uxDeleteReceipientBankGrid"
        grid.Width = New Unit(100.0R, UnitType.Percentage)
        grid.AutoGenerateColumns = False
        grid.PageSize = 10
        grid.DataKeyNames = New String() {"Id"}
        grid.AllowPaging = True
        Me.__BuildControl__control145(grid.Columns)
        Return grid
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControluxBackMain6() As Button
        ' Builds the back button for the recipient-bank panel. CausesValidation is off here as
        ' well, so validators on the page do not block it.
        Dim backButton As Button = New Button()
        uxBackMain6 = backButton
        backButton.ApplyStyleSheetSkin(Me)
        backButton.ID = "uxBackMain6"
        backButton.CssClass = "btn btn-default"
        backButton.CausesValidation = False
        backButton.Text = "Back to Options"
        backButton.Visible = True
        Return backButton
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControluxDeleteReceipientBankDiv() As HtmlGenericControl
        ' Builds the hidden recipient-bank panel, containing its grid and then its back button. As
        ' with the recipient panel, it renders nothing until page code makes
        ' uxDeleteReceipientBankDiv visible.
        Dim div As HtmlGenericControl = New HtmlGenericControl("div")
        uxDeleteReceipientBankDiv = div
        div.ID = "uxDeleteReceipientBankDiv"
        div.Visible = False
        Dim grid As GridView
        Dim backButton As Button
        Dim parser As IParserAccessor = CType(div, IParserAccessor)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                       "))
        grid = Me.__BuildControluxDeleteReceipientBankGrid()
        parser.AddParsedSubObject(grid)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                     "))
        backButton = Me.__BuildControluxBackMain6()
        parser.AddParsedSubObject(backButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                 "))
        Return div
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControluxAccountDetailsGridView() As View
        ' Assembles the single View that holds every panel of the page. The literals open and
        ' close the surrounding account-main and row/col-lg-3 markup, so the sequence of
        ' AddParsedSubObject calls fixes both nesting and render order: the main section, the Tst
        ' button, the transfer panel, the manage and confirm panels for recipients and banks, and
        ' finally the two delete panels.
        Dim accountView As View = New View()
        uxAccountDetailsGridView = accountView
        accountView.ID = "uxAccountDetailsGridView"
        Dim mainDiv As HtmlGenericControl
        Dim testButton As Button
        Dim transferDiv, manageRecipientDiv, confirmRecipientDiv, manageBankDiv, confirmBankDiv, deleteRecipientDiv, deleteBankDiv As HtmlGenericControl
        Dim parser As IParserAccessor = CType(accountView, IParserAccessor)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            <div class=""account-main"">" & vbCrLf & "                "))
        mainDiv = Me.__BuildControluxMain()
        parser.AddParsedSubObject(mainDiv)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                 <div class=""row"">" & vbCrLf & "                        <div class=""col-lg-3"">" & vbCrLf & "                            "))
        testButton = Me.__BuildControlTst()
        parser.AddParsedSubObject(testButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                           " & vbCrLf & "                        </div>" & vbCrLf & "                    </div>" & vbCrLf & "                "))
        transferDiv = Me.__BuildControluxmoneyNetTransfer()
        parser.AddParsedSubObject(transferDiv)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                "))
        manageRecipientDiv = Me.__BuildControluxManageReceipientdIV()
        parser.AddParsedSubObject(manageRecipientDiv)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                "))
        confirmRecipientDiv = Me.__BuildControluxConfirmReceipientDiv()
        parser.AddParsedSubObject(confirmRecipientDiv)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                "))
        manageBankDiv = Me.__BuildControluxManageReceipientBankdIV()
        parser.AddParsedSubObject(manageBankDiv)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "               " & vbCrLf & vbCrLf & "                "))
        confirmBankDiv = Me.__BuildControluxConfirmReceipientBankDiv()
        parser.AddParsedSubObject(confirmBankDiv)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & vbCrLf & "                 "))
        deleteRecipientDiv = Me.__BuildControluxDeleteReceipientDiv()
        parser.AddParsedSubObject(deleteRecipientDiv)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        deleteBankDiv = Me.__BuildControluxDeleteReceipientBankDiv()
        parser.AddParsedSubObject(deleteBankDiv)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </div>" & vbCrLf & "        "))
        Return accountView
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControluxHelpDeskMV() As MultiView
        ' Wraps the account View in a MultiView. A MultiView renders none of its views until
        ' ActiveViewIndex is set, and its default is -1, so page code has to select this view
        ' before anything shows.
        Dim helpDeskView As MultiView = New MultiView()
        uxHelpDeskMV = helpDeskView
        helpDeskView.TemplateControl = Me
        helpDeskView.ID = "uxHelpDeskMV"
        Dim accountView As View
        Dim parser As IParserAccessor = CType(helpDeskView, IParserAccessor)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
        accountView = Me.__BuildControluxAccountDetailsGridView()
        parser.AddParsedSubObject(accountView)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        Return helpDeskView
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As Control)
        ' Adds the MultiView as the first and only parsed child of the content container, then
        ' swaps in a custom render delegate. From then on, the container's children render only
        ' when __RenderContent1 renders them.
        Dim helpDeskView As MultiView = Me.__BuildControluxHelpDeskMV()
        Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        parser.AddParsedSubObject(helpDeskView)
        __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf Me.__RenderContent1))
    End Sub

    Private Sub __RenderContent1(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
        __w.Write(vbCrLf & "    " & vbCrLf & vbCrLf & "    ")
        ' Controls(0) is the MultiView added in __BuildControlContent1. The render delegate
        ' depends on it staying at index 0.
        parameterContainer.Controls(0).RenderControl(__w)
        ' Writes a slice of the page's string resource, which FrameworkInitialize registered
        ' through SetStringResourcePointer. The client id of uxaccountdetailsGV is inserted
        ' between this slice and the next one.
        Me.WriteUTF8ResourceString(__w, 46134, 358, True)
        __w.Write(uxaccountdetailsGV.ClientID)
        Me.WriteUTF8ResourceString(__w, 46492, 1484, True)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As moneynettransfer_aspx)
        ' Title, master page and theme are set during FrameworkInitialize, which runs early enough
        ' for the framework to accept MasterPageFile and Theme.
        __ctrl.Title = "International Wire Transfer"
        __ctrl.MasterPageFile = "~/HelpDesk.master"
        __ctrl.Theme = "bank_theme1"
        Me.InitializeCulture()
        ' Supplies the content for the master page's CPH_HelpDesk placeholder. The framework
        ' raises an error if the master page has no content placeholder with that id.
        Me.AddContentTemplate("CPH_HelpDesk", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
        Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        ' The string resource pointer is set before the control tree is built, so the resource
        ' writes in __RenderContent1 have their source registered. Calling ValidateInput turns on
        ' request validation for form, query string and cookie values when they are read later.
        MyBase.FrameworkInitialize()
        Me.SetStringResourcePointer(__stringResource, 0)
        Me.__BuildControlTree(Me)
        Me.AddWrappedFileDependencies(__fileDependencies)
        Me.Request.ValidateInput()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        ' Returns a fixed value that the framework uses as this page type's hash, for example when
        ' it checks view state.
        Return 1367442380
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        ' Delegates request processing to the base page unchanged.
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
