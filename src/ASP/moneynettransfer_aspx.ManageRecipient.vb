' Builds, in code, the controls and static markup for the recipient section of the money transfer
' page. __BuildControluxManageReceipientdIV drives most of it: it calls the per-control builders
' in a fixed order and places literal markup between their results, so the call order is the
' render order. Every builder follows the same pattern: store the new control in its page field,
' apply the style-sheet skin, set properties explicitly, then return it to the caller that adds
' it. Two paged grids share a two-column layout keyed on "Id". In each, a row button gets that
' row's Id as its CommandArgument during data binding. Both container divs start hidden, and the
' "uxConfRece" inputs are built disabled, so they only display values.
Imports System.Globalization
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
    Partial Public Class moneynettransfer_aspx
        Inherits Global.MoneyNetTransfer

        ''' <summary>
        ''' Creates the editable relation text box. The field uxReceiverRel is assigned before any
        ''' property is set, so page code works with this exact instance. The skin is applied first,
        ''' so the CssClass and width set afterwards override any themed values for those
        ''' properties.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControluxReceiverRel() As TextBox
            Dim ctrl As New TextBox()
            uxReceiverRel = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.CssClass = "form-control"
            ctrl.ID = "uxReceiverRel"
            ' Goes through IAttributeAccessor, so this renders as a literal Length attribute on
            ' the input element and does not set any TextBox property.
            CType(ctrl, IAttributeAccessor).SetAttribute("Length", "100")
            ' A percentage width lets the box follow its table cell. Several read-only boxes below
            ' use a fixed 300-pixel width instead.
            ctrl.Width = New Unit(99.5, UnitType.Percentage)
            ctrl.Enabled = True
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the recipient description box with the same settings as the relation box; only
        ''' the ID and the page field differ.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControluxReceiverDecription() As TextBox
            Dim ctrl As New TextBox()
            uxReceiverDecription = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.CssClass = "form-control"
            ctrl.ID = "uxReceiverDecription"
            CType(ctrl, IAttributeAccessor).SetAttribute("Length", "100")
            ctrl.Width = New Unit(99.5, UnitType.Percentage)
            ctrl.Enabled = True
            Return ctrl
        End Function

        ''' <summary>
        ''' Register leaves CausesValidation at its default of True, so the page's validators run
        ''' before its click is handled.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControluxRegRecipient() As Button
            Dim ctrl As New Button()
            uxRegRecipient = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "uxRegRecipient"
            ctrl.CssClass = "btn btn-default"
            ctrl.Text = "Register"
            Return ctrl
        End Function

        ''' <summary>
        ''' Cancel sets CausesValidation to False so it posts back even while the form holds invalid
        ''' input.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControluxCancelRecipient() As Button
            Dim ctrl As New Button()
            uxCancelRecipient = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "uxCancelRecipient"
            ctrl.CssClass = "btn btn-default"
            ctrl.CausesValidation = False
            ctrl.Text = "Cancel"
            ctrl.Visible = True
            Return ctrl
        End Function

        ''' <summary>
        ''' Styles the header cell of the recipient-name column in place. The TableItemStyle object
        ''' belongs to the field and is mutated directly, not returned.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control66(ByVal style As TableItemStyle)
            style.CssClass = "selnora-th"
            style.HorizontalAlign = HorizontalAlign.Right
        End Sub

        ''' <summary>
        ''' Left-aligns the data cells of the name column, while its header is right-aligned.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control67(ByVal style As TableItemStyle)
            style.HorizontalAlign = HorizontalAlign.Left
        End Sub

        ''' <summary>
        ''' Bound column showing each data item's RecName value under the header "Recipient Name";
        ''' the two helpers set its header and item styles.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control65() As BoundField
            Dim field As New BoundField()
            field.HeaderText = "Recipient Name"
            field.DataField = "RecName"
            __BuildControl__control66(field.HeaderStyle)
            __BuildControl__control67(field.ItemStyle)
            Return field
        End Function

        ''' <summary>
        ''' Builds one Modify button per data row. TemplateControl is set to the page so the binding
        ''' handler's Eval resolves against the page's current data item. The ID "uxModify" repeats
        ''' in every row but stays unique inside each row's naming container.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control70() As Button
            Dim ctrl As New Button()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "uxModify"
            ctrl.Text = "Modify"
            ctrl.CssClass = "btn btn-default"
            ' Without this handler the button would render with an empty CommandArgument, because
            ' the value is only filled in when the row is data-bound.
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control70
            Return ctrl
        End Function

        ''' <summary>
        ''' Runs as each row binds. Me.Eval("Id") reads the Id of the data item currently on the
        ''' page's binding stack, which is the row being bound. The value is converted with the
        ''' current culture: an Id of 1024 becomes "1024", and a Nothing or DBNull Id becomes an
        ''' empty string. A row command raised by this button then carries that Id.
        ''' </summary>
        Public Sub __DataBinding__control70(ByVal sender As Object, ByVal e As EventArgs)
            Dim container As IDataItemContainer
            Dim target As Button = CType(sender, Button)
            container = CType(CObj(target.BindingContainer), IDataItemContainer)
            target.CommandArgument = Convert.ToString(Me.Eval("Id"), CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Template instantiation for the Modify column, called once for each row cell. Each call
        ''' creates a new button, surrounded by whitespace literals that only affect the rendered
        ''' HTML layout.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control69(ByVal container As Control)
            Dim modifyButton As Button
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            modifyButton = __BuildControl__control70()
            parser.AddParsedSubObject(modifyButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        End Sub

        ''' <summary>
        ''' Left-aligns the header of the button column, in contrast to the name column's
        ''' right-aligned header.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control71(ByVal style As TableItemStyle)
            style.CssClass = "selnora-th"
            style.HorizontalAlign = HorizontalAlign.Left
        End Sub

        ''' <summary>
        ''' Centers the Modify button inside each row's cell.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control72(ByVal style As TableItemStyle)
            style.HorizontalAlign = HorizontalAlign.Center
        End Sub

        ''' <summary>
        ''' Column whose cells come from the template method above. Passing Nothing as the
        ''' extraction method means no values are read back out of the template for two-way binding.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control68() As TemplateField
            Dim field As New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control69), Nothing)
            __BuildControl__control71(field.HeaderStyle)
            __BuildControl__control72(field.ItemStyle)
            Return field
        End Function

        ''' <summary>
        ''' Column order is name first, then button; it matches the order of Add calls.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control64(ByVal columns As DataControlFieldCollection)
            Dim nameField As BoundField = __BuildControl__control65()
            columns.Add(nameField)
            Dim modifyField As TemplateField = __BuildControl__control68()
            columns.Add(modifyField)
        End Sub

        ''' <summary>
        ''' Grid listing recipients with a Modify button per row. With AutoGenerateColumns off, only
        ''' the two columns added below appear, whatever fields the data source has.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControluxModifyRec() As GridView
            Dim ctrl As New GridView()
            uxModifyRec = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "uxModifyRec"
            ctrl.Width = New Unit(100.0R, UnitType.Percentage)
            ctrl.AutoGenerateColumns = False
            ' Three rows per page: 7 recipients would show as pages of 3, 3 and 1.
            ctrl.PageSize = 3
            Dim keyNames(0) As String
            keyNames(0) = "Id"
            ' DataKeyNames of "Id" makes each row's Id available through DataKeys by row index,
            ' separately from the button's CommandArgument.
            ctrl.DataKeyNames = keyNames
            ctrl.AllowPaging = True
            ctrl.CssClass = "grid"
            __BuildControl__control64(ctrl.Columns)
            Return ctrl
        End Function

        ''' <summary>
        ''' Hidden field with no initial value. Whatever value the client holds is posted back with
        ''' the form under the ID modifyRecId.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlmodifyRecId() As HiddenField
            Dim ctrl As New HiddenField()
            modifyRecId = ctrl
            ctrl.ID = "modifyRecId"
            Return ctrl
        End Function

        ''' <summary>
        ''' Returns to the options view without running validators, because CausesValidation is
        ''' False.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControluxbackMain1() As Button
            Dim ctrl As New Button()
            uxbackMain1 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "uxbackMain1"
            ctrl.CssClass = "btn btn-default"
            ctrl.CausesValidation = False
            ctrl.Text = "Back to Options"
            ctrl.Visible = True
            Return ctrl
        End Function

        ''' <summary>
        ''' Assembles the whole recipient form inside a div that starts with Visible False. While
        ''' hidden, neither the div nor any child is rendered, but all children still exist and keep
        ''' their state. Each control is built, then added right after the markup fragment that
        ''' precedes it, so moving a call changes where that control lands in the HTML.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControluxManageReceipientdIV() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("div")
            uxManageReceipientdIV = ctrl
            ctrl.ID = "uxManageReceipientdIV"
            ctrl.Visible = False
            Dim receiverId, receiverAddress, receiverPhone, receiverEmail, receiverRel, receiverDescription As TextBox
            Dim regRecipient, cancelRecipient As Button
            Dim modifyRec As GridView
            Dim recIdField As HiddenField
            Dim backMain As Button
            Dim receiverIdType, receiverCompany, receiverFname, receiverLname As TextBox
            Dim receiverDob As usercontrols_tssipldatepicker_ascx
            Dim receiverGender, receiverCountry As DropDownList
            Dim receiverCity As TextBox
            Dim parser As IParserAccessor = ctrl
            ' Each resource-based literal inserts a fragment of the page's stored static markup,
            ' chosen by the call arguments. The order of these calls has to follow the markup, or
            ' inputs end up under the wrong labels.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(23675, 468, True))
            receiverId = __BuildControluxReceiverID()
            parser.AddParsedSubObject(receiverId)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(24143, 259, True))
            receiverIdType = __BuildControluxReceiverIDType()
            parser.AddParsedSubObject(receiverIdType)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(24402, 439, True))
            receiverCompany = __BuildControluxReceiverCompany()
            parser.AddParsedSubObject(receiverCompany)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(24841, 438, True))
            receiverFname = __BuildControluxReceiverFname()
            parser.AddParsedSubObject(receiverFname)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(25279, 369, True))
            receiverLname = __BuildControluxReceiverLname()
            parser.AddParsedSubObject(receiverLname)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(25648, 323, True))
            receiverDob = __BuildControluxReceiverDOB()
            parser.AddParsedSubObject(receiverDob)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(25971, 257, True))
            receiverGender = __BuildControluxReceiverGender()
            parser.AddParsedSubObject(receiverGender)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(26228, 435, True))
            receiverCountry = __BuildControluxReceiverCountry()
            parser.AddParsedSubObject(receiverCountry)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(26663, 364, True))
            receiverCity = __BuildControluxReceiverCity()
            parser.AddParsedSubObject(receiverCity)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(27027, 439, True))
            receiverAddress = __BuildControluxReceiverAddress()
            parser.AddParsedSubObject(receiverAddress)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(27466, 400, True))
            receiverPhone = __BuildControluxReceiverPhone()
            parser.AddParsedSubObject(receiverPhone)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(27866, 258, True))
            receiverEmail = __BuildControluxReceiverEmail()
            parser.AddParsedSubObject(receiverEmail)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(28124, 339, True))
            receiverRel = __BuildControluxReceiverRel()
            parser.AddParsedSubObject(receiverRel)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(28463, 329, True))
            receiverDescription = __BuildControluxReceiverDecription()
            parser.AddParsedSubObject(receiverDescription)
            ' Closes the last data row and opens a right-aligned row spanning four columns that
            ' holds the Register and Cancel buttons.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                            </tr>" & vbCrLf & vbCrLf & "                            <tr class=""bg2"">" & vbCrLf & "                                <td colspan=""4"" style=""text-align: right;"">" & vbCrLf & "                                    "))
            regRecipient = __BuildControluxRegRecipient()
            parser.AddParsedSubObject(regRecipient)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            cancelRecipient = __BuildControluxCancelRecipient()
            parser.AddParsedSubObject(cancelRecipient)
            ' Closes the table and fieldset, then opens the div with class "grid" that wraps the
            ' Modify grid.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                            </tr>" & vbCrLf & "                        </table>" & vbCrLf & "                    </fieldset>" & vbCrLf & "                      <div class=""grid"">" & vbCrLf & "                    "))
            modifyRec = __BuildControluxModifyRec()
            parser.AddParsedSubObject(modifyRec)
            ' Closes the grid wrapper. The hidden field and back button follow outside it but
            ' still inside the recipient div.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                </div>" & vbCrLf & "                    "))
            recIdField = __BuildControlmodifyRecId()
            parser.AddParsedSubObject(recIdField)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            backMain = __BuildControluxbackMain1()
            parser.AddParsedSubObject(backMain)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
            Return ctrl
        End Function

        ''' <summary>
        ''' Header style of the name column in the selection grid; it matches the Modify grid's name
        ''' header.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control75(ByVal style As TableItemStyle)
            style.CssClass = "selnora-th"
            style.HorizontalAlign = HorizontalAlign.Right
        End Sub

        ''' <summary>
        ''' Left-aligns name cells in the selection grid.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control76(ByVal style As TableItemStyle)
            style.HorizontalAlign = HorizontalAlign.Left
        End Sub

        ''' <summary>
        ''' Bound column for RecName in the selection grid; it mirrors the Modify grid's first
        ''' column.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control74() As BoundField
            Dim field As New BoundField()
            field.HeaderText = "Recipient Name"
            field.DataField = "RecName"
            __BuildControl__control75(field.HeaderStyle)
            __BuildControl__control76(field.ItemStyle)
            Return field
        End Function

        ''' <summary>
        ''' Per-row Select button for the selection grid. TemplateControl is set to the page so Eval
        ''' in its binding handler reads the row's data item.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control79() As Button
            Dim ctrl As New Button()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "uxConfirmRec"
            ctrl.Text = "Select"
            ctrl.CssClass = "btn btn-default"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control79
            Return ctrl
        End Function

        ''' <summary>
        ''' Same binding logic as the Modify button. The row's Id, converted with the current
        ''' culture, becomes the Select button's CommandArgument; a missing Id gives an empty
        ''' string.
        ''' </summary>
        Public Sub __DataBinding__control79(ByVal sender As Object, ByVal e As EventArgs)
            Dim container As IDataItemContainer
            Dim target As Button = CType(sender, Button)
            container = CType(CObj(target.BindingContainer), IDataItemContainer)
            target.CommandArgument = Convert.ToString(Me.Eval("Id"), CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Template instantiation for the Select column, run once per row cell, creating a new
        ''' button each time.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control78(ByVal container As Control)
            Dim selectButton As Button
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            selectButton = __BuildControl__control79()
            parser.AddParsedSubObject(selectButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        End Sub

        ''' <summary>
        ''' Left-aligns the header of the Select column.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control80(ByVal style As TableItemStyle)
            style.CssClass = "selnora-th"
            style.HorizontalAlign = HorizontalAlign.Left
        End Sub

        ''' <summary>
        ''' Centers the Select button in its cell.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control81(ByVal style As TableItemStyle)
            style.HorizontalAlign = HorizontalAlign.Center
        End Sub

        ''' <summary>
        ''' Template column for the Select button. With no extraction method, nothing is read back
        ''' from the template.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control77() As TemplateField
            Dim field As New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control78), Nothing)
            __BuildControl__control80(field.HeaderStyle)
            __BuildControl__control81(field.ItemStyle)
            Return field
        End Function

        ''' <summary>
        ''' Adds the name column first, then the Select column.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control73(ByVal columns As DataControlFieldCollection)
            Dim nameField As BoundField = __BuildControl__control74()
            columns.Add(nameField)
            Dim selectField As TemplateField = __BuildControl__control77()
            columns.Add(selectField)
        End Sub

        ''' <summary>
        ''' Selection grid keyed on Id, with five rows per page: 12 recipients show as pages of 5, 5
        ''' and 2. Unlike the Modify grid, it sets no CssClass.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControluxConfirmRecipientGrid() As GridView
            Dim ctrl As New GridView()
            uxConfirmRecipientGrid = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "uxConfirmRecipientGrid"
            ctrl.Width = New Unit(100.0R, UnitType.Percentage)
            ctrl.AutoGenerateColumns = False
            ctrl.PageSize = 5
            Dim keyNames(0) As String
            keyNames(0) = "Id"
            ctrl.DataKeyNames = keyNames
            ctrl.AllowPaging = True
            __BuildControl__control73(ctrl.Columns)
            Return ctrl
        End Function

        ''' <summary>
        ''' Hidden div holding only the selection grid. It renders nothing until page code sets
        ''' Visible to True.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControluxConfirmRecipientList() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("div")
            uxConfirmRecipientList = ctrl
            ctrl.ID = "uxConfirmRecipientList"
            ctrl.Visible = False
            Dim grid As GridView
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            grid = __BuildControluxConfirmRecipientGrid()
            parser.AddParsedSubObject(grid)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Return ctrl
        End Function

        ''' <summary>
        ''' Start of the read-only confirmation inputs. Enabled False renders them disabled, and
        ''' browsers do not submit disabled inputs, so posted form data never replaces their
        ''' server-side text.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControluxConfReceID() As TextBox
            Dim ctrl As New TextBox()
            uxConfReceID = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.CssClass = "form-control"
            ctrl.ID = "uxConfReceID"
            CType(ctrl, IAttributeAccessor).SetAttribute("Length", "100")
            ' Fixed 300-pixel width. The company, address and relation boxes use 99.5 percent
            ' instead.
            ctrl.Width = New Unit(300.0R, UnitType.Pixel)
            ctrl.Enabled = False
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControluxConfReceIDType() As TextBox
            Dim ctrl As New TextBox()
            uxConfReceIDType = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.CssClass = "form-control"
            ctrl.ID = "uxConfReceIDType"
            CType(ctrl, IAttributeAccessor).SetAttribute("Length", "100")
            ctrl.Width = New Unit(300.0R, UnitType.Pixel)
            ctrl.Enabled = False
            Return ctrl
        End Function

        ''' <summary>
        ''' Company box is disabled like the others but stretches to its cell width.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControluxConfReceCompany() As TextBox
            Dim ctrl As New TextBox()
            uxConfReceCompany = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.CssClass = "form-control"
            ctrl.ID = "uxConfReceCompany"
            CType(ctrl, IAttributeAccessor).SetAttribute("Length", "100")
            ctrl.Width = New Unit(99.5, UnitType.Percentage)
            ctrl.Enabled = False
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControluxConfReceFname() As TextBox
            Dim ctrl As New TextBox()
            uxConfReceFname = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.CssClass = "form-control"
            ctrl.ID = "uxConfReceFname"
            CType(ctrl, IAttributeAccessor).SetAttribute("Length", "100")
            ctrl.Width = New Unit(300.0R, UnitType.Pixel)
            ctrl.Enabled = False
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControluxConfReceLName() As TextBox
            Dim ctrl As New TextBox()
            uxConfReceLName = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.CssClass = "form-control"
            ctrl.ID = "uxConfReceLName"
            CType(ctrl, IAttributeAccessor).SetAttribute("Length", "100")
            ctrl.Width = New Unit(300.0R, UnitType.Pixel)
            ctrl.Enabled = False
            Return ctrl
        End Function

        ''' <summary>
        ''' Read-only date picker for date of birth. InitializeAsUserControl runs the user control's
        ''' page-level setup, since it is created with New rather than loaded from its markup file.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControluxConfReceDOB() As usercontrols_tssipldatepicker_ascx
            Dim ctrl As New usercontrols_tssipldatepicker_ascx()
            uxConfReceDOB = ctrl
            ctrl.InitializeAsUserControl(Me.Page)
            ctrl.ID = "uxConfReceDOB"
            ctrl.Width = 250
            ctrl.Enabled = False
            Return ctrl
        End Function

        ''' <summary>
        ''' Placeholder gender option, with value "0" so code reading SelectedValue can tell
        ''' "nothing chosen" apart from "M" or "F".
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control83() As ListItem
            Dim item As New ListItem()
            item.Text = "Select"
            item.Value = "0"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control84() As ListItem
            Dim item As New ListItem()
            item.Text = "Male"
            item.Value = "M"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control85() As ListItem
            Dim item As New ListItem()
            item.Text = "Female"
            item.Value = "F"
            Return item
        End Function

        ''' <summary>
        ''' Items are added in order Select, Male, Female. With no explicit selection, the first
        ''' item, Select, is shown.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control82(ByVal items As ListItemCollection)
            Dim selectItem As ListItem = __BuildControl__control83()
            items.Add(selectItem)
            Dim maleItem As ListItem = __BuildControl__control84()
            items.Add(maleItem)
            Dim femaleItem As ListItem = __BuildControl__control85()
            items.Add(femaleItem)
        End Sub

        ''' <summary>
        ''' Disabled gender list. AutoPostBack is off, so changing it would not post back anyway.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControluxConfReceGender() As DropDownList
            Dim ctrl As New DropDownList()
            uxConfReceGender = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "uxConfReceGender"
            ctrl.CssClass = "form-control"
            ctrl.Enabled = False
            ctrl.AutoPostBack = False
            ' AppendDataBoundItems keeps the three static items when the list is data-bound, so
            ' bound items are added after them instead of replacing them.
            ctrl.AppendDataBoundItems = True
            ctrl.Width = New Unit(300.0R, UnitType.Pixel)
            __BuildControl__control82(ctrl.Items)
            Return ctrl
        End Function

        ''' <summary>
        ''' Placeholder country option with no Value set. ListItem then reports its Text, so
        ''' SelectedValue reads "Select".
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control87() As ListItem
            Dim item As New ListItem()
            item.Text = "Select"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control86(ByVal items As ListItemCollection)
            Dim selectItem As ListItem = __BuildControl__control87()
            items.Add(selectItem)
        End Sub

        ''' <summary>
        ''' Disabled country list. Its static Select item survives data binding because
        ''' AppendDataBoundItems is True.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControluxConfReceCountry() As DropDownList
            Dim ctrl As New DropDownList()
            uxConfReceCountry = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "uxConfReceCountry"
            ctrl.Enabled = False
            ctrl.CssClass = "form-control"
            ctrl.AutoPostBack = False
            ctrl.AppendDataBoundItems = True
            ctrl.Width = New Unit(300.0R, UnitType.Pixel)
            __BuildControl__control86(ctrl.Items)
            Return ctrl
        End Function

        ''' <summary>
        ''' Read-only city box, 300 pixels wide.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControluxConfReceCity() As TextBox
            Dim ctrl As New TextBox()
            uxConfReceCity = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.CssClass = "form-control"
            ctrl.ID = "uxConfReceCity"
            CType(ctrl, IAttributeAccessor).SetAttribute("Length", "100")
            ctrl.Width = New Unit(300.0R, UnitType.Pixel)
            ctrl.Enabled = False
            Return ctrl
        End Function

        ''' <summary>
        ''' Read-only address box, stretched to 99.5 percent of its cell like the editable
        ''' address-style fields.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControluxConfReceAddress() As TextBox
            Dim ctrl As New TextBox()
            uxConfReceAddress = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.CssClass = "form-control"
            ctrl.ID = "uxConfReceAddress"
            CType(ctrl, IAttributeAccessor).SetAttribute("Length", "100")
            ctrl.Width = New Unit(99.5, UnitType.Percentage)
            ctrl.Enabled = False
            Return ctrl
        End Function

        ''' <summary>
        ''' Read-only phone box with the same Length attribute and fixed width as the other
        ''' confirmation inputs.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControluxConfRecePhone() As TextBox
            Dim ctrl As New TextBox()
            uxConfRecePhone = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.CssClass = "form-control"
            ctrl.ID = "uxConfRecePhone"
            CType(ctrl, IAttributeAccessor).SetAttribute("Length", "100")
            ctrl.Width = New Unit(300.0R, UnitType.Pixel)
            ctrl.Enabled = False
            Return ctrl
        End Function

        ''' <summary>
        ''' Read-only email box, disabled so posted data cannot change its displayed text.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControluxConfReceEmail() As TextBox
            Dim ctrl As New TextBox()
            uxConfReceEmail = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.CssClass = "form-control"
            ctrl.ID = "uxConfReceEmail"
            CType(ctrl, IAttributeAccessor).SetAttribute("Length", "100")
            ctrl.Width = New Unit(300.0R, UnitType.Pixel)
            ctrl.Enabled = False
            Return ctrl
        End Function

        ''' <summary>
        ''' Read-only relation box. It uses a percentage width, matching the editable relation box
        ''' above.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControluxConfReceRelation() As TextBox
            Dim ctrl As New TextBox()
            uxConfReceRelation = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.CssClass = "form-control"
            ctrl.ID = "uxConfReceRelation"
            CType(ctrl, IAttributeAccessor).SetAttribute("Length", "100")
            ctrl.Width = New Unit(99.5, UnitType.Percentage)
            ctrl.Enabled = False
            Return ctrl
        End Function

    End Class
End Namespace
