Imports System.Web
Imports System.Web.Security
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls


Namespace ASP
Partial Public Class moneynettransfer_aspx
    Inherits Global.MoneyNetTransfer

    ''' <summary>
    ''' Builds part of the money-transfer page's control tree: the sender panel with its text boxes,
    ''' drop-downs, check boxes and buttons, and the start of the recipient section. Each field
    ''' builder creates one control and stores it in the page field of the same name. It then
    ''' applies the theme skin, sets the control's properties and returns the control to a parent
    ''' builder. The parent adds it with IParserAccessor.AddParsedSubObject, and the call order of
    ''' those adds is the render order. __BuildControluxSenderPnl is the root of the sender section:
    ''' it places static markup around each field builder's control, while the cell, row and
    ''' list-item builders wrap fields in table cells or seed drop-downs with a "Select" entry. A
    ''' page field is filled only when its builder runs, so server code that reads these fields
    ''' needs the panel to have been built first.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControluxAddress() As Global.System.Web.UI.WebControls.TextBox
        Dim ctrl As Global.System.Web.UI.WebControls.TextBox

        ctrl = New Global.System.Web.UI.WebControls.TextBox
        ' The field is assigned before any property is set, so server code reading uxAddress works
        ' on the same instance that is placed in the tree.
        Me.uxAddress = ctrl
        ' ApplyStyleSheetSkin runs before the explicit settings below, so any property set
        ' afterwards overrides the skin's value for that same property.
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.CssClass = "form-control"
        ctrl.ID = "uxAddress"
        ' Length is passed through IAttributeAccessor, so it is written into the rendered input
        ' tag as a plain attribute named Length with value 100. It is not the TextBox MaxLength
        ' property, which in this file only uxToAmount sets.
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("Length", "100")
        ' A fixed 300-pixel width. The IBAN, description, sending-reason and receiver company
        ' boxes use a 99.5 percent width instead, so they stretch with their containing cell.
        ctrl.Width = New Global.System.Web.UI.WebControls.Unit(300.0R, Global.System.Web.UI.WebControls.UnitType.Pixel)
        ' Explicitly enabled, unlike the phone and email boxes built next, so the user can type
        ' the sender address.
        ctrl.Enabled = True

        Return ctrl
    End Function

    ''' <summary>
    ''' Same pattern as the address box, for the sender phone, but rendered disabled.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControluxPhone() As Global.System.Web.UI.WebControls.TextBox
        Dim ctrl As Global.System.Web.UI.WebControls.TextBox

        ctrl = New Global.System.Web.UI.WebControls.TextBox
        Me.uxPhone = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.CssClass = "form-control"
        ctrl.ID = "uxPhone"
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("Length", "100")
        ctrl.Width = New Global.System.Web.UI.WebControls.Unit(300.0R, Global.System.Web.UI.WebControls.UnitType.Pixel)
        ' A disabled input is shown greyed out and browsers do not submit its value. Whatever it
        ' displays has to be set by server code, not typed by the user.
        ctrl.Enabled = False

        Return ctrl
    End Function

    ''' <summary>
    ''' Sender email box: same width, skin and Length attribute as the phone box, and also disabled.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControluxEmail() As Global.System.Web.UI.WebControls.TextBox
        Dim ctrl As Global.System.Web.UI.WebControls.TextBox

        ctrl = New Global.System.Web.UI.WebControls.TextBox
        Me.uxEmail = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.CssClass = "form-control"
        ctrl.ID = "uxEmail"
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("Length", "100")
        ctrl.Width = New Global.System.Web.UI.WebControls.Unit(300.0R, Global.System.Web.UI.WebControls.UnitType.Pixel)
        ' Disabled for the same reason as the phone box: the user can read the value but not post
        ' a change to it.
        ctrl.Enabled = False

        Return ctrl
    End Function

    ''' <summary>
    ''' Sender IBAN box. It differs from the neighbouring boxes by its percentage width.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControluxDebIBAN() As Global.System.Web.UI.WebControls.TextBox
        Dim ctrl As Global.System.Web.UI.WebControls.TextBox

        ctrl = New Global.System.Web.UI.WebControls.TextBox
        Me.uxDebIBAN = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.CssClass = "form-control"
        ctrl.ID = "uxDebIBAN"
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("Length", "100")
        ' 99.5 percent of the containing cell rather than a pixel count, so the box widens with
        ' the table.
        ctrl.Width = New Global.System.Web.UI.WebControls.Unit(99.5R, Global.System.Web.UI.WebControls.UnitType.Percentage)
        ' Read-only for the user, like the phone and email boxes.
        ctrl.Enabled = False

        Return ctrl
    End Function

    ''' <summary>
    ''' Description box. Enabled is never set here, so it keeps the TextBox default and stays
    ''' editable.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControluxDescription() As Global.System.Web.UI.WebControls.TextBox
        Dim ctrl As Global.System.Web.UI.WebControls.TextBox

        ctrl = New Global.System.Web.UI.WebControls.TextBox
        Me.uxDescription = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.CssClass = "form-control"
        ctrl.ID = "uxDescription"
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("Length", "100")
        ctrl.Width = New Global.System.Web.UI.WebControls.Unit(99.5R, Global.System.Web.UI.WebControls.UnitType.Percentage)

        Return ctrl
    End Function

    ''' <summary>
    ''' Label cell for the From Amount field. It is styled bold and given a fixed 150-pixel width to
    ''' line up with the other label cells.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control29() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim __parser As Global.System.Web.UI.IParserAccessor

        ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "bold")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align: left; width: 150px")
        __parser = CType(ctrl, Global.System.Web.UI.IParserAccessor)
        ' The literal holds the caption plus a red asterisk span marking the field as required.
        ' Its line breaks and spaces are rendered as they stand inside the cell.
        __parser.AddParsedSubObject((New Global.System.Web.UI.LiteralControl("From Amount:" & vbCrLf & "                                     <span style=""color: #ff0000"">*</span>" & vbCrLf & "                                        ")))

        Return ctrl
    End Function

    ''' <summary>
    ''' Amount box that sits inside the hidden From row built by __BuildControl__control27.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControluxFromAmount() As Global.System.Web.UI.WebControls.TextBox
        Dim ctrl As Global.System.Web.UI.WebControls.TextBox

        ctrl = New Global.System.Web.UI.WebControls.TextBox
        Me.uxFromAmount = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.CssClass = "form-control"
        ctrl.ID = "uxFromAmount"
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("Length", "100")
        ctrl.Width = New Global.System.Web.UI.WebControls.Unit(300.0R, Global.System.Web.UI.WebControls.UnitType.Pixel)
        ' Adds a client-side keypress handler. Returning false from a keypress handler cancels
        ' that key, so MaskMoney's result decides which keystrokes reach the box.
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("onkeypress", "return MaskMoney(event);")

        Return ctrl
    End Function

    ''' <summary>
    ''' Input cell for the From Amount field. The text box sits between two whitespace literals.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control30() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As Global.System.Web.UI.WebControls.TextBox
        Dim __parser As Global.System.Web.UI.IParserAccessor

        ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align: left; width: 300px")
        __parser = CType(ctrl, Global.System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject((New Global.System.Web.UI.LiteralControl(vbCrLf & "                                            ")))
        ' The nested builder runs here, and this is the point at which uxFromAmount gets assigned.
        ' The three AddParsedSubObject calls fix the child order as whitespace, text box,
        ' whitespace.
        __ctrl = Me.__BuildControluxFromAmount()
        __parser.AddParsedSubObject(__ctrl)
        __parser.AddParsedSubObject((New Global.System.Web.UI.LiteralControl(vbCrLf & "                                        ")))

        Return ctrl
    End Function

    ''' <summary>
    ''' Label cell for From Currency, with the same bold style, width and required-marker literal as
    ''' the From Amount label.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control31() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim __parser As Global.System.Web.UI.IParserAccessor

        ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "bold")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align: left; width: 150px")
        __parser = CType(ctrl, Global.System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject((New Global.System.Web.UI.LiteralControl("From Currency:" & vbCrLf & "                                     <span style=""color: #ff0000"">*</span>" & vbCrLf & "                                        ")))

        Return ctrl
    End Function

    ''' <summary>
    ''' The only item the list has at build time. Only Text is set, and ListItem.Value falls back to
    ''' Text when no value was given, so choosing it posts the value "Select".
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control34() As Global.System.Web.UI.WebControls.ListItem
        Dim ctrl As Global.System.Web.UI.WebControls.ListItem
        ctrl = New Global.System.Web.UI.WebControls.ListItem()

        ctrl.Text = "Select"

        Return ctrl
    End Function

    ''' <summary>
    ''' Adds the "Select" item to whichever item collection the caller passes in. Here that is
    ''' uxFromCurrency.Items.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Sub __BuildControl__control33(ByVal __ctrl As Global.System.Web.UI.WebControls.ListItemCollection)
        Dim listItem As Global.System.Web.UI.WebControls.ListItem

        listItem = Me.__BuildControl__control34()
        __ctrl.Add(listItem)
    End Sub

    ''' <summary>
    ''' From-currency drop-down, seeded with one "Select" entry.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControluxFromCurrency() As Global.System.Web.UI.WebControls.DropDownList
        Dim ctrl As Global.System.Web.UI.WebControls.DropDownList

        ctrl = New Global.System.Web.UI.WebControls.DropDownList
        Me.uxFromCurrency = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxFromCurrency"
        ctrl.CssClass = "form-control"
        ' Changing the selection does not post back. The chosen value is only read when another
        ' control, such as the Next button, submits the form.
        ctrl.AutoPostBack = False
        ' With AppendDataBoundItems True, the "Select" item stays at index 0 when server code
        ' later data-binds the list. With False, DataBind would clear it and leave only the bound
        ' items.
        ctrl.AppendDataBoundItems = True
        ctrl.Width = New Global.System.Web.UI.WebControls.Unit(300.0R, Global.System.Web.UI.WebControls.UnitType.Pixel)
        ' The items are seeded while the control is built, so the placeholder exists before any
        ' data binding that can happen later in the page life cycle.
        Call Me.__BuildControl__control33(ctrl.Items)

        Return ctrl
    End Function

    ''' <summary>
    ''' Right-aligned input cell holding the from-currency drop-down between whitespace literals.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control32() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As Global.System.Web.UI.WebControls.DropDownList
        Dim __parser As Global.System.Web.UI.IParserAccessor

        ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align: Right; width: 300px")
        __parser = CType(ctrl, Global.System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject((New Global.System.Web.UI.LiteralControl(vbCrLf & "                                            ")))
        __ctrl = Me.__BuildControluxFromCurrency()
        __parser.AddParsedSubObject(__ctrl)
        __parser.AddParsedSubObject((New Global.System.Web.UI.LiteralControl(vbCrLf & "                                        ")))

        Return ctrl
    End Function

    ''' <summary>
    ''' Fills the given row's cell collection with four cells in this order: amount label, amount
    ''' input, currency label, currency input. Reordering these calls reorders the columns.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Sub __BuildControl__control28(ByVal __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCellCollection)
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell

        ctrl = Me.__BuildControl__control29()
        __ctrl.Add(ctrl)

        ctrl = Me.__BuildControl__control30()
        __ctrl.Add(ctrl)

        ctrl = Me.__BuildControl__control31()
        __ctrl.Add(ctrl)

        ctrl = Me.__BuildControl__control32()
        __ctrl.Add(ctrl)
    End Sub

    ''' <summary>
    ''' Builds the row that holds the From Amount and From Currency fields.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control27() As Global.System.Web.UI.HtmlControls.HtmlTableRow
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlTableRow

        ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableRow
        ' With Visible False, the row and all four of its cells produce no HTML. uxFromAmount and
        ' uxFromCurrency therefore exist on the server but are never sent to the browser or posted
        ' back.
        ctrl.Visible = False

        ' The cells are built even though the row is hidden, so the uxFromAmount and
        ' uxFromCurrency fields are still assigned and server code can read them without meeting
        ' an empty field.
        Call Me.__BuildControl__control28(ctrl.Cells)

        Return ctrl
    End Function

    ''' <summary>
    ''' To-amount box. It has the same key filter as the from amount, plus a length cap.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControluxToAmount() As Global.System.Web.UI.WebControls.TextBox
        Dim ctrl As Global.System.Web.UI.WebControls.TextBox

        ctrl = New Global.System.Web.UI.WebControls.TextBox
        Me.uxToAmount = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.CssClass = "form-control"
        ctrl.ID = "uxToAmount"
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("Length", "100")
        ctrl.Width = New Global.System.Web.UI.WebControls.Unit(300.0R, Global.System.Web.UI.WebControls.UnitType.Pixel)
        ' Same MaskMoney keypress filter as uxFromAmount. The return value decides whether the key
        ' is kept.
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("onkeypress", "return MaskMoney(event);")
        ' MaxLength is rendered as the input's maxlength, so the browser stops accepting
        ' characters after 12. For example, typing 1234567890.12 (13 characters) leaves
        ' 1234567890.1 in the box.
        ctrl.MaxLength = 12

        Return ctrl
    End Function

    ''' <summary>
    ''' Placeholder item for the to-currency list. Its value falls back to the text "Select", as
    ''' with the from-currency list.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control36() As Global.System.Web.UI.WebControls.ListItem
        Dim ctrl As Global.System.Web.UI.WebControls.ListItem
        ctrl = New Global.System.Web.UI.WebControls.ListItem()

        ctrl.Text = "Select"

        Return ctrl
    End Function

    ''' <summary>
    ''' Seeds uxToCurrency.Items with that single placeholder.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Sub __BuildControl__control35(ByVal __ctrl As Global.System.Web.UI.WebControls.ListItemCollection)
        Dim listItem As Global.System.Web.UI.WebControls.ListItem

        listItem = Me.__BuildControl__control36()
        __ctrl.Add(listItem)
    End Sub

    ''' <summary>
    ''' To-currency drop-down. It mirrors uxFromCurrency: no auto postback, and AppendDataBoundItems
    ''' keeps "Select" first after data binding.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControluxToCurrency() As Global.System.Web.UI.WebControls.DropDownList
        Dim ctrl As Global.System.Web.UI.WebControls.DropDownList

        ctrl = New Global.System.Web.UI.WebControls.DropDownList
        Me.uxToCurrency = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxToCurrency"
        ctrl.CssClass = "form-control"
        ctrl.AutoPostBack = False
        ctrl.AppendDataBoundItems = True
        ctrl.Width = New Global.System.Web.UI.WebControls.Unit(300.0R, Global.System.Web.UI.WebControls.UnitType.Pixel)
        Call Me.__BuildControl__control35(ctrl.Items)

        Return ctrl
    End Function

    ''' <summary>
    ''' Placeholder item for the sending-reason list.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control38() As Global.System.Web.UI.WebControls.ListItem
        Dim ctrl As Global.System.Web.UI.WebControls.ListItem
        ctrl = New Global.System.Web.UI.WebControls.ListItem()

        ctrl.Text = "Select"

        Return ctrl
    End Function

    ''' <summary>
    ''' Seeds uxSendingReason.Items with the placeholder.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Sub __BuildControl__control37(ByVal __ctrl As Global.System.Web.UI.WebControls.ListItemCollection)
        Dim listItem As Global.System.Web.UI.WebControls.ListItem

        listItem = Me.__BuildControl__control38()
        __ctrl.Add(listItem)
    End Sub

    ''' <summary>
    ''' Sending-reason drop-down. Like the currency lists it does not post back, but it takes a
    ''' percentage width.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControluxSendingReason() As Global.System.Web.UI.WebControls.DropDownList
        Dim ctrl As Global.System.Web.UI.WebControls.DropDownList

        ctrl = New Global.System.Web.UI.WebControls.DropDownList
        Me.uxSendingReason = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxSendingReason"
        ctrl.CssClass = "form-control"
        ctrl.AutoPostBack = False
        ctrl.AppendDataBoundItems = True
        ' 99.5 percent width, so it fills the cell the way the description box does.
        ctrl.Width = New Global.System.Web.UI.WebControls.Unit(99.5R, Global.System.Web.UI.WebControls.UnitType.Percentage)
        Call Me.__BuildControl__control37(ctrl.Items)

        Return ctrl
    End Function

    ''' <summary>
    ''' Client transaction id box, built with the standard skin, class, Length attribute and
    ''' 300-pixel width.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControluxClientTrId() As Global.System.Web.UI.WebControls.TextBox
        Dim ctrl As Global.System.Web.UI.WebControls.TextBox

        ctrl = New Global.System.Web.UI.WebControls.TextBox
        Me.uxClientTrId = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.CssClass = "form-control"
        ctrl.ID = "uxClientTrId"
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("Length", "100")
        ctrl.Width = New Global.System.Web.UI.WebControls.Unit(300.0R, Global.System.Web.UI.WebControls.UnitType.Pixel)

        Return ctrl
    End Function

    ''' <summary>
    ''' Cell wrapping uxClientTrId.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control39() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As Global.System.Web.UI.WebControls.TextBox
        Dim __parser As Global.System.Web.UI.IParserAccessor

        ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align: left; width: 300px")
        ' A hidden cell renders nothing, including its text box. The visible row therefore starts
        ' with the Note label cell that the panel builder adds right after this cell.
        ctrl.Visible = False
        __parser = CType(ctrl, Global.System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject((New Global.System.Web.UI.LiteralControl(vbCrLf & "                                            ")))
        __ctrl = Me.__BuildControluxClientTrId()
        __parser.AddParsedSubObject(__ctrl)
        __parser.AddParsedSubObject((New Global.System.Web.UI.LiteralControl(vbCrLf & "                                        ")))

        Return ctrl
    End Function

    ''' <summary>
    ''' Note box, editable and 300 pixels wide. Its label cell is written as an inline literal in
    ''' the panel builder, not as a separate builder.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControluxNote() As Global.System.Web.UI.WebControls.TextBox
        Dim ctrl As Global.System.Web.UI.WebControls.TextBox

        ctrl = New Global.System.Web.UI.WebControls.TextBox
        Me.uxNote = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.CssClass = "form-control"
        ctrl.ID = "uxNote"
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("Length", "100")
        ctrl.Width = New Global.System.Web.UI.WebControls.Unit(300.0R, Global.System.Web.UI.WebControls.UnitType.Pixel)

        Return ctrl
    End Function

    ''' <summary>
    ''' Check box with empty Text. Its visible caption "OUR" comes from the literal that the panel
    ''' builder adds immediately after it.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControluxOUR() As Global.System.Web.UI.WebControls.CheckBox
        Dim ctrl As Global.System.Web.UI.WebControls.CheckBox

        ctrl = New Global.System.Web.UI.WebControls.CheckBox
        Me.uxOUR = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxOUR"
        ctrl.Text = ""
        ' No auto postback, so ticking the box only takes effect on the next form submit.
        ctrl.AutoPostBack = False

        Return ctrl
    End Function

    ''' <summary>
    ''' Second check box, also with empty Text and no auto postback. Its caption is part of the
    ''' resource markup that follows it in the panel.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControluxExpress() As Global.System.Web.UI.WebControls.CheckBox
        Dim ctrl As Global.System.Web.UI.WebControls.CheckBox

        ctrl = New Global.System.Web.UI.WebControls.CheckBox
        Me.uxExpress = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxExpress"
        ctrl.Text = ""
        ctrl.AutoPostBack = False

        Return ctrl
    End Function

    ''' <summary>
    ''' Next button for the sender step. CausesValidation is left at the Button default of true, so
    ''' the page's validators run before its click is handled.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControluxNextSender() As Global.System.Web.UI.WebControls.Button
        Dim ctrl As Global.System.Web.UI.WebControls.Button

        ctrl = New Global.System.Web.UI.WebControls.Button
        Me.uxNextSender = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxNextSender"
        ctrl.CssClass = "btn btn-default"
        ctrl.Text = "Next"

        Return ctrl
    End Function

    ''' <summary>
    ''' Cancel button for the sender step.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControluxCancelSender() As Global.System.Web.UI.WebControls.Button
        Dim ctrl As Global.System.Web.UI.WebControls.Button

        ctrl = New Global.System.Web.UI.WebControls.Button
        Me.uxCancelSender = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxCancelSender"
        ctrl.CssClass = "btn btn-default"
        ' With CausesValidation False, the click is processed even when required fields are empty
        ' or invalid.
        ctrl.CausesValidation = False
        ctrl.Text = "Cancel"
        ' Hidden at build time, so it renders nothing until server code sets Visible to True.
        ctrl.Visible = False

        Return ctrl
    End Function

    ''' <summary>
    ''' Root builder of the sender section. It creates the panel and then alternates static markup
    ''' with every sender field, in the order the fields appear on screen.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControluxSenderPnl() As Global.System.Web.UI.WebControls.Panel
        Dim ctrl As Global.System.Web.UI.WebControls.Panel
        Dim __parser As Global.System.Web.UI.IParserAccessor

        ctrl = New Global.System.Web.UI.WebControls.Panel
        Me.uxSenderPnl = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxSenderPnl"
        ctrl.Visible = True
        ' Setting GroupingText makes the Panel render as a fieldset with this text as its legend.
        ctrl.GroupingText = "International Wire Transfer : Sender"
        __parser = CType(ctrl, Global.System.Web.UI.IParserAccessor)
        ' CreateResourceBasedLiteralControl takes a slice of static markup stored in a resource,
        ' given by offset and length. The slices follow on from each other: 0+530=530 is the next
        ' offset, 530+407=937, 937+495=1432, and so on, up to the last slice at 7967+412=8379.
        ' Editing any slice means the offsets after it must stay consistent.
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(0, 530, True))
        Dim __ctrl1 As Global.System.Web.UI.WebControls.TextBox
        __ctrl1 = Me.__BuildControluxIDSender()
        __parser.AddParsedSubObject(__ctrl1)
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(530, 407, True))
        Dim __ctrl2 As Global.System.Web.UI.WebControls.TextBox
        __ctrl2 = Me.__BuildControluxIdTypeSender()
        __parser.AddParsedSubObject(__ctrl2)
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(937, 495, True))
        Dim __ctrl3 As Global.System.Web.UI.WebControls.TextBox
        __ctrl3 = Me.__BuildControluxCompanyNameSender()
        __parser.AddParsedSubObject(__ctrl3)
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(1432, 494, True))
        Dim __ctrl4 As Global.System.Web.UI.WebControls.TextBox
        __ctrl4 = Me.__BuildControluxFNameSender()
        __parser.AddParsedSubObject(__ctrl4)
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(1926, 409, True))
        Dim __ctrl5 As Global.System.Web.UI.WebControls.TextBox
        __ctrl5 = Me.__BuildControluxLNameSender()
        __parser.AddParsedSubObject(__ctrl5)
        ' From offset 2335 onward, the literal order continues to decide where each field sits
        ' among the table cells defined by the static markup.
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(2335, 373, True))
        Dim __ctrl6 As Global.ASP.usercontrols_tssipldatepicker_ascx
        ' This child is a user control rather than a text box, but it is added in exactly the same
        ' way.
        __ctrl6 = Me.__BuildControluxDOB()
        __parser.AddParsedSubObject(__ctrl6)
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(2708, 289, True))
        Dim __ctrl7 As Global.System.Web.UI.WebControls.DropDownList
        __ctrl7 = Me.__BuildControluxGender()
        __parser.AddParsedSubObject(__ctrl7)
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(2997, 491, True))
        Dim __ctrl8 As Global.System.Web.UI.WebControls.DropDownList
        __ctrl8 = Me.__BuildControluxCountry()
        __parser.AddParsedSubObject(__ctrl8)
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(3488, 404, True))
        Dim __ctrl9 As Global.System.Web.UI.WebControls.TextBox
        __ctrl9 = Me.__BuildControluxCity()
        __parser.AddParsedSubObject(__ctrl9)
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(3892, 420, True))
        Dim __ctrl10 As Global.System.Web.UI.WebControls.TextBox
        __ctrl10 = Me.__BuildControluxPostCode()
        __parser.AddParsedSubObject(__ctrl10)
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(4312, 408, True))
        Dim __ctrl11 As Global.System.Web.UI.WebControls.TextBox
        __ctrl11 = Me.__BuildControluxAddress()
        __parser.AddParsedSubObject(__ctrl11)
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(4720, 493, True))
        Dim __ctrl12 As Global.System.Web.UI.WebControls.TextBox
        __ctrl12 = Me.__BuildControluxPhone()
        __parser.AddParsedSubObject(__ctrl12)
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(5213, 290, True))
        Dim __ctrl13 As Global.System.Web.UI.WebControls.TextBox
        __ctrl13 = Me.__BuildControluxEmail()
        __parser.AddParsedSubObject(__ctrl13)
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(5503, 497, True))
        Dim __ctrl14 As Global.System.Web.UI.WebControls.TextBox
        __ctrl14 = Me.__BuildControluxDebIBAN()
        __parser.AddParsedSubObject(__ctrl14)
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(6000, 377, True))
        Dim __ctrl15 As Global.System.Web.UI.WebControls.TextBox
        ' The last control of the visible sender rows before the hidden From row.
        __ctrl15 = Me.__BuildControluxDescription()
        __parser.AddParsedSubObject(__ctrl15)
        ' This inline literal closes the cell and row left open by the preceding markup. The
        ' hidden row from __BuildControl__control27 is then inserted as a standalone row.
        __parser.AddParsedSubObject((New Global.System.Web.UI.LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                    </tr>" & vbCrLf & vbCrLf & "                                    ")))
        Dim __ctrl16 As Global.System.Web.UI.HtmlControls.HtmlTableRow
        __ctrl16 = Me.__BuildControl__control27()
        __parser.AddParsedSubObject(__ctrl16)
        ' Resource markup resumes at offset 6377, which is exactly where the previous slice
        ' (6000+377) ended. The inline literals in between do not consume any resource offsets.
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(6377, 401, True))
        Dim __ctrl17 As Global.System.Web.UI.WebControls.TextBox
        __ctrl17 = Me.__BuildControluxToAmount()
        __parser.AddParsedSubObject(__ctrl17)
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(6778, 409, True))
        Dim __ctrl18 As Global.System.Web.UI.WebControls.DropDownList
        __ctrl18 = Me.__BuildControluxToCurrency()
        __parser.AddParsedSubObject(__ctrl18)
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(7187, 499, True))
        Dim __ctrl19 As Global.System.Web.UI.WebControls.DropDownList
        __ctrl19 = Me.__BuildControluxSendingReason()
        __parser.AddParsedSubObject(__ctrl19)
        ' Closes the sending-reason row and opens a new row. Its first child is the hidden
        ' client-id cell, followed by the inline Note cells.
        __parser.AddParsedSubObject((New Global.System.Web.UI.LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                    </tr>" & vbCrLf & vbCrLf & "                                    <tr>" & vbCrLf & "                                        " & vbCrLf & "                                        ")))
        Dim __ctrl20 As Global.System.Web.UI.HtmlControls.HtmlTableCell
        __ctrl20 = Me.__BuildControl__control39()
        __parser.AddParsedSubObject(__ctrl20)
        ' Writes the Note label cell and opens the input cell that uxNote is added into. The
        ' matching close tag is in the following resource slice.
        __parser.AddParsedSubObject((New Global.System.Web.UI.LiteralControl(vbCrLf & "                                        <td class=""bold"" style=""text-align: left; width: 150px"">Note: </td>" & vbCrLf & "                                        <td style=""text-align: Right; width: 300px"">" & vbCrLf & "                                            ")))
        Dim __ctrl21 As Global.System.Web.UI.WebControls.TextBox
        __ctrl21 = Me.__BuildControluxNote()
        __parser.AddParsedSubObject(__ctrl21)
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(7686, 281, True))
        Dim __ctrl22 As Global.System.Web.UI.WebControls.CheckBox
        __ctrl22 = Me.__BuildControluxOUR()
        __parser.AddParsedSubObject(__ctrl22)
        ' Supplies the "OUR" caption shown next to the uxOUR check box, which has empty Text.
        __parser.AddParsedSubObject((New Global.System.Web.UI.LiteralControl(vbCrLf & "                                            OUR " & vbCrLf & "                                            ")))
        Dim __ctrl23 As Global.System.Web.UI.WebControls.CheckBox
        __ctrl23 = Me.__BuildControluxExpress()
        __parser.AddParsedSubObject(__ctrl23)
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(7967, 412, True))
        Dim __ctrl24 As Global.System.Web.UI.WebControls.Button
        __ctrl24 = Me.__BuildControluxNextSender()
        __parser.AddParsedSubObject(__ctrl24)
        ' Only whitespace separates the Next and Cancel buttons, so both share one cell.
        __parser.AddParsedSubObject((New Global.System.Web.UI.LiteralControl(vbCrLf & "                                            ")))
        Dim __ctrl25 As Global.System.Web.UI.WebControls.Button
        __ctrl25 = Me.__BuildControluxCancelSender()
        __parser.AddParsedSubObject(__ctrl25)
        ' Closes the last cell, row and table. Because the earlier markup leaves them open, this
        ' must stay the final child added to the panel.
        __parser.AddParsedSubObject((New Global.System.Web.UI.LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                    </tr>" & vbCrLf & "                                </table>" & vbCrLf & "                            ")))

        Return ctrl
    End Function

    ''' <summary>
    ''' Placeholder item for the recipient list. Its value falls back to the text "Select".
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control41() As Global.System.Web.UI.WebControls.ListItem
        Dim ctrl As Global.System.Web.UI.WebControls.ListItem
        ctrl = New Global.System.Web.UI.WebControls.ListItem()

        ctrl.Text = "Select"

        Return ctrl
    End Function

    ''' <summary>
    ''' Seeds uxRecipient.Items with that placeholder.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Sub __BuildControl__control40(ByVal __ctrl As Global.System.Web.UI.WebControls.ListItemCollection)
        Dim listItem As Global.System.Web.UI.WebControls.ListItem

        listItem = Me.__BuildControl__control41()
        __ctrl.Add(listItem)
    End Sub

    ''' <summary>
    ''' Recipient drop-down. Unlike the sender lists, it posts back as soon as the selection
    ''' changes.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControluxRecipient() As Global.System.Web.UI.WebControls.DropDownList
        Dim ctrl As Global.System.Web.UI.WebControls.DropDownList

        ctrl = New Global.System.Web.UI.WebControls.DropDownList
        Me.uxRecipient = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxRecipient"
        ctrl.CssClass = "form-control"
        ' AutoPostBack True submits the form on every selection change, so server code can react
        ' before any button is pressed.
        ctrl.AutoPostBack = True
        ' Keeps "Select" at the top when the recipient list is data-bound.
        ctrl.AppendDataBoundItems = True
        ctrl.Width = New Global.System.Web.UI.WebControls.Unit(300.0R, Global.System.Web.UI.WebControls.UnitType.Pixel)
        Call Me.__BuildControl__control40(ctrl.Items)

        Return ctrl
    End Function

    ''' <summary>
    ''' Add New Recipient button. CausesValidation stays at its default of true, so validators run
    ''' on click.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControluxAddRecipient() As Global.System.Web.UI.WebControls.Button
        Dim ctrl As Global.System.Web.UI.WebControls.Button

        ctrl = New Global.System.Web.UI.WebControls.Button
        Me.uxAddRecipient = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxAddRecipient"
        ctrl.CssClass = "btn btn-default"
        ctrl.Text = "Add New Recipient"

        Return ctrl
    End Function

    ''' <summary>
    ''' Placeholder item for the recipient-bank list.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control43() As Global.System.Web.UI.WebControls.ListItem
        Dim ctrl As Global.System.Web.UI.WebControls.ListItem
        ctrl = New Global.System.Web.UI.WebControls.ListItem()

        ctrl.Text = "Select"

        Return ctrl
    End Function

    ''' <summary>
    ''' Seeds uxRecipientBank.Items with that placeholder.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Sub __BuildControl__control42(ByVal __ctrl As Global.System.Web.UI.WebControls.ListItemCollection)
        Dim listItem As Global.System.Web.UI.WebControls.ListItem

        listItem = Me.__BuildControl__control43()
        __ctrl.Add(listItem)
    End Sub

    ''' <summary>
    ''' Recipient-bank drop-down. Like uxRecipient, it posts back on every selection change and
    ''' keeps its "Select" entry through data binding.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControluxRecipientBank() As Global.System.Web.UI.WebControls.DropDownList
        Dim ctrl As Global.System.Web.UI.WebControls.DropDownList

        ctrl = New Global.System.Web.UI.WebControls.DropDownList
        Me.uxRecipientBank = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxRecipientBank"
        ctrl.CssClass = "form-control"
        ctrl.AutoPostBack = True
        ctrl.AppendDataBoundItems = True
        ctrl.Width = New Global.System.Web.UI.WebControls.Unit(300.0R, Global.System.Web.UI.WebControls.UnitType.Pixel)
        Call Me.__BuildControl__control42(ctrl.Items)

        Return ctrl
    End Function

    ''' <summary>
    ''' Add New Recipients Bank button, with the same default button class and default validation
    ''' behaviour as the add-recipient button.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControluxAddRecipientBank() As Global.System.Web.UI.WebControls.Button
        Dim ctrl As Global.System.Web.UI.WebControls.Button

        ctrl = New Global.System.Web.UI.WebControls.Button
        Me.uxAddRecipientBank = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxAddRecipientBank"
        ctrl.CssClass = "btn btn-default"
        ctrl.Text = "Add New Recipients Bank"

        Return ctrl
    End Function

    ''' <summary>
    ''' Receiver id box. It is disabled, so the value shown must be set on the server and is not
    ''' posted back by the browser.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControluxIDReceiver() As Global.System.Web.UI.WebControls.TextBox
        Dim ctrl As Global.System.Web.UI.WebControls.TextBox

        ctrl = New Global.System.Web.UI.WebControls.TextBox
        Me.uxIDReceiver = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.CssClass = "form-control"
        ctrl.ID = "uxIDReceiver"
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("Length", "100")
        ctrl.Width = New Global.System.Web.UI.WebControls.Unit(300.0R, Global.System.Web.UI.WebControls.UnitType.Pixel)
        ctrl.Enabled = False

        Return ctrl
    End Function

    ''' <summary>
    ''' Receiver id-type box, disabled in the same way as the receiver id.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControluxIDTypeReceiver() As Global.System.Web.UI.WebControls.TextBox
        Dim ctrl As Global.System.Web.UI.WebControls.TextBox

        ctrl = New Global.System.Web.UI.WebControls.TextBox
        Me.uxIDTypeReceiver = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.CssClass = "form-control"
        ctrl.ID = "uxIDTypeReceiver"
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("Length", "100")
        ctrl.Width = New Global.System.Web.UI.WebControls.Unit(300.0R, Global.System.Web.UI.WebControls.UnitType.Pixel)
        ctrl.Enabled = False

        Return ctrl
    End Function

    ''' <summary>
    ''' Receiver company name. It is disabled and uses the 99.5 percent width, so it spans its cell.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControluxCompanyNameReceiver() As Global.System.Web.UI.WebControls.TextBox
        Dim ctrl As Global.System.Web.UI.WebControls.TextBox

        ctrl = New Global.System.Web.UI.WebControls.TextBox
        Me.uxCompanyNameReceiver = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.CssClass = "form-control"
        ctrl.ID = "uxCompanyNameReceiver"
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("Length", "100")
        ctrl.Width = New Global.System.Web.UI.WebControls.Unit(99.5R, Global.System.Web.UI.WebControls.UnitType.Percentage)
        ctrl.Enabled = False

        Return ctrl
    End Function

    ''' <summary>
    ''' Receiver first name. It is disabled, 300 pixels wide, and follows the same
    ''' skin-then-properties order as every other builder here.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControluxFnameReceiver() As Global.System.Web.UI.WebControls.TextBox
        Dim ctrl As Global.System.Web.UI.WebControls.TextBox

        ctrl = New Global.System.Web.UI.WebControls.TextBox
        Me.uxFnameReceiver = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.CssClass = "form-control"
        ctrl.ID = "uxFnameReceiver"
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("Length", "100")
        ctrl.Width = New Global.System.Web.UI.WebControls.Unit(300.0R, Global.System.Web.UI.WebControls.UnitType.Pixel)
        ctrl.Enabled = False

        Return ctrl
    End Function

End Class
End Namespace
