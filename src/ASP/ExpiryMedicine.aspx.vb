' Builds the pharmacy medicine-expiry page on top of the Pharmacy_ExpiryMedicine base class. The
' constructor fills the shared string resource and file-dependency list, guarded by a shared flag.
' FrameworkInitialize then points each instance at that resource, builds the control tree,
' attaches the dependencies and turns on request validation. The tree fills two master-page
' placeholders. The header writes resource text around the session value PHOUTLET. The body holds
' a progress panel, a days box with a Show button in one UpdatePanel, and an expiry Repeater with
' Print and Save buttons in a second UpdatePanel. Each Repeater row is filled at data-binding time
' from named columns of its data item, and its last cell comes from the base class's checkExpired.
Imports System.Web.Services
Imports System.Web.Script.Services
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
''' <summary>
''' The control fields assigned below (UpdateProgess1, txtdays, rptexpirymedicine and the rest) and
''' checkExpired are inherited from Global.Pharmacy_ExpiryMedicine. IRequiresSessionState gives the
''' request read-write session state, which the header needs because __RenderContent1 reads
''' Session("PHOUTLET").
''' </summary>
<System.Runtime.CompilerServices.CompilerGlobalScope()> _
Public Class pharmacy_expirymedicine_aspx
    Inherits Global.Pharmacy_ExpiryMedicine
    Implements System.Web.SessionState.IRequiresSessionState

    ''' <summary>
    ''' Set only after both __stringResource and __fileDependencies are stored, so a later instance
    ''' that skips the constructor block finds both fields filled.
    ''' </summary>
    Private Shared __initialized As Boolean

    ''' <summary>
    ''' Holds the result of ReadStringResource. FrameworkInitialize passes it to
    ''' SetStringResourcePointer, and every WriteUTF8ResourceString and
    ''' CreateResourceBasedLiteralControl call then reads its offset and length from it.
    ''' </summary>
    Private Shared __stringResource As Object

    ''' <summary>
    ''' Holds the wrapped list of files the page depends on. FrameworkInitialize attaches it to each
    ''' instance, so a change to any listed file invalidates the compiled page.
    ''' </summary>
    Private Shared __fileDependencies As Object

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        Me.AppRelativeVirtualPath = "~/Pharmacy/ExpiryMedicine.aspx"
        If (pharmacy_expirymedicine_aspx.__initialized = False) Then
            pharmacy_expirymedicine_aspx.__stringResource = Me.ReadStringResource()
            Dim dependencies() As String
            ' ReDim with bound 7 gives eight slots, 0 through 7, one per path below; adding a
            ' dependency means raising the bound as well.
            ReDim dependencies(7)
            dependencies(0) = "~/Pharmacy/ExpiryMedicine.aspx"
            dependencies(1) = "~/Pharmacy/PharmacyHome.master"
            dependencies(2) = "~/Pharmacy/PharmacyHome.master.vb"
            dependencies(3) = "~/UIComponents/Alerts.ascx"
            dependencies(4) = "~/UIComponents/Alerts.ascx.vb"
            dependencies(5) = "~/UIComponents/ToolBar.ascx"
            dependencies(6) = "~/UIComponents/ToolBar.ascx.vb"
            dependencies(7) = "~/Pharmacy/ExpiryMedicine.aspx.vb"
            pharmacy_expirymedicine_aspx.__fileDependencies = Me.GetWrappedFileDependencies(dependencies)
            pharmacy_expirymedicine_aspx.__initialized = True
        End If
        ' Runs on every construction, outside the guard; ScriptTimeout is in seconds, so 30000000
        ' is about 347 days.
        Me.Server.ScriptTimeout = 30000000
    End Sub

    ''' <summary>
    ''' Returning False stops the framework from wiring page events to methods by name, so any
    ''' Page_Load-style handler runs only if it is hooked up explicitly.
    ''' </summary>
    Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
        Get
            Return False
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControlContent1(ByVal __ctrl As Control)
        ' The Masterhead content gets no child controls; it renders through a delegate that writes
        ' straight to the output at render time.
        __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf Me.__RenderContent1))
    End Sub

    ''' <summary>
    ''' The second resource slice starts at 2090, where the first one (offset 0, length 2090) ends,
    ''' so the three writes come out in page order with the session value between them.
    ''' Write(Object) writes a Nothing value as nothing.
    ''' </summary>
    Private Sub __RenderContent1(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
        Me.WriteUTF8ResourceString(__w, 0, 2090, False)
        __w.Write(Me.Session("PHOUTLET"))
        Me.WriteUTF8ResourceString(__w, 2090, 4409, True)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control2(ByVal __ctrl As Control)
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <div class=""divLoadStatus"">" & vbCrLf & "                    Working...Please Wait..." & vbCrLf & "                        </div>" & vbCrLf & "                "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlUpdateProgess1() As UpdateProgress
        Dim __ctrl As UpdateProgress
        __ctrl = New UpdateProgress()
        Me.UpdateProgess1 = __ctrl
        __ctrl.TemplateControl = Me
        ' The template is instantiated through this delegate only when the UpdateProgress builds
        ' its content. With no AssociatedUpdatePanelID set, the progress text shows for an async
        ' postback from any UpdatePanel on the page.
        __ctrl.ProgressTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control2))
        __ctrl.ID = "UpdateProgess1"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlSpan1() As HtmlGenericControl
        Dim __ctrl As HtmlGenericControl
        __ctrl = New HtmlGenericControl("span")
        Me.Span1 = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ID = "Span1"
        CType(__ctrl, IAttributeAccessor).SetAttribute("class", "TextLabel")
        CType(__ctrl, IAttributeAccessor).SetAttribute("style", "cursor: default;")
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        __parser.AddParsedSubObject(New LiteralControl("Medicine Expiry in "))
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControltxtdays() As HtmlInputText
        Dim __ctrl As HtmlInputText
        __ctrl = New HtmlInputText()
        Me.txtdays = __ctrl
        __ctrl.TemplateControl = Me
        CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text")
        __ctrl.ID = "txtdays"
        __ctrl.Name = "txtdays"
        ' MaxLength 3 and the NumbersOnly keypress handler only limit typing in the browser;
        ' digits-only input therefore spans 0 to 999 days there. The posted value itself is not
        ' limited by these attributes.
        __ctrl.MaxLength = 3
        CType(__ctrl, IAttributeAccessor).SetAttribute("style", "width: 40px; margin-left: 5px;")
        CType(__ctrl, IAttributeAccessor).SetAttribute("tabindex", "1")
        CType(__ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return NumbersOnly(event);")
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlbtnShow() As HtmlInputButton
        Dim __ctrl As HtmlInputButton
        __ctrl = New HtmlInputButton()
        Me.btnShow = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ID = "btnShow"
        CType(__ctrl, IAttributeAccessor).SetAttribute("accesskey", "H")
        CType(__ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
        CType(__ctrl, IAttributeAccessor).SetAttribute("tabindex", "3")
        ' As type="button" it does not submit the form, so any action on click has to come from
        ' client script.
        CType(__ctrl, IAttributeAccessor).SetAttribute("type", "button")
        __ctrl.Value = "Show [Alt+H]"
        CType(__ctrl, IAttributeAccessor).SetAttribute("title", "Show [Alt+H]")
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control3(ByVal __ctrl As Control)
        Dim __ctrl1 As HtmlGenericControl
        Dim __ctrl2 As HtmlInputText
        Dim __ctrl3 As HtmlInputButton
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        ' The literals keep the markup's whitespace between controls, so the rendered HTML matches
        ' the page source spacing.
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        __ctrl1 = Me.__BuildControlSpan1()
        __parser.AddParsedSubObject(__ctrl1)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        __ctrl2 = Me.__BuildControltxtdays()
        __parser.AddParsedSubObject(__ctrl2)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        <span id=""Span2"" class=""TextLabel"" style="""">Days </span>" & vbCrLf & "                        <span class=""Spacer""></span>" & vbCrLf & "                        "))
        __ctrl3 = Me.__BuildControlbtnShow()
        __parser.AddParsedSubObject(__ctrl3)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlUpdatepanel_Master1() As UpdatePanel
        Dim __ctrl As UpdatePanel
        __ctrl = New UpdatePanel()
        Me.Updatepanel_Master1 = __ctrl
        __ctrl.TemplateControl = Me
        ' No triggers are added to this panel, so only its own child controls start its async
        ' postbacks.
        __ctrl.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control3))
        __ctrl.ID = "Updatepanel_Master1"
        ' Through CObj, TryCast checks at run time: Mono's UpdatePanel takes no attributes, so there
        ' the style is skipped.
        TryCast(CObj(__ctrl), IAttributeAccessor)?.SetAttribute("style", "margin-top: 4px;")
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control5(ByVal __ctrl As Control)
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        ' The header template is a single resource slice at 6499 with length 1338. It continues
        ' directly from the header's 2090 + 4409 = 6499.
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(6499, 1338, True))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control7() As DataBoundLiteralControl
        Dim __ctrl As DataBoundLiteralControl
        ' Five static and four bound strings render interleaved as s0 b0 s1 b1 s2 b2 s3 b3 s4.
        ' Bound string 3, the expiry date, therefore lands in the 15% cell opened by s3.
        __ctrl = New DataBoundLiteralControl(5, 4)
        __ctrl.TemplateControl = Me
        __ctrl.SetStaticString(0, vbCrLf & "                                    <body>" & vbCrLf & "                                        <tr class=""ClassReqRow"">" & vbCrLf & "                                            <td style=""width: 10%;"">" & vbCrLf & "                                                ")
        __ctrl.SetStaticString(1, vbCrLf & "                                            </td>" & vbCrLf & "                                            <td style=""width: 10%;"">" & vbCrLf & "                                                ")
        __ctrl.SetStaticString(2, vbCrLf & "                                            </td>" & vbCrLf & "                                            <td style=""width: 10%;"">" & vbCrLf & "                                                ")
        __ctrl.SetStaticString(3, vbCrLf & "                                               " & vbCrLf & "                                            </td>" & vbCrLf & "                                            <td style=""width: 15%;"">" & vbCrLf & "                                                ")
        __ctrl.SetStaticString(4, vbCrLf & "                                                ")
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control7
        Return __ctrl
    End Function

    ''' <summary>
    ''' BindingContainer is the RepeaterItem, and DataItem("name") is a late-bound default-property
    ''' lookup, so each row's item must expose named columns such as a DataRowView. Convert.ToString
    ''' turns DBNull into an empty string.
    ''' </summary>
    Public Sub __DataBind__control7(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As RepeaterItem
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Container = CType(target.BindingContainer, RepeaterItem)
        target.SetDataBoundString(0, System.Convert.ToString(Container.DataItem("MCC_ALIAS"), System.Globalization.CultureInfo.CurrentCulture))
        target.SetDataBoundString(1, System.Convert.ToString(Container.DataItem("ITC_DESC"), System.Globalization.CultureInfo.CurrentCulture))
        target.SetDataBoundString(2, System.Convert.ToString(Container.DataItem("ITC_BATCHNO"), System.Globalization.CultureInfo.CurrentCulture))
        ' DataBinder.Eval applies "{0:dd/MM/yyyy}", giving a two-digit day, a two-digit month and
        ' a four-digit year, in that order. A null or DBNull value yields an empty string.
        target.SetDataBoundString(3, System.Convert.ToString(DataBinder.Eval(Container.DataItem, "ITD_EXPDATE", "{0:dd/MM/yyyy}"), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control8() As HtmlInputHidden
        Dim __ctrl As HtmlInputHidden
        __ctrl = New HtmlInputHidden()
        __ctrl.TemplateControl = Me
        CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ' The RepeaterItem is a naming container, so each row's HdExpdate renders with an
        ' item-prefixed id and name, and the rows do not collide.
        __ctrl.ID = "HdExpdate"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control8
        Return __ctrl
    End Function

    Public Sub __DataBinding__control8(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As RepeaterItem
        Dim dataBindingExpressionBuilderTarget As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Container = CType(dataBindingExpressionBuilderTarget.BindingContainer, RepeaterItem)
        ' Uses the same dd/MM/yyyy format as the visible expiry cell, so the hidden value and the
        ' shown text match for each row.
        dataBindingExpressionBuilderTarget.Value = System.Convert.ToString(DataBinder.Eval(Container.DataItem, "ITD_EXPDATE", "{0:dd/MM/yyyy}"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control9() As DataBoundLiteralControl
        Dim __ctrl As DataBoundLiteralControl
        ' Four static and three bound strings: s0 closes the expiry cell, the bound strings fill
        ' the quantity, supplier and status cells, and s3 closes the row.
        __ctrl = New DataBoundLiteralControl(4, 3)
        __ctrl.TemplateControl = Me
        __ctrl.SetStaticString(0, vbCrLf & "                                            </td>" & vbCrLf & "                                            <td style=""width: 10%;"">" & vbCrLf & "                                                ")
        __ctrl.SetStaticString(1, vbCrLf & "                                            </td>" & vbCrLf & "                                            <td style=""width: 10%;"">" & vbCrLf & "                                                ")
        __ctrl.SetStaticString(2, vbCrLf & "                                            </td>" & vbCrLf & "                                            <td style=""width: 10%; text-align: center;"">" & vbCrLf & vbCrLf & "                                                ")
        __ctrl.SetStaticString(3, vbCrLf & "                                            " & vbCrLf & "                                            </td>" & vbCrLf & "                                        </tr>" & vbCrLf & "                                    </body>" & vbCrLf & "                                ")
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control9
        Return __ctrl
    End Function

    Public Sub __DataBind__control9(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As RepeaterItem
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Container = CType(target.BindingContainer, RepeaterItem)
        ' FormatNumber rounds ITN_QTY to zero decimals under the current culture, and every "." is
        ' then stripped. A culture that groups with dots turns "1.500" into "1500", while a
        ' comma-grouped "1,500" keeps its comma. The space and PurityType follow, so 12 with "Tab"
        ' gives "12 Tab".
        target.SetDataBoundString(0, System.Convert.ToString(FormatNumber(Container.DataItem("ITN_QTY"), 0).ToString().Replace(".", "") & " " & Container.DataItem("PurityType"), System.Globalization.CultureInfo.CurrentCulture))
        target.SetDataBoundString(1, System.Convert.ToString(Container.DataItem("SUC_NAME"), System.Globalization.CultureInfo.CurrentCulture))
        ' checkExpired gets CStr of the raw ITD_EXPDATE, not the dd/MM/yyyy text. A Date value
        ' converts with the current culture's short date, and CStr of DBNull throws
        ' InvalidCastException.
        target.SetDataBoundString(2, System.Convert.ToString(Me.checkExpired(CStr(Container.DataItem("ITD_EXPDATE"))), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control6(ByVal __ctrl As Control)
        ' Order matters here: literal, hidden input, literal. By the trace above, the hidden
        ' HdExpdate sits inside the expiry cell, after s4 and before control9's s0 closes that
        ' cell.
        Dim __ctrl1 As DataBoundLiteralControl = Me.__BuildControl__control7()
        Dim __ctrl2 As HtmlInputHidden
        Dim __ctrl3 As DataBoundLiteralControl
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        __parser.AddParsedSubObject(__ctrl1)
        __ctrl2 = Me.__BuildControl__control8()
        __parser.AddParsedSubObject(__ctrl2)
        __ctrl3 = Me.__BuildControl__control9()
        __parser.AddParsedSubObject(__ctrl3)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control10(ByVal __ctrl As Control)
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </table>" & vbCrLf & "                                "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlrptexpirymedicine() As Repeater
        Dim __ctrl As Repeater
        __ctrl = New Repeater()
        Me.rptexpirymedicine = __ctrl
        __ctrl.TemplateControl = Me
        ' There is no AlternatingItemTemplate, so every data row is built by
        ' __BuildControl__control6. The footer closes the table with the literal from
        ' __BuildControl__control10.
        __ctrl.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control5))
        __ctrl.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control6))
        __ctrl.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control10))
        __ctrl.ID = "rptexpirymedicine"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlPrintButn() As HtmlInputButton
        Dim __ctrl As HtmlInputButton
        __ctrl = New HtmlInputButton()
        Me.PrintButn = __ctrl
        __ctrl.TemplateControl = Me
        ' A plain type="button"; clicking it posts nothing, so printing is left to client script.
        CType(__ctrl, IAttributeAccessor).SetAttribute("type", "button")
        __ctrl.ID = "PrintButn"
        __ctrl.Value = "Print [Alt+P]"
        CType(__ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
        CType(__ctrl, IAttributeAccessor).SetAttribute("style", "float: right; width: 100px; margin-right: 20px; margin-bottom: 6px;")
        CType(__ctrl, IAttributeAccessor).SetAttribute("accesskey", "P")
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlbtSave() As Button
        Dim __ctrl As Button
        __ctrl = New Button()
        Me.btSave = __ctrl
        __ctrl.TemplateControl = Me
        ' The theme skin is applied before the properties below, so the values set afterwards take
        ' precedence over the skin's.
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "btSave"
        CType(__ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
        CType(__ctrl, IAttributeAccessor).SetAttribute("type", "button")
        __ctrl.Text = "Save"
        __ctrl.AccessKey = "s"
        __ctrl.ToolTip = "Save  [Alt+S]"
        ' The style hides the button but it is still rendered. Its Click is registered below as an
        ' async trigger of UpdatePanel1.
        CType(__ctrl, IAttributeAccessor).SetAttribute("Style", "text-align: center; margin-left: 60%; width: 80px; display: none;")
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlbtnadvsav() As HtmlInputButton
        Dim __ctrl As HtmlInputButton
        __ctrl = New HtmlInputButton()
        Me.btnadvsav = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ID = "btnadvsav"
        CType(__ctrl, IAttributeAccessor).SetAttribute("type", "button")
        __ctrl.Value = "button"
        CType(__ctrl, IAttributeAccessor).SetAttribute("style", "display: none;")
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control4(ByVal __ctrl As Control)
        Dim __ctrl1 As Repeater
        Dim __ctrl2 As HtmlInputButton
        Dim __ctrl3 As Button
        Dim __ctrl4 As HtmlInputButton
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        ' Resource slices continue end to end: 6499 + 1338 = 7837, 7837 + 459 = 8296, 8296 + 266 =
        ' 8562. The controls between them sit where the markup placed them.
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(7837, 459, True))
        __ctrl1 = Me.__BuildControlrptexpirymedicine()
        __parser.AddParsedSubObject(__ctrl1)
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(8296, 266, True))
        __ctrl2 = Me.__BuildControlPrintButn()
        __parser.AddParsedSubObject(__ctrl2)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        __ctrl3 = Me.__BuildControlbtSave()
        __parser.AddParsedSubObject(__ctrl3)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                        "))
        __ctrl4 = Me.__BuildControlbtnadvsav()
        __parser.AddParsedSubObject(__ctrl4)
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(8562, 478, True))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control12() As AsyncPostBackTrigger
        Dim __ctrl As AsyncPostBackTrigger
        __ctrl = New AsyncPostBackTrigger()
        ' The ControlID is resolved when the panel registers its triggers; renaming btSave without
        ' changing this string breaks that lookup.
        __ctrl.ControlID = "btSave"
        __ctrl.EventName = "Click"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control11(ByVal __ctrl As UpdatePanelTriggerCollection)
        Dim __ctrl1 As AsyncPostBackTrigger = Me.__BuildControl__control12()
        __ctrl.Add(__ctrl1)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlUpdatePanel1() As UpdatePanel
        Dim __ctrl As UpdatePanel
        __ctrl = New UpdatePanel()
        Me.UpdatePanel1 = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control4))
        __ctrl.ID = "UpdatePanel1"
        ' Triggers go straight into the panel's Triggers collection after its content template is
        ' assigned.
        Me.__BuildControl__control11(__ctrl.Triggers)
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControlContent2(ByVal __ctrl As Control)
        Dim __ctrl1 As UpdateProgress
        Dim __ctrl2 As UpdatePanel
        Dim __ctrl3 As UpdatePanel
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        ' DivPatInfo is rendered hidden and left empty.
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <div>" & vbCrLf & "        " & vbCrLf & "        <div id=""DivPatInfo"" class=""LGShadow LGBorder"" style=""display: none;"">" & vbCrLf & "        </div>" & vbCrLf & "        <div style=""padding-left: 10px;"">" & vbCrLf & "            "))
        __ctrl1 = Me.__BuildControlUpdateProgess1()
        __parser.AddParsedSubObject(__ctrl1)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            <div id=""DivDashBoardInfo"" style=""line-height: 14px; font-size: 14px; background-color: #e4e4e4; color: rgb(36, 38, 39); margin: 8px 0px 0px -8px; font-weight: bold; padding: 2px; margin-bottom: 6px; padding-left: 10px;"">" & vbCrLf & "                "))
        __ctrl2 = Me.__BuildControlUpdatepanel_Master1()
        __parser.AddParsedSubObject(__ctrl2)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </div>" & vbCrLf & "            "))
        __ctrl3 = Me.__BuildControlUpdatePanel1()
        __parser.AddParsedSubObject(__ctrl3)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        </div>" & vbCrLf & "    </div>" & vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControlTree(ByVal __ctrl As pharmacy_expirymedicine_aspx)
        ' MasterPageFile has to be set here, before the content templates are matched to the
        ' master page. InitializeCulture runs during FrameworkInitialize, so the culture it sets
        ' is the one FormatNumber and Convert.ToString use later at binding.
        __ctrl.Title = ""
        __ctrl.MasterPageFile = "~/Pharmacy/PharmacyHome.master"
        Me.InitializeCulture()
        ' The names given to AddContentTemplate must match ContentPlaceHolder IDs in
        ' PharmacyHome.master; an unmatched name throws when the master page is applied.
        Me.AddContentTemplate("Masterhead", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
        Me.AddContentTemplate("DoctorContentPlaceHolder", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        ' Only these whitespace literals lie outside the two Content regions.
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        ' The resource pointer is set before the tree is built, so every resource-based literal
        ' and render write reads from __stringResource.
        Me.SetStringResourcePointer(pharmacy_expirymedicine_aspx.__stringResource, 0)
        Me.__BuildControlTree(Me)
        Me.AddWrappedFileDependencies(pharmacy_expirymedicine_aspx.__fileDependencies)
        ' With input validation on, a later read of Form, QueryString or Cookies that holds
        ' markup-like input throws HttpRequestValidationException.
        Me.Request.ValidateInput()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Overrides Function GetTypeHashCode() As Integer
        ' The same constant is returned for every instance of this page type.
        Return -243481841
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        ' Hands the request straight to the base page, where the lifecycle runs:
        ' FrameworkInitialize, the events, data binding and rendering.
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
