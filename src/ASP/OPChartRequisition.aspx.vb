' Builds the whole server control tree and static HTML of the ~/OP/OPChartRequisition.aspx page on
' top of the OP_OPChartRequisition base class, filling the base-class fields such as txtOutlet,
' RptAddItems and btnSave as it goes. FrameworkInitialize starts the chain: __BuildControlTree
' creates the form, and the form builds the ScriptManager, the progress indicator and the
' UpdatePanel. The panel's content template builds the header inputs, the two repeaters and the
' button bar. Long runs of static markup are cut by offset and length from one shared string
' resource, so that resource must be attached before any builder runs.
Namespace ASP
    ''' <summary>
    ''' Page class that the framework instantiates for each request to the page. Implementing
    ''' IRequiresSessionState gives the request read and write access to session state. Every
    ''' control it builds is stored into fields declared on the base class, so the base class's code
    ''' must run after FrameworkInitialize has filled them.
    ''' </summary>
    Public Class op_opchartrequisition_aspx
        Inherits Global.OP_OPChartRequisition
        Implements Global.System.Web.SessionState.IRequiresSessionState

        ''' <summary>
        ''' Shared by every instance of the page. It is set after the first constructor call, so the
        ''' resource read and the dependency wrapping in New happen only once per application
        ''' domain.
        ''' </summary>
        Private Shared __initialized As Boolean

        ''' <summary>
        ''' The page's string resource, read once by the first constructor. FrameworkInitialize
        ''' later points each instance at it, and every CreateResourceBasedLiteralControl call
        ''' slices static markup out of it.
        ''' </summary>
        Private Shared __stringResource As Object

        ''' <summary>
        ''' Wrapped list of the two source files the page depends on. It is built once in New and
        ''' attached to each instance in FrameworkInitialize.
        ''' </summary>
        Private Shared __fileDependencies As Object

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Sub New()
            MyBase.New()
            ' The framework resolves relative URLs on this page's controls against this path. For
            ' example, "../Img/Edit.png" on a row button resolves from ~/OP/ to ~/Img/Edit.png.
            Me.AppRelativeVirtualPath = "~/OP/OPChartRequisition.aspx"
            ' Only the first instance reaches this block. Later instances reuse the shared
            ' resource and dependency list, so the constructor does not re-read them on every
            ' request.
            If Not __initialized Then
                __stringResource = Me.ReadStringResource()
                ' In VB, an upper bound of 1 gives two elements: the markup file and its code
                ' file.
                Dim dependencies(1) As String
                dependencies(0) = "~/OP/OPChartRequisition.aspx"
                dependencies(1) = "~/OP/OPChartRequisition.aspx.vb"
                ' Both paths are handed to the framework as dependencies, so it can track changes
                ' to either file.
                __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
        End Sub

        ''' <summary>
        ''' Returning False turns off automatic wiring of handlers by name, such as Page_Load. Page
        ''' events are raised only to handlers attached explicitly, for example through Handles
        ''' clauses in the base class.
        ''' </summary>
        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControlScriptManager1() As Global.System.Web.UI.ScriptManager
            Dim __ctrl As Global.System.Web.UI.ScriptManager
            __ctrl = New Global.System.Web.UI.ScriptManager()
            ' The ScriptManager is stored in the base-class field so code-behind can reach it. It
            ' has to exist on the page for the UpdatePanel and UpdateProgress built later to work.
            Me.ScriptManager1 = __ctrl
            __ctrl.ID = "ScriptManager1"
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Sub __BuildControl__control2(ByVal __ctrl As Global.System.Web.UI.Control)
            Dim __parser As Global.System.Web.UI.IParserAccessor = CType(__ctrl, Global.System.Web.UI.IParserAccessor)
            ' The progress template holds only this static div with its waiting text. It carries
            ' no server controls, so nothing in it can be addressed from code.
            __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                <div class=""divLoadStatus"">" & vbCrLf & "                    Processing.. Please Wait...</div>" & vbCrLf & "            "))
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControldivLoadMessage() As Global.System.Web.UI.UpdateProgress
            Dim __ctrl As Global.System.Web.UI.UpdateProgress
            __ctrl = New Global.System.Web.UI.UpdateProgress()
            Me.divLoadMessage = __ctrl
            ' Wrapping __BuildControl__control2 in a CompiledTemplateBuilder defers building the
            ' template's content until the UpdateProgress instantiates it. Each instantiation
            ' calls the method again on a fresh container.
            __ctrl.ProgressTemplate = New Global.System.Web.UI.CompiledTemplateBuilder(New Global.System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control2))
            __ctrl.ID = "divLoadMessage"
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControltxtuser() As Global.System.Web.UI.HtmlControls.HtmlInputText
            Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputText
            __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputText()
            Me.txtuser = __ctrl
            ' Setting TemplateControl to the page ties the control to this page. The framework
            ' uses it when resolving relative paths and related lookups for the control.
            __ctrl.TemplateControl = Me
            CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
            ' Disabled renders the disabled attribute. Browsers do not submit disabled inputs, so
            ' on postback this field's value comes from view state or server code and never from
            ' what the user sees.
            __ctrl.Disabled = True
            __ctrl.ID = "txtuser"
            CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 18%")
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControltxtMsgDate() As Global.System.Web.UI.HtmlControls.HtmlInputText
            Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputText
            __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputText()
            Me.txtMsgDate = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
            ' Same treatment as txtuser: display-only, so the server must set the value on each
            ' render path where it matters.
            __ctrl.Disabled = True
            __ctrl.ID = "txtMsgDate"
            CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 49.6%")
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControltxtOutlet() As Global.System.Web.UI.HtmlControls.HtmlInputText
            Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputText
            __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputText()
            Me.txtOutlet = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
            ' MaxLength is rendered as the maxlength attribute, so the 10-character limit is
            ' enforced only in the browser. Posted values can still be longer.
            __ctrl.MaxLength = 10
            __ctrl.ID = "txtOutlet"
            ' The class list is rendered as written. "Mandatory" also appears on the footer
            ' patient fields, so any script or style keyed on that class covers all of them.
            CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "NewText Mandatory")
            CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "Outlet")
            CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 25%")
            CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("autocomplete", "off")
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControlhidOutCode() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
            Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden
            __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden()
            ' Hidden input paired with txtOutlet. Its value round-trips through the form post, so
            ' server code reads it back from hidOutCode.Value.
            Me.hidOutCode = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hidOutCode"
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Sub __BuildControl__control4(ByVal __ctrl As Global.System.Web.UI.Control)
            Dim __parser As Global.System.Web.UI.IParserAccessor = CType(__ctrl, Global.System.Web.UI.IParserAccessor)
            ' Header template of RptAddItems. It is a single slice of the string resource, 1863
            ' characters starting at offset 0. The True flag marks the slice as ASCII-only. All
            ' slices used on the page are consecutive: 0+1863 gives 1863, 1863+590 gives 2453, and
            ' so on up to 5787. Changing any slice's length therefore shifts every later offset.
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(0, 1863, True))
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control6() As Global.System.Web.UI.DataBoundLiteralControl
            Dim __ctrl As Global.System.Web.UI.DataBoundLiteralControl
            ' The (2, 1) arguments mean two static strings and one data-bound string. They render
            ' interleaved as static 0, bound 0, static 1, so the row number from "Sl" lands inside
            ' the label opened by static 0.
            __ctrl = New Global.System.Web.UI.DataBoundLiteralControl(2, 1)
            __ctrl.TemplateControl = Me
            __ctrl.SetStaticString(0, vbCrLf & "                                    <tr bgcolor=""#f0efef"" id=""lstrow"">" & vbCrLf & "                                        <td style=""width: 5%;"">" & vbCrLf & "                                            <label>")
            __ctrl.SetStaticString(1, " </label>" & vbCrLf & "                                            ")
            ' The handler runs only when data binding reaches this control, which happens when
            ' RptAddItems.DataBind is called. Without a bind, the bound slot renders empty.
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control6
            Return __ctrl
        End Function

        Public Sub __DataBind__control6(ByVal sender As Object, ByVal e As Global.System.EventArgs)
            Dim target As Global.System.Web.UI.DataBoundLiteralControl = CType(sender, Global.System.Web.UI.DataBoundLiteralControl)
            ' BindingContainer is the RepeaterItem that holds this row. The cast throws if the
            ' control is ever moved out of a repeater item template.
            Dim Container As Global.System.Web.UI.WebControls.RepeaterItem = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
            ' Container.DataItem("Sl") uses the data item's default indexer, so the bound source
            ' must expose an "Sl" column, such as a DataRowView. A missing column throws. DBNull
            ' converts to an empty string.
            target.SetDataBoundString(0, Global.System.Convert.ToString(Container.DataItem("Sl"), Global.System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control7() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
            Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden
            __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden()
            __ctrl.TemplateControl = Me
            CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
            ' Every item gets its own RepeaterItem naming container. The same ID "slnohidden" in
            ' each row therefore yields distinct client names, and server code finds it per row
            ' with item.FindControl("slnohidden").
            __ctrl.ID = "slnohidden"
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control7
            Return __ctrl
        End Function

        Public Sub __DataBinding__control7(ByVal sender As Object, ByVal e As Global.System.EventArgs)
            Dim dataBindingExpressionBuilderTarget As Global.System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)
            Dim Container As Global.System.Web.UI.WebControls.RepeaterItem = CType(dataBindingExpressionBuilderTarget.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
            ' Holds the row's Sl value in a hidden input, so it is posted back with the form
            ' alongside the other row fields.
            dataBindingExpressionBuilderTarget.Value = Global.System.Convert.ToString(Container.DataItem("Sl"), Global.System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control8() As Global.System.Web.UI.HtmlControls.HtmlInputText
            Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputText
            __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputText()
            __ctrl.TemplateControl = Me
            CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
            ' An empty readonly attribute still renders as readonly. Unlike its neighbours, this
            ' control has no DataBinding handler, so its value starts empty on every bound row.
            CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "")
            CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 80%;text-align:left;display:none;")
            ' The ID is unique only within the row, like the other template controls. Code-behind
            ' must look it up per RepeaterItem.
            __ctrl.ID = "txtSlno"
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control9() As Global.System.Web.UI.DataBoundLiteralControl
            Dim __ctrl As Global.System.Web.UI.DataBoundLiteralControl
            __ctrl = New Global.System.Web.UI.DataBoundLiteralControl(2, 1)
            __ctrl.TemplateControl = Me
            __ctrl.SetStaticString(0, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style=""width: 10%;"">" & vbCrLf & "                                             <label class=""LblPid"">")
            __ctrl.SetStaticString(1, "</label>" & vbCrLf & "                                             ")
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control9
            Return __ctrl
        End Function

        Public Sub __DataBind__control9(ByVal sender As Object, ByVal e As Global.System.EventArgs)
            Dim target As Global.System.Web.UI.DataBoundLiteralControl = CType(sender, Global.System.Web.UI.DataBoundLiteralControl)
            Dim Container As Global.System.Web.UI.WebControls.RepeaterItem = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
            ' Same shape as the Sl label: the PID column of the row is written between the LblPid
            ' label's opening and closing tags.
            target.SetDataBoundString(0, Global.System.Convert.ToString(Container.DataItem("PID"), Global.System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control10() As Global.System.Web.UI.HtmlControls.HtmlInputText
            Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputText
            __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputText()
            __ctrl.TemplateControl = Me
            CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
            __ctrl.MaxLength = 10
            __ctrl.ID = "txtPid"
            CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "Patient ID")
            ' The input is rendered hidden through display:none. It still posts its value, which
            ' is bound from the PID column below.
            CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 50%;text-align:left;display:none;")
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control10
            Return __ctrl
        End Function

        Public Sub __DataBinding__control10(ByVal sender As Object, ByVal e As Global.System.EventArgs)
            Dim dataBindingExpressionBuilderTarget As Global.System.Web.UI.HtmlControls.HtmlInputText = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputText)
            Dim Container As Global.System.Web.UI.WebControls.RepeaterItem = CType(dataBindingExpressionBuilderTarget.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
            ' Binding the value here means the PID round-trips with the form post even though the
            ' input is not visible.
            dataBindingExpressionBuilderTarget.Value = Global.System.Convert.ToString(Container.DataItem("PID"), Global.System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control11() As Global.System.Web.UI.HtmlControls.HtmlInputText
            Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputText
            __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputText()
            __ctrl.TemplateControl = Me
            CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
            __ctrl.ID = "TxtPName"
            CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 50%;")
            CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("autofill", "off")
            ' readonly, unlike disabled, still submits the value. So the patient name bound from
            ' the PName column is posted back with each row.
            CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control11
            Return __ctrl
        End Function

        Public Sub __DataBinding__control11(ByVal sender As Object, ByVal e As Global.System.EventArgs)
            Dim dataBindingExpressionBuilderTarget As Global.System.Web.UI.HtmlControls.HtmlInputText = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputText)
            Dim Container As Global.System.Web.UI.WebControls.RepeaterItem = CType(dataBindingExpressionBuilderTarget.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
            dataBindingExpressionBuilderTarget.Value = Global.System.Convert.ToString(Container.DataItem("PName"), Global.System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control12() As Global.System.Web.UI.DataBoundLiteralControl
            Dim __ctrl As Global.System.Web.UI.DataBoundLiteralControl
            __ctrl = New Global.System.Web.UI.DataBoundLiteralControl(2, 1)
            __ctrl.TemplateControl = Me
            ' Static 0 opens a hidden label, so the Remarks value bound into slot 0 sits inside an
            ' invisible label. The same column is also bound into txtRemarks just after it.
            __ctrl.SetStaticString(0, vbCrLf & "                                        </td>" & vbCrLf & "                                         <td style=""width: 20%;"">" & vbCrLf & "                                              <label id=""lblremarks"" style=""display:none;"">")
            __ctrl.SetStaticString(1, "</label>" & vbCrLf & "                                            ")
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control12
            Return __ctrl
        End Function

        Public Sub __DataBind__control12(ByVal sender As Object, ByVal e As Global.System.EventArgs)
            Dim target As Global.System.Web.UI.DataBoundLiteralControl = CType(sender, Global.System.Web.UI.DataBoundLiteralControl)
            Dim Container As Global.System.Web.UI.WebControls.RepeaterItem = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
            ' The Remarks column is read twice per row: once into this hidden label and once into
            ' the txtRemarks input value.
            target.SetDataBoundString(0, Global.System.Convert.ToString(Container.DataItem("Remarks"), Global.System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control13() As Global.System.Web.UI.HtmlControls.HtmlInputText
            Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputText
            __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputText()
            __ctrl.TemplateControl = Me
            CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
            __ctrl.ID = "txtRemarks"
            ' Disabled, so the browser does not post the row's remarks back. Code that needs the
            ' remark on postback has to take it from elsewhere, such as the hidden label's data or
            ' the source data.
            __ctrl.Disabled = True
            CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 87%; text-align: left;")
            CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("autofill", "off")
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control13
            Return __ctrl
        End Function

        Public Sub __DataBinding__control13(ByVal sender As Object, ByVal e As Global.System.EventArgs)
            Dim dataBindingExpressionBuilderTarget As Global.System.Web.UI.HtmlControls.HtmlInputText = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputText)
            Dim Container As Global.System.Web.UI.WebControls.RepeaterItem = CType(dataBindingExpressionBuilderTarget.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
            dataBindingExpressionBuilderTarget.Value = Global.System.Convert.ToString(Container.DataItem("Remarks"), Global.System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control14() As Global.System.Web.UI.WebControls.ImageButton
            Dim __ctrl As Global.System.Web.UI.WebControls.ImageButton
            __ctrl = New Global.System.Web.UI.WebControls.ImageButton()
            __ctrl.TemplateControl = Me
            ' ApplyStyleSheetSkin applies any theme skin for ImageButton from the page before the
            ' explicit properties below override it.
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "ImageButton1"
            __ctrl.ImageUrl = "../Img/Edit.png"
            CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("Style", "padding: 1px;margin-top: 1px;")
            ' Clicking posts back and raises RptAddItems.ItemCommand with CommandName "EditRow".
            ' The handler tells the row buttons apart by this name: "EditRow", "DeleteRow",
            ' "AddRow" or "ClearTxt".
            __ctrl.CommandName = "EditRow"
            __ctrl.CssClass = "NewButton"
            __ctrl.ToolTip = "Edit Item"
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control14
            Return __ctrl
        End Function

        Public Sub __DataBinding__control14(ByVal sender As Object, ByVal e As Global.System.EventArgs)
            Dim dataBindingExpressionBuilderTarget As Global.System.Web.UI.WebControls.ImageButton = CType(sender, Global.System.Web.UI.WebControls.ImageButton)
            Dim Container As Global.System.Web.UI.WebControls.RepeaterItem = CType(dataBindingExpressionBuilderTarget.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
            ' The row's Sl value becomes the command argument. For example, a row whose Sl is 3
            ' posts "3", so the ItemCommand handler can find the row by Sl rather than by its
            ' position.
            dataBindingExpressionBuilderTarget.CommandArgument = Global.System.Convert.ToString(Container.DataItem("Sl"), Global.System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control15() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
            Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden
            __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden()
            __ctrl.TemplateControl = Me
            CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "HidSaved"
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control15
            Return __ctrl
        End Function

        Public Sub __DataBinding__control15(ByVal sender As Object, ByVal e As Global.System.EventArgs)
            Dim dataBindingExpressionBuilderTarget As Global.System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)
            Dim Container As Global.System.Web.UI.WebControls.RepeaterItem = CType(dataBindingExpressionBuilderTarget.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
            ' Hidden per-row copy of the Saved column. It is posted back so server code can read
            ' each row's state from the form.
            dataBindingExpressionBuilderTarget.Value = Global.System.Convert.ToString(Container.DataItem("Saved"), Global.System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control16() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
            Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden
            __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden()
            __ctrl.TemplateControl = Me
            CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hidRemoved"
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control16
            Return __ctrl
        End Function

        Public Sub __DataBinding__control16(ByVal sender As Object, ByVal e As Global.System.EventArgs)
            Dim dataBindingExpressionBuilderTarget As Global.System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)
            Dim Container As Global.System.Web.UI.WebControls.RepeaterItem = CType(dataBindingExpressionBuilderTarget.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
            ' Hidden per-row copy of the Removed column, posted back with the form like HidSaved.
            dataBindingExpressionBuilderTarget.Value = Global.System.Convert.ToString(Container.DataItem("Removed"), Global.System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control17() As Global.System.Web.UI.WebControls.ImageButton
            Dim __ctrl As Global.System.Web.UI.WebControls.ImageButton
            __ctrl = New Global.System.Web.UI.WebControls.ImageButton()
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "imgDelete"
            CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("title", "Clear")
            CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("Style", "padding: 1px;margin-top: 1px;" & vbCrLf & "                                                cursor: pointer;")
            __ctrl.CssClass = "NewButton"
            __ctrl.ImageUrl = "../Img/Clear.png"
            __ctrl.ToolTip = "Delete Row"
            ' "DeleteRow" reaches the same ItemCommand handler as "EditRow", with the same
            ' Sl-based command argument bound below.
            __ctrl.CommandName = "DeleteRow"
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control17
            Return __ctrl
        End Function

        Public Sub __DataBinding__control17(ByVal sender As Object, ByVal e As Global.System.EventArgs)
            Dim dataBindingExpressionBuilderTarget As Global.System.Web.UI.WebControls.ImageButton = CType(sender, Global.System.Web.UI.WebControls.ImageButton)
            Dim Container As Global.System.Web.UI.WebControls.RepeaterItem = CType(dataBindingExpressionBuilderTarget.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
            dataBindingExpressionBuilderTarget.CommandArgument = Global.System.Convert.ToString(Container.DataItem("Sl"), Global.System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Sub __BuildControl__control5(ByVal __ctrl As Global.System.Web.UI.Control)
            ' Builds one RptAddItems row. The controls are added in render order: number label and
            ' hidden Sl, PID label and input, a resource slice, name, remarks, edit button, hidden
            ' state fields and delete button. Reordering these calls reorders the HTML cells.
            Dim __ctrl1 As Global.System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control6()
            Dim __parser As Global.System.Web.UI.IParserAccessor = CType(__ctrl, Global.System.Web.UI.IParserAccessor)
            __parser.AddParsedSubObject(__ctrl1)
            Dim __ctrl2 As Global.System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control7()
            __parser.AddParsedSubObject(__ctrl2)
            __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                            "))
            Dim __ctrl3 As Global.System.Web.UI.HtmlControls.HtmlInputText = Me.__BuildControl__control8()
            __parser.AddParsedSubObject(__ctrl3)
            Dim __ctrl4 As Global.System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control9()
            __parser.AddParsedSubObject(__ctrl4)
            Dim __ctrl5 As Global.System.Web.UI.HtmlControls.HtmlInputText = Me.__BuildControl__control10()
            __parser.AddParsedSubObject(__ctrl5)
            ' Static markup between the PID cell and the name input: a 590-character slice at
            ' offset 1863, directly after the header slice.
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(1863, 590, True))
            Dim __ctrl6 As Global.System.Web.UI.HtmlControls.HtmlInputText = Me.__BuildControl__control11()
            __parser.AddParsedSubObject(__ctrl6)
            Dim __ctrl7 As Global.System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control12()
            __parser.AddParsedSubObject(__ctrl7)
            Dim __ctrl8 As Global.System.Web.UI.HtmlControls.HtmlInputText = Me.__BuildControl__control13()
            __parser.AddParsedSubObject(__ctrl8)
            ' Closes the remarks cell and opens the narrow right-aligned cell that holds the edit
            ' button.
            __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                            <td class='' style=""width: 2%; text-align: right;"">" & vbCrLf & "                                            "))
            Dim __ctrl9 As Global.System.Web.UI.WebControls.ImageButton = Me.__BuildControl__control14()
            __parser.AddParsedSubObject(__ctrl9)
            __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                        <td class='' style=""width: 2%; text-align: left;"">" & vbCrLf & "                                            "))
            Dim __ctrl10 As Global.System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control15()
            __parser.AddParsedSubObject(__ctrl10)
            __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                            "))
            Dim __ctrl11 As Global.System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control16()
            __parser.AddParsedSubObject(__ctrl11)
            __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                            "))
            Dim __ctrl12 As Global.System.Web.UI.WebControls.ImageButton = Me.__BuildControl__control17()
            __parser.AddParsedSubObject(__ctrl12)
            ' Closes the row. The header template opens the surrounding table and the footer
            ' template closes it, so rows are valid only between them.
            __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                    </tr>" & vbCrLf & "                                "))
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control19() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
            Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden
            __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden()
            __ctrl.TemplateControl = Me
            CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
            ' The footer is never given a data item, so none of its controls have binding
            ' handlers. Their values start empty and carry whatever the user posts back.
            __ctrl.ID = "footerslno"
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control20() As Global.System.Web.UI.HtmlControls.HtmlInputText
            Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputText
            __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputText()
            __ctrl.TemplateControl = Me
            CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
            __ctrl.ID = "txtfooterPid"
            CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("autocomplete", "off")
            CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "Mandatory")
            CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 50%;")
            ' An explicit empty value renders value="". It clears the field on each fresh render
            ' unless server code sets it later.
            __ctrl.Value = ""
            CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("autofill", "off")
            ' Selecting the whole value on focus lets a new patient ID replace the old one in one
            ' keystroke.
            CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("onfocus", "this.select()")
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control21() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
            Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden
            __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden()
            __ctrl.TemplateControl = Me
            CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
            ' Hidden helper beside the footer PID input. Nothing shown here sets its value, so it
            ' carries only what client script or server code put there.
            __ctrl.ID = "TxtItemhidden"
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control22() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
            Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden
            __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden()
            __ctrl.TemplateControl = Me
            CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hidItnSlno"
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control23() As Global.System.Web.UI.HtmlControls.HtmlInputText
            Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputText
            __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputText()
            __ctrl.TemplateControl = Me
            CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
            CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
            __ctrl.ID = "txtfooterPName"
            CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "Mandatory")
            CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 50%;text-align:left;")
            ' The input is both readonly and disabled. Because disabled inputs are not submitted,
            ' its displayed name is not posted back.
            __ctrl.Disabled = True
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control24() As Global.System.Web.UI.HtmlControls.HtmlInputText
            Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputText
            __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputText()
            __ctrl.TemplateControl = Me
            CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
            __ctrl.ID = "txtfooterRemarks"
            CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 87%;" & vbCrLf & "                                                text-align: left")
            __ctrl.Value = ""
            CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("autocomplete", "off")
            ' Limits footer remarks to 80 characters in the browser only; the server still
            ' receives whatever is posted.
            __ctrl.MaxLength = 80
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control25() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
            Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden
            __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden()
            __ctrl.TemplateControl = Me
            CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hidFootItemSlno"
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control26() As Global.System.Web.UI.WebControls.ImageButton
            Dim __ctrl As Global.System.Web.UI.WebControls.ImageButton
            __ctrl = New Global.System.Web.UI.WebControls.ImageButton()
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ImageUrl = "../Img/OK.png"
            CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("Style", "padding: 1px;margin-top: 1px;")
            ' The footer's add button posts "AddRow" with no command argument. The ItemCommand
            ' handler has to read the footer inputs itself to build the new row.
            __ctrl.CommandName = "AddRow"
            __ctrl.CssClass = "NewButton"
            __ctrl.ID = "imgAdd"
            __ctrl.ToolTip = "Add Patient"
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control27() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
            Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden
            __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden()
            __ctrl.TemplateControl = Me
            CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
            ' Reuses the ID "HidSaved" from the item template. This is allowed because the footer
            ' is its own RepeaterItem naming container, so the two never collide.
            __ctrl.ID = "HidSaved"
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control28() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
            Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden
            __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden()
            __ctrl.TemplateControl = Me
            CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hidRemoved"
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control29() As Global.System.Web.UI.WebControls.ImageButton
            Dim __ctrl As Global.System.Web.UI.WebControls.ImageButton
            __ctrl = New Global.System.Web.UI.WebControls.ImageButton()
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ImageUrl = "../Img/Clear.png"
            CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("Style", "padding: 1px;margin-top: 1px;")
            ' "ClearTxt" is the footer's clear command, separate from the rows' "DeleteRow". The
            ' handler is expected to reset the footer inputs instead of removing a row.
            __ctrl.CommandName = "ClearTxt"
            __ctrl.CssClass = "NewButton"
            __ctrl.ID = "ImageButton4"
            __ctrl.ToolTip = "Clear"
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Sub __BuildControl__control18(ByVal __ctrl As Global.System.Web.UI.Control)
            Dim __parser As Global.System.Web.UI.IParserAccessor = CType(__ctrl, Global.System.Web.UI.IParserAccessor)
            __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                    <tr bgcolor=""#f0efef"" id=""lstrow"">" & vbCrLf & "                                        <td style=""width: 5%;"">" & vbCrLf & "                                            "))
            Dim __ctrl1 As Global.System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control19()
            __parser.AddParsedSubObject(__ctrl1)
            __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style=""width: 10%;"">" & vbCrLf & "                                            "))
            Dim __ctrl2 As Global.System.Web.UI.HtmlControls.HtmlInputText = Me.__BuildControl__control20()
            __parser.AddParsedSubObject(__ctrl2)
            __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                            "))
            Dim __ctrl3 As Global.System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control21()
            __parser.AddParsedSubObject(__ctrl3)
            __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                            "))
            Dim __ctrl4 As Global.System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control22()
            __parser.AddParsedSubObject(__ctrl4)
            __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                         <td style=""width: 5%;"">" & vbCrLf & "                                            "))
            Dim __ctrl5 As Global.System.Web.UI.HtmlControls.HtmlInputText = Me.__BuildControl__control23()
            __parser.AddParsedSubObject(__ctrl5)
            __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style=""width: 20%;"">" & vbCrLf & "                                            "))
            Dim __ctrl6 As Global.System.Web.UI.HtmlControls.HtmlInputText = Me.__BuildControl__control24()
            __parser.AddParsedSubObject(__ctrl6)
            __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                         <td class='' style=""width: 1%; text-align: right; "">" & vbCrLf & "                                            "))
            Dim __ctrl7 As Global.System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control25()
            __parser.AddParsedSubObject(__ctrl7)
            __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                            "))
            Dim __ctrl8 As Global.System.Web.UI.WebControls.ImageButton = Me.__BuildControl__control26()
            __parser.AddParsedSubObject(__ctrl8)
            __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                            "))
            Dim __ctrl9 As Global.System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control27()
            __parser.AddParsedSubObject(__ctrl9)
            __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                            "))
            Dim __ctrl10 As Global.System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control28()
            __parser.AddParsedSubObject(__ctrl10)
            __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                        <td class='' style=""width: 1%; text-align: left; "">" & vbCrLf & "                                            "))
            Dim __ctrl11 As Global.System.Web.UI.WebControls.ImageButton = Me.__BuildControl__control29()
            __parser.AddParsedSubObject(__ctrl11)
            ' The footer closes the table that the header slice opened. Rendering the header
            ' without the footer leaves the table unterminated.
            __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                       </tr>" & vbCrLf & "                                      </table>" & vbCrLf & "                                "))
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControlRptAddItems() As Global.System.Web.UI.WebControls.Repeater
            Dim __ctrl As Global.System.Web.UI.WebControls.Repeater
            __ctrl = New Global.System.Web.UI.WebControls.Repeater()
            Me.RptAddItems = __ctrl
            __ctrl.TemplateControl = Me
            ' Header, item and footer templates are built lazily. The item template runs once per
            ' data item on each DataBind, or on postback when rows are recreated from view state.
            __ctrl.HeaderTemplate = New Global.System.Web.UI.CompiledTemplateBuilder(New Global.System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control4))
            __ctrl.ItemTemplate = New Global.System.Web.UI.CompiledTemplateBuilder(New Global.System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control5))
            __ctrl.FooterTemplate = New Global.System.Web.UI.CompiledTemplateBuilder(New Global.System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control18))
            __ctrl.ID = "RptAddItems"
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControlhdnMode() As Global.System.Web.UI.WebControls.HiddenField
            Dim __ctrl As Global.System.Web.UI.WebControls.HiddenField
            __ctrl = New Global.System.Web.UI.WebControls.HiddenField()
            ' HiddenField is a web control, unlike the HtmlInputHidden fields around it. Its value
            ' lives in the Value property and it raises ValueChanged on postback.
            Me.hdnMode = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ID = "hdnMode"
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControlhfmhcode() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
            Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden
            __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden()
            Me.hfmhcode = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hfmhcode"
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControlhfPatientID() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
            Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden
            __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden()
            Me.hfPatientID = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hfPatientID"
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControlbtnChartLoad() As Global.System.Web.UI.HtmlControls.HtmlInputButton
            Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputButton
            __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputButton()
            Me.btnChartLoad = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "button")
            __ctrl.ID = "btnChartLoad"
            __ctrl.Value = "OK"
            CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "NewButton nd")
            ' The OK button renders hidden through display:none. As a plain type="button" input it
            ' does not submit the form by itself.
            CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 100px; font-weight: bold; margin-top: 5px;display:none;")
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControlbtnchart() As Global.System.Web.UI.HtmlControls.HtmlInputButton
            Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputButton
            __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputButton()
            Me.btnchart = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "button")
            __ctrl.ID = "btnchart"
            __ctrl.Value = "Chart"
            CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("title", "Chart")
            ' The Chart button is also hidden at first. Any display change has to come from script
            ' or from server code changing its style.
            CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "display:none;")
            CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "NewButton BtnStyle")
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Sub __BuildControl__control30(ByVal __ctrl As Global.System.Web.UI.Control)
            Dim __parser As Global.System.Web.UI.IParserAccessor = CType(__ctrl, Global.System.Web.UI.IParserAccessor)
            ' Header of rptChartoutDet: a 769-character resource slice at offset 2453.
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(2453, 769, True))
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control32() As Global.System.Web.UI.DataBoundLiteralControl
            Dim __ctrl As Global.System.Web.UI.DataBoundLiteralControl
            ' Five static strings and four bound slots, rendered alternately from static 0 to
            ' static 4. Only slots 0 to 3 are filled below, one per table cell.
            __ctrl = New Global.System.Web.UI.DataBoundLiteralControl(5, 4)
            __ctrl.TemplateControl = Me
            __ctrl.SetStaticString(0, vbCrLf & "                            <body>" & vbCrLf & "                                <tr>" & vbCrLf & "                                    <td style=""width: 1%;"">" & vbCrLf & "                                        ")
            __ctrl.SetStaticString(1, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""width: 25%;"">" & vbCrLf & "                                        ")
            __ctrl.SetStaticString(2, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""width: 5%;"">" & vbCrLf & "                                        ")
            __ctrl.SetStaticString(3, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""width: 7%;"">" & vbCrLf & "                                        ")
            __ctrl.SetStaticString(4, vbCrLf & "                                    </td>" & vbCrLf & "                                </tr>" & vbCrLf & "                            </body>" & vbCrLf & "                        ")
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control32
            Return __ctrl
        End Function

        Public Sub __DataBind__control32(ByVal sender As Object, ByVal e As Global.System.EventArgs)
            Dim target As Global.System.Web.UI.DataBoundLiteralControl = CType(sender, Global.System.Web.UI.DataBoundLiteralControl)
            Dim Container As Global.System.Web.UI.WebControls.RepeaterItem = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
            ' The row number comes from the item's position, not from the data: the first item has
            ' ItemIndex 0 and shows "1", the fifth shows "5".
            target.SetDataBoundString(0, Global.System.Convert.ToString(Container.ItemIndex + 1, Global.System.Globalization.CultureInfo.CurrentCulture))
            target.SetDataBoundString(1, Global.System.Convert.ToString(Container.DataItem("takenby"), Global.System.Globalization.CultureInfo.CurrentCulture))
            target.SetDataBoundString(2, Global.System.Convert.ToString(Container.DataItem("ouc_desc"), Global.System.Globalization.CultureInfo.CurrentCulture))
            ' Columns takenby, ouc_desc and chd_out must exist on each bound item, or the indexer
            ' throws. DBNull values show as empty cells.
            target.SetDataBoundString(3, Global.System.Convert.ToString(Container.DataItem("chd_out"), Global.System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Sub __BuildControl__control31(ByVal __ctrl As Global.System.Web.UI.Control)
            Dim __ctrl1 As Global.System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control32()
            Dim __parser As Global.System.Web.UI.IParserAccessor = CType(__ctrl, Global.System.Web.UI.IParserAccessor)
            __parser.AddParsedSubObject(__ctrl1)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Sub __BuildControl__control33(ByVal __ctrl As Global.System.Web.UI.Control)
            Dim __parser As Global.System.Web.UI.IParserAccessor = CType(__ctrl, Global.System.Web.UI.IParserAccessor)
            ' Closes the table opened in the header slice, matching how RptAddItems' footer closes
            ' its table.
            __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                            </table>" & vbCrLf & "                        "))
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControlrptChartoutDet() As Global.System.Web.UI.WebControls.Repeater
            Dim __ctrl As Global.System.Web.UI.WebControls.Repeater
            __ctrl = New Global.System.Web.UI.WebControls.Repeater()
            Me.rptChartoutDet = __ctrl
            __ctrl.HeaderTemplate = New Global.System.Web.UI.CompiledTemplateBuilder(New Global.System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control30))
            __ctrl.ItemTemplate = New Global.System.Web.UI.CompiledTemplateBuilder(New Global.System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control31))
            __ctrl.FooterTemplate = New Global.System.Web.UI.CompiledTemplateBuilder(New Global.System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control33))
            __ctrl.ID = "rptChartoutDet"
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControlDivChartoutDet() As Global.System.Web.UI.HtmlControls.HtmlGenericControl
            Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlGenericControl
            __ctrl = New Global.System.Web.UI.HtmlControls.HtmlGenericControl("div")
            Me.DivChartoutDet = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ID = "DivChartoutDet"
            CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("title", "Chart out status")
            ' The chart-out status block starts hidden. Its repeater still renders inside it, so
            ' rows bound on the server are present in the HTML even while the div is not shown.
            CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "display: none;")
            Dim __parser As Global.System.Web.UI.IParserAccessor = CType(__ctrl, Global.System.Web.UI.IParserAccessor)
            __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                    "))
            Dim __ctrl1 As Global.System.Web.UI.WebControls.Repeater = Me.__BuildControlrptChartoutDet()
            __parser.AddParsedSubObject(__ctrl1)
            __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                "))
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControlbtnDel() As Global.System.Web.UI.HtmlControls.HtmlInputButton
            Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputButton
            __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputButton()
            Me.btnDel = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "button")
            __ctrl.ID = "btnDel"
            CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "display: none")
            __ctrl.Value = "Delete"
            CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("title", "Delete")
            CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "NewButton BtnStyle")
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControlbtnDelClint() As Global.System.Web.UI.HtmlControls.HtmlInputButton
            Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputButton
            __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputButton()
            Me.btnDelClint = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "button")
            CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "display:none")
            __ctrl.ID = "btnDelClint"
            ' accesskey "L" lets the browser's access-key modifier trigger this button. The same
            ' scheme is used for Save with "S" and Close with "O", matching their captions.
            __ctrl.Value = "Delete [Alt+L]"
            CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("title", "Delete")
            CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "NewButton BtnStyle")
            CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("accesskey", "L")
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControlbtnSave() As Global.System.Web.UI.HtmlControls.HtmlInputButton
            Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputButton
            __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputButton()
            Me.btnSave = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "button")
            __ctrl.ID = "btnSave"
            ' Save starts disabled on every fresh render. Server or client code must enable it
            ' before the user can save.
            __ctrl.Disabled = True
            __ctrl.Value = "Save [Alt+S]"
            CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("title", "Click Here To Save")
            CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "NewButton BtnStyle")
            CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("accesskey", "S")
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControlbtnclose() As Global.System.Web.UI.HtmlControls.HtmlInputButton
            Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputButton
            __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputButton()
            Me.btnclose = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "button")
            __ctrl.ID = "btnclose"
            __ctrl.Value = "Close [Alt+O]"
            CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("title", "Click here to close window")
            CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "NewButton BtnStyle")
            CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("accesskey", "O")
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControlbtnPtFill() As Global.System.Web.UI.HtmlControls.HtmlInputButton
            Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputButton
            __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputButton()
            Me.btnPtFill = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "button")
            CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "display: none")
            __ctrl.ID = "btnPtFill"
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControllblWarningMessage() As Global.System.Web.UI.WebControls.Label
            Dim __ctrl As Global.System.Web.UI.WebControls.Label
            __ctrl = New Global.System.Web.UI.WebControls.Label()
            Me.lblWarningMessage = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "lblWarningMessage"
            ' "Labell" is the placeholder text and shows as-is in red until server code replaces
            ' or hides it.
            __ctrl.Text = "Labell"
            __ctrl.ForeColor = Global.System.Drawing.Color.Red
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Sub __BuildControl__control3(ByVal __ctrl As Global.System.Web.UI.Control)
            Dim __parser As Global.System.Web.UI.IParserAccessor = CType(__ctrl, Global.System.Web.UI.IParserAccessor)
            ' Static markup opening the panel content: an 875-character slice at offset 3222.
            ' Later slices continue at 4097, 4394, 4805 and 5403.
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(3222, 875, True))
            Dim __ctrl1 As Global.System.Web.UI.HtmlControls.HtmlInputText = Me.__BuildControltxtuser()
            __parser.AddParsedSubObject(__ctrl1)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(4097, 297, True))
            Dim __ctrl2 As Global.System.Web.UI.HtmlControls.HtmlInputText = Me.__BuildControltxtMsgDate()
            __parser.AddParsedSubObject(__ctrl2)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(4394, 411, True))
            Dim __ctrl3 As Global.System.Web.UI.HtmlControls.HtmlInputText = Me.__BuildControltxtOutlet()
            __parser.AddParsedSubObject(__ctrl3)
            __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                            "))
            Dim __ctrl4 As Global.System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControlhidOutCode()
            __parser.AddParsedSubObject(__ctrl4)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(4805, 598, True))
            ' RptAddItems is built inside the UpdatePanel's content, so its row commands post back
            ' asynchronously and re-render only this panel.
            Dim __ctrl5 As Global.System.Web.UI.WebControls.Repeater = Me.__BuildControlRptAddItems()
            __parser.AddParsedSubObject(__ctrl5)
            __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                    </div>                    " & vbCrLf & "                </div>" & vbCrLf & "                <div class=""Clear"">" & vbCrLf & "                </div>" & vbCrLf & vbCrLf & "                 "))
            Dim __ctrl6 As Global.System.Web.UI.WebControls.HiddenField = Me.__BuildControlhdnMode()
            __parser.AddParsedSubObject(__ctrl6)
            __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                 "))
            Dim __ctrl7 As Global.System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControlhfmhcode()
            __parser.AddParsedSubObject(__ctrl7)
            __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                 "))
            Dim __ctrl8 As Global.System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControlhfPatientID()
            __parser.AddParsedSubObject(__ctrl8)
            __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                "))
            Dim __ctrl9 As Global.System.Web.UI.HtmlControls.HtmlInputButton = Me.__BuildControlbtnChartLoad()
            __parser.AddParsedSubObject(__ctrl9)
            __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                  "))
            Dim __ctrl10 As Global.System.Web.UI.HtmlControls.HtmlInputButton = Me.__BuildControlbtnchart()
            __parser.AddParsedSubObject(__ctrl10)
            __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "                " & vbCrLf & "                  "))
            Dim __ctrl11 As Global.System.Web.UI.HtmlControls.HtmlGenericControl = Me.__BuildControlDivChartoutDet()
            __parser.AddParsedSubObject(__ctrl11)
            ' Static markup between the status div and the button bar, 384 characters at offset
            ' 5403. It ends exactly at 5787, where the page's leading slice begins.
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(5403, 384, True))
            Dim __ctrl12 As Global.System.Web.UI.HtmlControls.HtmlInputButton = Me.__BuildControlbtnDel()
            __parser.AddParsedSubObject(__ctrl12)
            __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                        "))
            Dim __ctrl13 As Global.System.Web.UI.HtmlControls.HtmlInputButton = Me.__BuildControlbtnDelClint()
            __parser.AddParsedSubObject(__ctrl13)
            __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                        "))
            Dim __ctrl14 As Global.System.Web.UI.HtmlControls.HtmlInputButton = Me.__BuildControlbtnSave()
            __parser.AddParsedSubObject(__ctrl14)
            __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                        "))
            Dim __ctrl15 As Global.System.Web.UI.HtmlControls.HtmlInputButton = Me.__BuildControlbtnclose()
            __parser.AddParsedSubObject(__ctrl15)
            __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                        "))
            Dim __ctrl16 As Global.System.Web.UI.HtmlControls.HtmlInputButton = Me.__BuildControlbtnPtFill()
            __parser.AddParsedSubObject(__ctrl16)
            __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                    </div>" & vbCrLf & "                </div>" & vbCrLf & "                <br />" & vbCrLf & "                "))
            Dim __ctrl17 As Global.System.Web.UI.WebControls.Label = Me.__BuildControllblWarningMessage()
            __parser.AddParsedSubObject(__ctrl17)
            __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "            </div>" & vbCrLf & "        "))
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControlupdMessage() As Global.System.Web.UI.UpdatePanel
            Dim __ctrl As Global.System.Web.UI.UpdatePanel
            __ctrl = New Global.System.Web.UI.UpdatePanel()
            Me.updMessage = __ctrl
            ' The panel's content comes from __BuildControl__control3 through a template, so all
            ' the header inputs, both repeaters and the buttons are children of the template
            ' container, not direct children of the panel.
            __ctrl.ContentTemplate = New Global.System.Web.UI.CompiledTemplateBuilder(New Global.System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control3))
            __ctrl.ID = "updMessage"
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControlDischargeRequest() As Global.System.Web.UI.HtmlControls.HtmlForm
            Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlForm
            __ctrl = New Global.System.Web.UI.HtmlControls.HtmlForm()
            Me.DischargeRequest = __ctrl
            __ctrl.ID = "DischargeRequest"
            Dim __parser As Global.System.Web.UI.IParserAccessor = CType(__ctrl, Global.System.Web.UI.IParserAccessor)
            __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "    "))
            ' The ScriptManager is added before the UpdateProgress and the UpdatePanel because
            ' those controls need it already registered on the page when they initialize.
            Dim __ctrl1 As Global.System.Web.UI.ScriptManager = Me.__BuildControlScriptManager1()
            __parser.AddParsedSubObject(__ctrl1)
            __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "         "))
            Dim __ctrl2 As Global.System.Web.UI.UpdateProgress = Me.__BuildControldivLoadMessage()
            __parser.AddParsedSubObject(__ctrl2)
            ' The message and confirmation divs are plain markup with no IDs known to the server.
            ' Only client script can show them.
            __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "        <div id=""divMessage"" class=""divLoadStatus"" style=""display: none"">" & vbCrLf & "        </div>" & vbCrLf & "    <div id=""dialog"" style=""display: none"" title=""Warning"">" & vbCrLf & "        <p>" & vbCrLf & "            Do you want to delete ?</p>" & vbCrLf & "    </div>" & vbCrLf & "    "))
            Dim __ctrl3 As Global.System.Web.UI.UpdatePanel = Me.__BuildControlupdMessage()
            __parser.AddParsedSubObject(__ctrl3)
            __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "    <!--SummaryDiv""-->" & vbCrLf & "    "))
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Sub __BuildControlTree(ByVal __ctrl As op_opchartrequisition_aspx)
            ' InitializeCulture runs before any control is built, so culture-sensitive steps in
            ' the build see the request's culture.
            Me.InitializeCulture()
            Dim __parser As Global.System.Web.UI.IParserAccessor = CType(__ctrl, Global.System.Web.UI.IParserAccessor)
            ' Everything before the form tag, 11661 characters at offset 5787, is one resource
            ' slice. It is the last and largest slice in the sequence.
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(5787, 11661, True))
            Dim __ctrl1 As Global.System.Web.UI.HtmlControls.HtmlForm = Me.__BuildControlDischargeRequest()
            __parser.AddParsedSubObject(__ctrl1)
            ' Closes body and html after the form, so the form must be the last element of the
            ' body.
            __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf))
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            ' The resource pointer must be set before __BuildControlTree. Every
            ' CreateResourceBasedLiteralControl call reads its slice from it.
            Me.SetStringResourcePointer(__stringResource, 0)
            Me.__BuildControlTree(Me)
            ' Attaches the shared dependency list built once in the constructor to this instance.
            Me.AddWrappedFileDependencies(__fileDependencies)
            ' Turns on request validation for this request. Form, query string and cookie values
            ' are checked when the page's code first reads them, and a failing value throws at
            ' that point.
            Me.Request.ValidateInput()
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Overrides Function GetTypeHashCode() As Integer
            ' Returns a fixed value, so every instance of this page type reports the same type
            ' hash to the framework.
            Return 345517647
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Overrides Sub ProcessRequest(ByVal context As Global.System.Web.HttpContext)
            ' Hands the request straight to the base page, which runs the normal page lifecycle on
            ' this instance.
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
