' Builds the server-side control tree for a page that pairs a user dropdown and a Save button with
' two side-by-side checkbox tables: location rows on the left and bed rows on the right, all
' inside one partial-update panel. The first instance constructed reads a shared string resource
' and file-dependency list into shared fields, and every later instance reuses them. On each
' request FrameworkInitialize points the page at that resource before __BuildControlTree runs,
' because resource-backed literals read from it. __BuildControlTree then calls nested builder
' methods in document order, and each builder returns a control that its caller appends to its
' parent. Repeater rows are filled at data-binding time by handlers that copy named columns into
' literal text and hidden fields.
Option Explicit On


Namespace ASP
''' <summary>
''' Page class that adds only control construction to HK_UserGroupWiseSettings. It implements
''' IRequiresSessionState so the handler runs with read/write session state available to the
''' inherited code.
''' </summary>
Public Class hk_usergroupwisesettings_aspx
    Inherits HK_UserGroupWiseSettings
    Implements System.Web.SessionState.IRequiresSessionState
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub New()
        ' The base constructor must run first so that the instance members used below, such as
        ' ReadStringResource, are ready.
        MyBase.New
        ' The virtual path is set on every instance, and relative URLs in the head links below
        ' resolve against the page's folder, ~/HK/.
        Me.AppRelativeVirtualPath = "~/HK/UserGroupWiseSettings.aspx"
        ' The shared fields are filled once per application domain, by whichever instance is
        ' constructed first, and every later instance reads the same objects.
        If (Not Global.ASP.hk_usergroupwisesettings_aspx.__initialized) Then
            ' The string resource holds the large static markup chunks that
            ' CreateResourceBasedLiteralControl slices by offset and length further down.
            Global.ASP.hk_usergroupwisesettings_aspx.__stringResource = Me.ReadStringResource
            ' The .aspx path and its .vb code file are wrapped once and kept in a shared field, so
            ' FrameworkInitialize can register them on every request without rebuilding the list.
            Global.ASP.hk_usergroupwisesettings_aspx.__fileDependencies = Me.GetWrappedFileDependencies(New String() {"~/HK/UserGroupWiseSettings.aspx", "~/HK/UserGroupWiseSettings.aspx.vb"})
            ' The flag is raised only after both shared fields are assigned, so a constructor that
            ' sees it set finds both values present.
            Global.ASP.hk_usergroupwisesettings_aspx.__initialized = true
        End If
    End Sub
    
    ''' <summary>
    ''' Returning False turns off name-based wiring of handlers such as Page_Load. Any page event
    ''' handling in the base class has to be attached explicitly, for example with Handles clauses,
    ''' or it never runs.
    ''' </summary>
    Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
        Get
            Return false
        End Get
    End Property
    
    ''' <summary>
    ''' Creates the title element and gives it a fixed text child. __BuildControl__control2 adds it
    ''' as the first child of the head.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control3() As System.Web.UI.Control
        Dim ctrl As System.Web.UI.HtmlControls.HtmlTitle
        ctrl = New System.Web.UI.HtmlControls.HtmlTitle
        Dim _parser As System.Web.UI.IParserAccessor = CType(ctrl,System.Web.UI.IParserAccessor)
        ' The title text is a plain literal, so changing it here changes what the browser shows
        ' without touching the base class.
        _parser.AddParsedSubObject(New System.Web.UI.LiteralControl("House Keeping :: User Group Wise Settings"))
        Return ctrl
    End Function
    
    ''' <summary>
    ''' Creates the favicon link. The rel value goes through IAttributeAccessor because HtmlLink has
    ''' no dedicated property for it, and attributes set this way render as given.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control4() As System.Web.UI.Control
        Dim ctrl As System.Web.UI.HtmlControls.HtmlLink
        ctrl = New System.Web.UI.HtmlControls.HtmlLink
        CType(ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("rel", "shortcut icon")
        ' The path is relative to ~/HK/, so it climbs one folder and targets ~/Img/favicon.ico.
        ctrl.Href = "../Img/favicon.ico"
        Return ctrl
    End Function
    
    ''' <summary>
    ''' Stylesheet link, the first of seven that __BuildControl__control2 adds in this order. At
    ''' equal selector specificity, rules in a later sheet override rules in an earlier one, so
    ''' reordering these builders can change the page's look.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control5() As System.Web.UI.Control
        Dim ctrl As System.Web.UI.HtmlControls.HtmlLink
        ctrl = New System.Web.UI.HtmlControls.HtmlLink
        ctrl.Href = "../css/EMRStyle.css"
        CType(ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("rel", "stylesheet")
        CType(ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("type", "text/css")
        Return ctrl
    End Function
    
    ''' <summary>
    ''' Second stylesheet link. It uses the same rel and type pair as the previous one, and only the
    ''' target file differs.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control6() As System.Web.UI.Control
        Dim ctrl As System.Web.UI.HtmlControls.HtmlLink
        ctrl = New System.Web.UI.HtmlControls.HtmlLink
        ctrl.Href = "../css/EMRPatientRecord.css"
        CType(ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("rel", "stylesheet")
        CType(ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("type", "text/css")
        Return ctrl
    End Function
    
    ''' <summary>
    ''' Third stylesheet link. Its folder name is capitalised differently from the one before, which
    ''' matters only on a case-sensitive file system.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control7() As System.Web.UI.Control
        Dim ctrl As System.Web.UI.HtmlControls.HtmlLink
        ctrl = New System.Web.UI.HtmlControls.HtmlLink
        ctrl.Href = "../CSS/NSStyle.css"
        CType(ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("rel", "stylesheet")
        CType(ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("type", "text/css")
        Return ctrl
    End Function
    
    ''' <summary>
    ''' Stylesheet link for the jQuery UI theme. It sets only rel, with no type attribute, and
    ''' browsers then assume text/css for a stylesheet link.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control8() As System.Web.UI.Control
        Dim ctrl As System.Web.UI.HtmlControls.HtmlLink
        ctrl = New System.Web.UI.HtmlControls.HtmlLink
        ctrl.Href = "../jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css"
        CType(ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("rel", "stylesheet")
        Return ctrl
    End Function
    
    ''' <summary>
    ''' Stylesheet link for the table pagination styles. It sets both rel and type, like the site
    ''' sheets above.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control9() As System.Web.UI.Control
        Dim ctrl As System.Web.UI.HtmlControls.HtmlLink
        ctrl = New System.Web.UI.HtmlControls.HtmlLink
        ctrl.Href = "../CSS/jquery-DT-pagination.css"
        CType(ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("rel", "stylesheet")
        CType(ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("type", "text/css")
        Return ctrl
    End Function
    
    ''' <summary>
    ''' Stylesheet link served from the jQuery UI css folder. It sets rel and type.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control10() As System.Web.UI.Control
        Dim ctrl As System.Web.UI.HtmlControls.HtmlLink
        ctrl = New System.Web.UI.HtmlControls.HtmlLink
        ctrl.Href = "../jqueryui/css/ClockStyle.css"
        CType(ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("rel", "stylesheet")
        CType(ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("type", "text/css")
        Return ctrl
    End Function
    
    ''' <summary>
    ''' Last stylesheet link in the head. Like the theme sheet, it sets only rel.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control11() As System.Web.UI.Control
        Dim ctrl As System.Web.UI.HtmlControls.HtmlLink
        ctrl = New System.Web.UI.HtmlControls.HtmlLink
        ctrl.Href = "../jqueryui/css/listbox.css"
        CType(ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("rel", "stylesheet")
        Return ctrl
    End Function
    
    ''' <summary>
    ''' Assembles the head element. It appends the title, the favicon link and the seven stylesheet
    ''' links in a fixed order, then one resource-backed literal.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control2() As System.Web.UI.Control
        Dim ctrl As System.Web.UI.HtmlControls.HtmlHead
        ' The tag name passed here is what the element renders as.
        ctrl = New System.Web.UI.HtmlControls.HtmlHead("head")
        Dim child1 As System.Web.UI.HtmlControls.HtmlTitle
        Dim child2 As System.Web.UI.HtmlControls.HtmlLink
        Dim child3 As System.Web.UI.HtmlControls.HtmlLink
        Dim child4 As System.Web.UI.HtmlControls.HtmlLink
        Dim child5 As System.Web.UI.HtmlControls.HtmlLink
        Dim child6 As System.Web.UI.HtmlControls.HtmlLink
        Dim child7 As System.Web.UI.HtmlControls.HtmlLink
        Dim child8 As System.Web.UI.HtmlControls.HtmlLink
        Dim child9 As System.Web.UI.HtmlControls.HtmlLink
        ' Each child is built and then appended immediately, and append order is render order
        ' inside the head.
        child1 = CType(Me.__BuildControl__control3,System.Web.UI.HtmlControls.HtmlTitle)
        CType(ctrl,System.Web.UI.IParserAccessor).AddParsedSubObject(child1)
        child2 = CType(Me.__BuildControl__control4,System.Web.UI.HtmlControls.HtmlLink)
        CType(ctrl,System.Web.UI.IParserAccessor).AddParsedSubObject(child2)
        child3 = CType(Me.__BuildControl__control5,System.Web.UI.HtmlControls.HtmlLink)
        CType(ctrl,System.Web.UI.IParserAccessor).AddParsedSubObject(child3)
        child4 = CType(Me.__BuildControl__control6,System.Web.UI.HtmlControls.HtmlLink)
        CType(ctrl,System.Web.UI.IParserAccessor).AddParsedSubObject(child4)
        child5 = CType(Me.__BuildControl__control7,System.Web.UI.HtmlControls.HtmlLink)
        CType(ctrl,System.Web.UI.IParserAccessor).AddParsedSubObject(child5)
        child6 = CType(Me.__BuildControl__control8,System.Web.UI.HtmlControls.HtmlLink)
        CType(ctrl,System.Web.UI.IParserAccessor).AddParsedSubObject(child6)
        child7 = CType(Me.__BuildControl__control9,System.Web.UI.HtmlControls.HtmlLink)
        CType(ctrl,System.Web.UI.IParserAccessor).AddParsedSubObject(child7)
        child8 = CType(Me.__BuildControl__control10,System.Web.UI.HtmlControls.HtmlLink)
        CType(ctrl,System.Web.UI.IParserAccessor).AddParsedSubObject(child8)
        child9 = CType(Me.__BuildControl__control11,System.Web.UI.HtmlControls.HtmlLink)
        CType(ctrl,System.Web.UI.IParserAccessor).AddParsedSubObject(child9)
        ' Appends the slice of the shared string resource that starts at offset 0 and is 4817
        ' characters long. The next resource slice in the tree starts exactly at 4817 (0 + 4817),
        ' so the slices sit back to back in the resource.
        CType(ctrl,System.Web.UI.IParserAccessor).AddParsedSubObject(Me.CreateResourceBasedLiteralControl(0, 4817, true))
        Return ctrl
    End Function
    
    ''' <summary>
    ''' Creates the ScriptManager and stores it in the page field, so inherited code can reach it by
    ''' name.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlscripmanager1() As System.Web.UI.ScriptManager
        Dim ctrl As System.Web.UI.ScriptManager
        ctrl = New System.Web.UI.ScriptManager
        ' The field is assigned before the ID is set, and nothing in between reads the ID.
        Me.scripmanager1 = ctrl
        ctrl.ID = "scripmanager1"
        Return ctrl
    End Function
    
    ''' <summary>
    ''' Fills the progress template with a static "please wait" block. The builder runs each time
    ''' the template is instantiated into a container, not once at page construction.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub __BuildControl__control12(ByVal __ctrl As System.Web.UI.Control)
        Dim _parser As System.Web.UI.IParserAccessor = CType(__ctrl,System.Web.UI.IParserAccessor)
        _parser.AddParsedSubObject(New System.Web.UI.LiteralControl(""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                <div class=""divLoadStatus"" style=""top: 4px"">"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                    Working...Please Wait..."&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                </div>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"            "))
    End Sub
    
    ''' <summary>
    ''' Creates the UpdateProgress control. No associated panel ID is set, so its template shows
    ''' during any asynchronous postback on the page, including those from the UpdatePanel built
    ''' later.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlupdateProgress1() As System.Web.UI.UpdateProgress
        Dim ctrl As System.Web.UI.UpdateProgress
        ctrl = New System.Web.UI.UpdateProgress
        Me.updateProgress1 = ctrl
        ' A CompiledTemplateBuilder wraps the builder method as an ITemplate, and the progress
        ' control invokes it when it builds its template content.
        ctrl.ProgressTemplate = New System.Web.UI.CompiledTemplateBuilder(AddressOf Me.__BuildControl__control12)
        ctrl.ID = "updateProgress1"
        Return ctrl
    End Function
    
    ''' <summary>
    ''' Creates the users dropdown and stores it in the page field. Its items are not set here, so
    ''' the list stays empty unless the base class fills it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlcmbUsers() As System.Web.UI.WebControls.DropDownList
        Dim ctrl As System.Web.UI.WebControls.DropDownList
        ctrl = New System.Web.UI.WebControls.DropDownList
        Me.cmbUsers = ctrl
        ' Setting TemplateControl ties the control to this page, which data-binding expressions
        ' and relative URL resolution use.
        ctrl.TemplateControl = Me
        ' The stylesheet skin is applied before any property below is set, so every value set
        ' explicitly here overrides the skin's value for the same property.
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "cmbUsers"
        ' The inline width and margin are passed as a raw attribute rather than through Width, so
        ' they render as written.
        CType(ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("Style", "width: 210px;margin-left:5%;")
        ' With AutoPostBack on, changing the selection posts the form. Because the dropdown sits
        ' inside the UpdatePanel's template, that post is an asynchronous partial update by
        ' default.
        ctrl.AutoPostBack = true
        Return ctrl
    End Function
    
    ''' <summary>
    ''' Creates the Save button and stores it in the page field. It is a plain HTML input rather
    ''' than a WebControl, so it gets no skin.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlbtnSave() As System.Web.UI.HtmlControls.HtmlInputButton
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputButton
        ctrl = New System.Web.UI.HtmlControls.HtmlInputButton
        Me.btnSave = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "btnSave"
        ' With type "button" the browser does not submit the form on click by itself, so any save
        ' has to come from script or from a postback wired elsewhere.
        CType(ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("type", "button")
        CType(ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("class", "NewButton")
        ctrl.Value = " Save [Alt+S] "
        CType(ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("style", "height: 30px; width: 110px;")
        ' The access key pairs with the "[Alt+S]" text in the button's value. If one changes, the
        ' other should change with it.
        CType(ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("accesskey", "S")
        Return ctrl
    End Function
    
    ''' <summary>
    ''' Creates the hidden field kept in hidShowDiv. Its value travels with each postback, so server
    ''' and page can exchange a flag through it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlhidShowDiv() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
        Me.hidShowDiv = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidShowDiv"
        Return ctrl
    End Function
    
    ''' <summary>
    ''' Select-all checkbox for the location table header. Each Repeater header lives in its own
    ''' naming container, so reusing the ID chkSelectAll in the bed header does not clash.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control15() As System.Web.UI.Control
        Dim ctrl As System.Web.UI.WebControls.CheckBox
        ctrl = New System.Web.UI.WebControls.CheckBox
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ToolTip = "Select All"
        CType(ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("Style", "margin-right: 18px;")
        ctrl.ID = "chkSelectAll"
        ' The two header boxes share an ID and differ in this class, SelAll here and SelAllBed for
        ' beds, so selecting them by class tells them apart.
        ctrl.CssClass = "SelAll"
        Return ctrl
    End Function
    
    ''' <summary>
    ''' Header template of the location repeater. It emits a resource slice, then the select-all
    ''' checkbox, then literal markup that closes the header cell, row and thead.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub __BuildControl__control14(ByVal __ctrl As System.Web.UI.Control)
        Dim _parser As System.Web.UI.IParserAccessor = CType(__ctrl,System.Web.UI.IParserAccessor)
        ' Resource slice at offset 4817, 1418 characters long. It ends at 6235, which is exactly
        ' where the bed header's slice begins.
        _parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(4817, 1418, true))
        Dim child1 As System.Web.UI.WebControls.CheckBox
        child1 = CType(Me.__BuildControl__control15,System.Web.UI.WebControls.CheckBox)
        _parser.AddParsedSubObject(child1)
        _parser.AddParsedSubObject(New System.Web.UI.LiteralControl(""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                                                </td>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                                            </tr>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                                        </thead>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                                "))
    End Sub
    
    ''' <summary>
    ''' Opening literal of a location row. Static and bound parts alternate, so this control renders
    ''' static0, bound0, static1, bound1, static2, bound2 and then static3.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control17() As System.Web.UI.DataBoundLiteralControl
        Dim ctrl As System.Web.UI.DataBoundLiteralControl
        ' Four static strings and three bound strings, matching the four SetStaticString calls
        ' below and the three SetDataBoundString calls in __DataBind__control17.
        ctrl = New System.Web.UI.DataBoundLiteralControl(4, 3)
        ctrl.TemplateControl = Me
        ctrl.SetStaticString(0, ""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                                    <tr data-locode='")
        ctrl.SetStaticString(1, "'>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                                        <td style=""width: 5%; font-size: 12px;"">"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                                            ")
        ctrl.SetStaticString(2, ""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                                        </td>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                                        <td style=""width: 30%; font-size: 12px;"">"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                                            ")
        ctrl.SetStaticString(3, ""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                                            ")
        ' The bound strings are filled only when DataBinding fires, so rows show empty values
        ' until the repeater is data-bound.
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control17
        Return ctrl
    End Function
    
    ''' <summary>
    ''' Fills a location row's three bound slots from the current RepeaterItem. DataItem is indexed
    ''' by column name through late binding, so the bound object has to answer a string default
    ''' indexer at run time.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub __DataBind__control17(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.DataBoundLiteralControl = CType(sender,System.Web.UI.DataBoundLiteralControl)
        Container = CType(target.BindingContainer,System.Web.UI.WebControls.RepeaterItem)
        ' HL_CODE goes into the tr's data-locode attribute, between the single quotes opened in
        ' static string 0 and closed in static string 1.
        target.SetDataBoundString(0, System.Convert.ToString(Container.DataItem("HL_CODE"),System.Globalization.CultureInfo.CurrentCulture))
        ' Row numbers are one-based. ItemIndex 0 renders "1" and ItemIndex 4 renders "5", and they
        ' restart at 1 on every rebind.
        target.SetDataBoundString(1, System.Convert.ToString((Container.ItemIndex + 1),System.Globalization.CultureInfo.CurrentCulture))
        ' LOCATION is cast to String and then proper-cased, so "NORTH WING" shows as "North Wing".
        ' A DBNull in this column makes the CType throw InvalidCastException before StrConv runs.
        target.SetDataBoundString(2, System.Convert.ToString(StrConv(CType(Container.DataItem("LOCATION"),String), VbStrConv.ProperCase),System.Globalization.CultureInfo.CurrentCulture))
    End Sub
    
    ''' <summary>
    ''' Hidden field that carries a row's raw LOCATION value. The row's RepeaterItem is its naming
    ''' container, so every row gets a distinct client name even though all of them use ID
    ''' hdnLocation.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control18() As System.Web.UI.Control
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl.TemplateControl = Me
        CType(ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnLocation"
        ' The value is assigned only when DataBinding fires for this row, and after that view
        ' state carries it across postbacks.
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control18
        Return ctrl
    End Function
    
    ''' <summary>
    ''' Copies LOCATION without proper-casing, so the hidden value keeps the original case while the
    ''' visible cell shows the proper-cased form. Convert.ToString turns DBNull into an empty string
    ''' here.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub __DataBinding__control18(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender,System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer,System.Web.UI.WebControls.RepeaterItem)
        target.Value = System.Convert.ToString(Container.DataItem("LOCATION"),System.Globalization.CultureInfo.CurrentCulture)
    End Sub
    
    ''' <summary>
    ''' Per-row hidden field with ID hidlocode. A page-level field with the same ID is built
    ''' separately, and the two do not clash because this one sits inside a RepeaterItem naming
    ''' container.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control19() As System.Web.UI.Control
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl.TemplateControl = Me
        CType(ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidlocode"
        ' The handler runs at data-binding time, so the field is empty in any row that was never
        ' bound.
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control19
        Return ctrl
    End Function
    
    ''' <summary>
    ''' Stores the row's HL_CODE, the same value rendered into the tr's data-locode attribute, so
    ''' server code can read it back from this field after a postback.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub __DataBinding__control19(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender,System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer,System.Web.UI.WebControls.RepeaterItem)
        target.Value = System.Convert.ToString(Container.DataItem("HL_CODE"),System.Globalization.CultureInfo.CurrentCulture)
    End Sub
    
    ''' <summary>
    ''' Closes the location cell and opens the building cell. Two static strings and one bound
    ''' string render as static0, BUILDING, static1.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control20() As System.Web.UI.DataBoundLiteralControl
        Dim ctrl As System.Web.UI.DataBoundLiteralControl
        ctrl = New System.Web.UI.DataBoundLiteralControl(2, 1)
        ctrl.TemplateControl = Me
        ctrl.SetStaticString(0, ""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                                        </td>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                                        <td style=""width: 30%; font-size: 12px;"">"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                                            ")
        ctrl.SetStaticString(1, ""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                                            ")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control20
        Return ctrl
    End Function
    
    ''' <summary>
    ''' Proper-cases BUILDING for display. A DBNull in this column throws at the CType cast, as with
    ''' LOCATION.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub __DataBind__control20(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.DataBoundLiteralControl = CType(sender,System.Web.UI.DataBoundLiteralControl)
        Container = CType(target.BindingContainer,System.Web.UI.WebControls.RepeaterItem)
        target.SetDataBoundString(0, System.Convert.ToString(StrConv(CType(Container.DataItem("BUILDING"),String), VbStrConv.ProperCase),System.Globalization.CultureInfo.CurrentCulture))
    End Sub
    
    ''' <summary>
    ''' Hidden field holding the raw BUILDING value of each row.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control21() As System.Web.UI.Control
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl.TemplateControl = Me
        CType(ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnBuilding"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control21
        Return ctrl
    End Function
    
    ''' <summary>
    ''' Copies BUILDING unchanged, and an empty string when the column is DBNull.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub __DataBinding__control21(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender,System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer,System.Web.UI.WebControls.RepeaterItem)
        target.Value = System.Convert.ToString(Container.DataItem("BUILDING"),System.Globalization.CultureInfo.CurrentCulture)
    End Sub
    
    ''' <summary>
    ''' Closes the building cell and opens the floor cell, using the same two-static, one-bound
    ''' layout as the building literal.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control22() As System.Web.UI.DataBoundLiteralControl
        Dim ctrl As System.Web.UI.DataBoundLiteralControl
        ctrl = New System.Web.UI.DataBoundLiteralControl(2, 1)
        ctrl.TemplateControl = Me
        ctrl.SetStaticString(0, ""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                                        </td>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                                        <td style=""width: 30%; font-size: 12px;"">"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                                            ")
        ctrl.SetStaticString(1, ""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                                            ")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control22
        Return ctrl
    End Function
    
    ''' <summary>
    ''' Proper-cases FLOOR for display, so "GROUND FLOOR" shows as "Ground Floor".
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub __DataBind__control22(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.DataBoundLiteralControl = CType(sender,System.Web.UI.DataBoundLiteralControl)
        Container = CType(target.BindingContainer,System.Web.UI.WebControls.RepeaterItem)
        target.SetDataBoundString(0, System.Convert.ToString(StrConv(CType(Container.DataItem("FLOOR"),String), VbStrConv.ProperCase),System.Globalization.CultureInfo.CurrentCulture))
    End Sub
    
    ''' <summary>
    ''' Hidden field holding the raw FLOOR value of each row.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control23() As System.Web.UI.Control
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl.TemplateControl = Me
        CType(ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnFloor"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control23
        Return ctrl
    End Function
    
    ''' <summary>
    ''' Copies FLOOR unchanged, so the server side sees the value as stored.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub __DataBinding__control23(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender,System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer,System.Web.UI.WebControls.RepeaterItem)
        target.Value = System.Convert.ToString(Container.DataItem("FLOOR"),System.Globalization.CultureInfo.CurrentCulture)
    End Sub
    
    ''' <summary>
    ''' Row selection checkbox for a location row. No handler is attached, so its checked state is
    ''' read only when some code walks the repeater items.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control24() As System.Web.UI.Control
        Dim ctrl As System.Web.UI.WebControls.CheckBox
        ctrl = New System.Web.UI.WebControls.CheckBox
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        CType(ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("Style", "margin-right: 18px;")
        ctrl.ID = "chkRoWSelect"
        ' The class is set as a raw attribute, while the header box uses CssClass. Markup that
        ' selects row boxes by class must use chkboxClass.
        CType(ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("class", "chkboxClass")
        Return ctrl
    End Function
    
    ''' <summary>
    ''' Location item template. Its output splits into five cells of 5%, 30%, 30%, 30% and 5% width
    ''' (100% in total): row number, location, building and floor (each with its hidden copies), and
    ''' the selection checkbox.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub __BuildControl__control16(ByVal __ctrl As System.Web.UI.Control)
        Dim _parser As System.Web.UI.IParserAccessor = CType(__ctrl,System.Web.UI.IParserAccessor)
        Dim child1 As System.Web.UI.DataBoundLiteralControl
        ' The order of the children below is the row's markup order, because each literal leaves a
        ' td open for the next hidden field or checkbox. Moving one call breaks the table
        ' structure.
        child1 = CType(Me.__BuildControl__control17,System.Web.UI.DataBoundLiteralControl)
        _parser.AddParsedSubObject(child1)
        Dim child2 As System.Web.UI.HtmlControls.HtmlInputHidden
        child2 = CType(Me.__BuildControl__control18,System.Web.UI.HtmlControls.HtmlInputHidden)
        _parser.AddParsedSubObject(child2)
        ' Whitespace literal between the two hidden fields. It affects only the spacing of the
        ' rendered source.
        _parser.AddParsedSubObject(New System.Web.UI.LiteralControl(""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                                            "))
        Dim child3 As System.Web.UI.HtmlControls.HtmlInputHidden
        child3 = CType(Me.__BuildControl__control19,System.Web.UI.HtmlControls.HtmlInputHidden)
        _parser.AddParsedSubObject(child3)
        Dim child4 As System.Web.UI.DataBoundLiteralControl
        child4 = CType(Me.__BuildControl__control20,System.Web.UI.DataBoundLiteralControl)
        _parser.AddParsedSubObject(child4)
        Dim child5 As System.Web.UI.HtmlControls.HtmlInputHidden
        child5 = CType(Me.__BuildControl__control21,System.Web.UI.HtmlControls.HtmlInputHidden)
        _parser.AddParsedSubObject(child5)
        Dim child6 As System.Web.UI.DataBoundLiteralControl
        child6 = CType(Me.__BuildControl__control22,System.Web.UI.DataBoundLiteralControl)
        _parser.AddParsedSubObject(child6)
        Dim child7 As System.Web.UI.HtmlControls.HtmlInputHidden
        child7 = CType(Me.__BuildControl__control23,System.Web.UI.HtmlControls.HtmlInputHidden)
        _parser.AddParsedSubObject(child7)
        ' Closes the floor cell and opens the narrow cell that holds the selection checkbox.
        _parser.AddParsedSubObject(New System.Web.UI.LiteralControl(""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                                        </td>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                                        <td style=""width: 5%; font-size: 12px;"">"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                                            "))
        Dim child8 As System.Web.UI.WebControls.CheckBox
        child8 = CType(Me.__BuildControl__control24,System.Web.UI.WebControls.CheckBox)
        _parser.AddParsedSubObject(child8)
        ' Closes the checkbox cell and the row, so one table row is complete per item.
        _parser.AddParsedSubObject(New System.Web.UI.LiteralControl(""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                                        </td>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                                    </tr>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                                "))
    End Sub
    
    ''' <summary>
    ''' Location footer template. The header ends by closing thead and this closes the table, so the
    ''' item rows render between them.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub __BuildControl__control25(ByVal __ctrl As System.Web.UI.Control)
        Dim _parser As System.Web.UI.IParserAccessor = CType(__ctrl,System.Web.UI.IParserAccessor)
        _parser.AddParsedSubObject(New System.Web.UI.LiteralControl(""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                                    </table>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                                "))
    End Sub
    
    ''' <summary>
    ''' Creates the location repeater and stores it in the page field. It renders nothing until a
    ''' data source is bound and DataBind is called, and then the header, one item per record and
    ''' the footer appear in that order.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlrptLocation() As System.Web.UI.WebControls.Repeater
        Dim ctrl As System.Web.UI.WebControls.Repeater
        ctrl = New System.Web.UI.WebControls.Repeater
        Me.rptLocation = ctrl
        ctrl.TemplateControl = Me
        ' Header, item and footer each get their own builder. The Repeater calls the item builder
        ' once per data record, inside a new RepeaterItem.
        ctrl.HeaderTemplate = New System.Web.UI.CompiledTemplateBuilder(AddressOf Me.__BuildControl__control14)
        ctrl.ItemTemplate = New System.Web.UI.CompiledTemplateBuilder(AddressOf Me.__BuildControl__control16)
        ctrl.FooterTemplate = New System.Web.UI.CompiledTemplateBuilder(AddressOf Me.__BuildControl__control25)
        ctrl.ID = "rptLocation"
        Return ctrl
    End Function
    
    ''' <summary>
    ''' Page-level hidden field with ID hidlocode, kept in the page field. It is distinct from the
    ''' per-row fields of the same ID because it sits outside the repeater.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlhidlocode() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
        Me.hidlocode = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidlocode"
        Return ctrl
    End Function
    
    ''' <summary>
    ''' Select-all checkbox for the bed table header, with class SelAllBed to tell it from the
    ''' location one.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control27() As System.Web.UI.Control
        Dim ctrl As System.Web.UI.WebControls.CheckBox
        ctrl = New System.Web.UI.WebControls.CheckBox
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ToolTip = "Select All"
        CType(ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("Style", "margin-right: 18px;")
        ctrl.ID = "chkSelectAll"
        ctrl.CssClass = "SelAllBed"
        Return ctrl
    End Function
    
    ''' <summary>
    ''' Bed header template, with the same three-part layout as the location header: a resource
    ''' slice, the checkbox, and closing markup.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub __BuildControl__control26(ByVal __ctrl As System.Web.UI.Control)
        Dim _parser As System.Web.UI.IParserAccessor = CType(__ctrl,System.Web.UI.IParserAccessor)
        ' Resource slice from offset 6235 for 1194 characters, ending at 7429 (6235 + 1194), where
        ' the update panel's first slice starts.
        _parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(6235, 1194, true))
        Dim child1 As System.Web.UI.WebControls.CheckBox
        child1 = CType(Me.__BuildControl__control27,System.Web.UI.WebControls.CheckBox)
        _parser.AddParsedSubObject(child1)
        _parser.AddParsedSubObject(New System.Web.UI.LiteralControl(""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                                                </td>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                                            </tr>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                                        </thead>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                                "))
    End Sub
    
    ''' <summary>
    ''' Opening literal of a bed row. BD_CODE goes into data-bdcode, and the row number and the NS
    ''' value fill the first two cells.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control29() As System.Web.UI.DataBoundLiteralControl
        Dim ctrl As System.Web.UI.DataBoundLiteralControl
        ctrl = New System.Web.UI.DataBoundLiteralControl(4, 3)
        ctrl.TemplateControl = Me
        ctrl.SetStaticString(0, ""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                                    <tr data-bdcode='")
        ctrl.SetStaticString(1, "'>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                                        <td style=""width:10%; font-size: 12px;"">"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                                            ")
        ctrl.SetStaticString(2, ""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                                        </td>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                                        <td style=""width:40%; font-size: 12px;"">"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                                            ")
        ctrl.SetStaticString(3, ""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                                            ")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control29
        Return ctrl
    End Function
    
    ''' <summary>
    ''' Fills the bed row's bound slots. Numbering is one-based here too, so the third record,
    ''' ItemIndex 2, shows "3".
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub __DataBind__control29(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.DataBoundLiteralControl = CType(sender,System.Web.UI.DataBoundLiteralControl)
        Container = CType(target.BindingContainer,System.Web.UI.WebControls.RepeaterItem)
        target.SetDataBoundString(0, System.Convert.ToString(Container.DataItem("BD_CODE"),System.Globalization.CultureInfo.CurrentCulture))
        target.SetDataBoundString(1, System.Convert.ToString((Container.ItemIndex + 1),System.Globalization.CultureInfo.CurrentCulture))
        ' NS is proper-cased for display, and a DBNull in that column throws at the CType cast.
        target.SetDataBoundString(2, System.Convert.ToString(StrConv(CType(Container.DataItem("NS"),String), VbStrConv.ProperCase),System.Globalization.CultureInfo.CurrentCulture))
    End Sub
    
    ''' <summary>
    ''' Hidden field holding the raw NS value inside the same cell as the displayed NS text.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control30() As System.Web.UI.Control
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl.TemplateControl = Me
        CType(ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnNs"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control30
        Return ctrl
    End Function
    
    ''' <summary>
    ''' Copies NS unchanged, and an empty string when the column is DBNull.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub __DataBinding__control30(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender,System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer,System.Web.UI.WebControls.RepeaterItem)
        target.Value = System.Convert.ToString(Container.DataItem("NS"),System.Globalization.CultureInfo.CurrentCulture)
    End Sub
    
    ''' <summary>
    ''' Closes the NS cell and opens the 40%-wide cell for BDC_NO.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control31() As System.Web.UI.DataBoundLiteralControl
        Dim ctrl As System.Web.UI.DataBoundLiteralControl
        ctrl = New System.Web.UI.DataBoundLiteralControl(2, 1)
        ctrl.TemplateControl = Me
        ctrl.SetStaticString(0, ""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                                        </td>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                                        <td style=""width:40%; font-size: 12px;"">"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                                            ")
        ctrl.SetStaticString(1, ""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                                            ")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control31
        Return ctrl
    End Function
    
    ''' <summary>
    ''' BDC_NO is proper-cased for display, so an all-letter value like "WARD A" becomes "Ward A",
    ''' while digits pass through as they are.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub __DataBind__control31(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.DataBoundLiteralControl = CType(sender,System.Web.UI.DataBoundLiteralControl)
        Container = CType(target.BindingContainer,System.Web.UI.WebControls.RepeaterItem)
        target.SetDataBoundString(0, System.Convert.ToString(StrConv(CType(Container.DataItem("BDC_NO"),String), VbStrConv.ProperCase),System.Globalization.CultureInfo.CurrentCulture))
    End Sub
    
    ''' <summary>
    ''' Hidden field holding the raw BDC_NO of each bed row.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control32() As System.Web.UI.Control
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl.TemplateControl = Me
        CType(ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnBedNo"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control32
        Return ctrl
    End Function
    
    ''' <summary>
    ''' Copies BDC_NO as stored, without proper-casing.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub __DataBinding__control32(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender,System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer,System.Web.UI.WebControls.RepeaterItem)
        target.Value = System.Convert.ToString(Container.DataItem("BDC_NO"),System.Globalization.CultureInfo.CurrentCulture)
    End Sub
    
    ''' <summary>
    ''' Per-row hidden field with ID hidbdcode. Like hidlocode, it shares its ID with a page-level
    ''' field without clashing, thanks to the RepeaterItem naming container.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control33() As System.Web.UI.Control
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl.TemplateControl = Me
        CType(ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidbdcode"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control33
        Return ctrl
    End Function
    
    ''' <summary>
    ''' Stores BD_CODE, the same value placed in the row's data-bdcode attribute.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub __DataBinding__control33(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender,System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer,System.Web.UI.WebControls.RepeaterItem)
        target.Value = System.Convert.ToString(Container.DataItem("BD_CODE"),System.Globalization.CultureInfo.CurrentCulture)
    End Sub
    
    ''' <summary>
    ''' Row selection checkbox for a bed row. It carries class BedchkboxClass where location rows
    ''' use chkboxClass, so class selectors can address each table separately.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control34() As System.Web.UI.Control
        Dim ctrl As System.Web.UI.WebControls.CheckBox
        ctrl = New System.Web.UI.WebControls.CheckBox
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        CType(ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("Style", "margin-right: 18px;")
        ctrl.ID = "chkRoWSelect"
        CType(ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("class", "BedchkboxClass")
        Return ctrl
    End Function
    
    ''' <summary>
    ''' Bed item template. Its four cells are 10%, 40%, 40% and 10% wide (100% in total): row
    ''' number, NS, BDC_NO and the selection checkbox.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub __BuildControl__control28(ByVal __ctrl As System.Web.UI.Control)
        Dim _parser As System.Web.UI.IParserAccessor = CType(__ctrl,System.Web.UI.IParserAccessor)
        Dim child1 As System.Web.UI.DataBoundLiteralControl
        child1 = CType(Me.__BuildControl__control29,System.Web.UI.DataBoundLiteralControl)
        _parser.AddParsedSubObject(child1)
        Dim child2 As System.Web.UI.HtmlControls.HtmlInputHidden
        child2 = CType(Me.__BuildControl__control30,System.Web.UI.HtmlControls.HtmlInputHidden)
        _parser.AddParsedSubObject(child2)
        Dim child3 As System.Web.UI.DataBoundLiteralControl
        child3 = CType(Me.__BuildControl__control31,System.Web.UI.DataBoundLiteralControl)
        _parser.AddParsedSubObject(child3)
        Dim child4 As System.Web.UI.HtmlControls.HtmlInputHidden
        child4 = CType(Me.__BuildControl__control32,System.Web.UI.HtmlControls.HtmlInputHidden)
        _parser.AddParsedSubObject(child4)
        _parser.AddParsedSubObject(New System.Web.UI.LiteralControl(""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                                            "))
        Dim child5 As System.Web.UI.HtmlControls.HtmlInputHidden
        child5 = CType(Me.__BuildControl__control33,System.Web.UI.HtmlControls.HtmlInputHidden)
        _parser.AddParsedSubObject(child5)
        ' Closes the BDC_NO cell and opens the checkbox cell. The leading space in the style value
        ' has no effect on rendering.
        _parser.AddParsedSubObject(New System.Web.UI.LiteralControl(""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                                        </td>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                                        <td style="" width:10%;font-size: 12px;"">"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                                            "))
        Dim child6 As System.Web.UI.WebControls.CheckBox
        child6 = CType(Me.__BuildControl__control34,System.Web.UI.WebControls.CheckBox)
        _parser.AddParsedSubObject(child6)
        _parser.AddParsedSubObject(New System.Web.UI.LiteralControl(""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                                        </td>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                                    </tr>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                                "))
    End Sub
    
    ''' <summary>
    ''' Bed footer template, which closes the table after the last bed row.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub __BuildControl__control35(ByVal __ctrl As System.Web.UI.Control)
        Dim _parser As System.Web.UI.IParserAccessor = CType(__ctrl,System.Web.UI.IParserAccessor)
        _parser.AddParsedSubObject(New System.Web.UI.LiteralControl(""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                                    </table>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                                "))
    End Sub
    
    ''' <summary>
    ''' Creates the bed repeater and stores it in RptBeds. It follows the same header, item and
    ''' footer pattern as the location repeater, with bed columns.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlRptBeds() As System.Web.UI.WebControls.Repeater
        Dim ctrl As System.Web.UI.WebControls.Repeater
        ctrl = New System.Web.UI.WebControls.Repeater
        Me.RptBeds = ctrl
        ctrl.TemplateControl = Me
        ctrl.HeaderTemplate = New System.Web.UI.CompiledTemplateBuilder(AddressOf Me.__BuildControl__control26)
        ctrl.ItemTemplate = New System.Web.UI.CompiledTemplateBuilder(AddressOf Me.__BuildControl__control28)
        ctrl.FooterTemplate = New System.Web.UI.CompiledTemplateBuilder(AddressOf Me.__BuildControl__control35)
        ctrl.ID = "RptBeds"
        Return ctrl
    End Function
    
    ''' <summary>
    ''' Page-level hidden field kept in hidbdcode. It sits in the right-hand column next to the bed
    ''' table.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlhidbdcode() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
        Me.hidbdcode = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl,System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidbdcode"
        Return ctrl
    End Function
    
    ''' <summary>
    ''' Content of the UpdatePanel. It lays out the users dropdown and the Save button, the
    ''' hidShowDiv field, then the location table with its hidden field on the left and the bed
    ''' table with its hidden field on the right.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub __BuildControl__control13(ByVal __ctrl As System.Web.UI.Control)
        Dim _parser As System.Web.UI.IParserAccessor = CType(__ctrl,System.Web.UI.IParserAccessor)
        ' Resource slice from offset 7429 for 1226 characters, immediately before the dropdown.
        _parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(7429, 1226, true))
        Dim child1 As System.Web.UI.WebControls.DropDownList
        child1 = CType(Me.__BuildControlcmbUsers,System.Web.UI.WebControls.DropDownList)
        _parser.AddParsedSubObject(child1)
        ' Closes the dropdown's cell and opens the 20%-wide cell that holds the Save button.
        _parser.AddParsedSubObject(New System.Web.UI.LiteralControl(""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                                </td>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                                <td style=""width: 20%; color: Black;"">"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                                    "))
        Dim child2 As System.Web.UI.HtmlControls.HtmlInputButton
        child2 = CType(Me.__BuildControlbtnSave,System.Web.UI.HtmlControls.HtmlInputButton)
        _parser.AddParsedSubObject(child2)
        ' Closes the button row, the toolbar table and its div, so the hidden field and the tables
        ' that follow sit outside the toolbar.
        _parser.AddParsedSubObject(New System.Web.UI.LiteralControl(""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                                </td>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                                 <td style=""width: 20%; color: Black;""></td>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                            </tr>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                        </table>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                    </div>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                    "))
        Dim child3 As System.Web.UI.HtmlControls.HtmlInputHidden
        child3 = CType(Me.__BuildControlhidShowDiv,System.Web.UI.HtmlControls.HtmlInputHidden)
        _parser.AddParsedSubObject(child3)
        ' Resource slice from offset 8655 for 847 characters, ending at 9502. It directly follows
        ' the previous slice (7429 + 1226 = 8655), which keeps the resource's chunks contiguous.
        _parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(8655, 847, true))
        Dim child4 As System.Web.UI.WebControls.Repeater
        child4 = CType(Me.__BuildControlrptLocation,System.Web.UI.WebControls.Repeater)
        _parser.AddParsedSubObject(child4)
        _parser.AddParsedSubObject(New System.Web.UI.LiteralControl(""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                            "))
        Dim child5 As System.Web.UI.HtmlControls.HtmlInputHidden
        child5 = CType(Me.__BuildControlhidlocode,System.Web.UI.HtmlControls.HtmlInputHidden)
        _parser.AddParsedSubObject(child5)
        ' Closes the left-hand column and opens a 48%-wide right-floated div for the bed table.
        _parser.AddParsedSubObject(New System.Web.UI.LiteralControl(""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                        </div>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                        <div style=""width: 48%; position: relative; float: right;"">"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                            "))
        Dim child6 As System.Web.UI.WebControls.Repeater
        child6 = CType(Me.__BuildControlRptBeds,System.Web.UI.WebControls.Repeater)
        _parser.AddParsedSubObject(child6)
        _parser.AddParsedSubObject(New System.Web.UI.LiteralControl(""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                            "))
        Dim child7 As System.Web.UI.HtmlControls.HtmlInputHidden
        child7 = CType(Me.__BuildControlhidbdcode,System.Web.UI.HtmlControls.HtmlInputHidden)
        _parser.AddParsedSubObject(child7)
        ' Closes the right column and the enclosing divs, which ends the panel content.
        _parser.AddParsedSubObject(New System.Web.UI.LiteralControl(""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                        </div>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                    </div>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                </div>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"            "))
    End Sub
    
    ''' <summary>
    ''' Creates the UpdatePanel that holds all interactive content. Postbacks from inside it,
    ''' including the dropdown's AutoPostBack, refresh only this region.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlUpdParameter() As System.Web.UI.UpdatePanel
        Dim ctrl As System.Web.UI.UpdatePanel
        ctrl = New System.Web.UI.UpdatePanel
        Me.UpdParameter = ctrl
        ' The content template is instantiated by the panel itself. Controls inside it, such as
        ' cmbUsers, exist only after that, although their page fields are set as soon as their
        ' builders run.
        ctrl.ContentTemplate = New System.Web.UI.CompiledTemplateBuilder(AddressOf Me.__BuildControl__control13)
        ' Mono's UpdatePanel is no IAttributeAccessor (a direct call aborts Mono): there the style is left out.
        TryCast(CObj(ctrl),System.Web.UI.IAttributeAccessor)?.SetAttribute("style", "width: 100%;")
        ctrl.ID = "UpdParameter"
        Return ctrl
    End Function
    
    ''' <summary>
    ''' Builds the form and fills it in a fixed order: whitespace, ScriptManager, a hidden status
    ''' div, UpdateProgress, UpdatePanel and trailing whitespace.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlform1() As System.Web.UI.HtmlControls.HtmlForm
        Dim ctrl As System.Web.UI.HtmlControls.HtmlForm
        ctrl = New System.Web.UI.HtmlControls.HtmlForm
        Me.form1 = ctrl
        ctrl.ID = "form1"
        Dim child1 As System.Web.UI.ScriptManager
        Dim child2 As System.Web.UI.UpdateProgress
        Dim child3 As System.Web.UI.UpdatePanel
        Dim _parser As System.Web.UI.IParserAccessor = CType(ctrl,System.Web.UI.IParserAccessor)
        _parser.AddParsedSubObject(New System.Web.UI.LiteralControl(""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"        "))
        ' The ScriptManager must come before the UpdateProgress and UpdatePanel in the tree,
        ' because those controls need one on the page. Moving it after them makes them fail at
        ' load.
        child1 = CType(Me.__BuildControlscripmanager1,System.Web.UI.ScriptManager)
        _parser.AddParsedSubObject(child1)
        ' The "Refreshing" div starts with display none. It is a static literal, so only
        ' client-side changes to its style can show it.
        _parser.AddParsedSubObject(New System.Web.UI.LiteralControl(""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"        <div id=""div1"" class=""divLoadStatus"" style=""display: none; top: 4px"">"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"            Refreshing...."&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"        </div>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"        "))
        child2 = CType(Me.__BuildControlupdateProgress1,System.Web.UI.UpdateProgress)
        _parser.AddParsedSubObject(child2)
        _parser.AddParsedSubObject(New System.Web.UI.LiteralControl(""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"        "))
        child3 = CType(Me.__BuildControlUpdParameter,System.Web.UI.UpdatePanel)
        _parser.AddParsedSubObject(child3)
        _parser.AddParsedSubObject(New System.Web.UI.LiteralControl(""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"    "))
        Return ctrl
    End Function
    
    ''' <summary>
    ''' Root of construction. It appends the doctype and html opening, the head, the body opening,
    ''' the form, and the closing body and html tags to the page.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub __BuildControlTree(ByVal __ctrl As hk_usergroupwisesettings_aspx)
        ' Culture is initialised before any control is built. The bound values above are converted
        ' with CurrentCulture, so the culture chosen here affects how they are formatted.
        Me.InitializeCulture
        Dim child1 As System.Web.UI.HtmlControls.HtmlHead
        Dim child2 As System.Web.UI.HtmlControls.HtmlForm
        Dim _parser As System.Web.UI.IParserAccessor = CType(__ctrl,System.Web.UI.IParserAccessor)
        ' The doctype and the html opening tag are the first literal child of the page, so they
        ' render ahead of the head.
        _parser.AddParsedSubObject(New System.Web.UI.LiteralControl(""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.0 Transitional//EN"" ""http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd"">"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"<html xmlns=""http://www.w3.org/1999/xhtml"">"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)))
        child1 = CType(Me.__BuildControl__control2,System.Web.UI.HtmlControls.HtmlHead)
        _parser.AddParsedSubObject(child1)
        _parser.AddParsedSubObject(New System.Web.UI.LiteralControl(""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"<body>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"    "))
        child2 = CType(Me.__BuildControlform1,System.Web.UI.HtmlControls.HtmlForm)
        _parser.AddParsedSubObject(child2)
        _parser.AddParsedSubObject(New System.Web.UI.LiteralControl(""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"</body>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"</html>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)))
    End Sub
    
    ''' <summary>
    ''' Runs on every request before any page events. The order of the calls below is required.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize
        ' The resource pointer has to be set before the tree is built. Every
        ' CreateResourceBasedLiteralControl call reads from it, and without it those literals have
        ' nothing to slice.
        Me.SetStringResourcePointer(Global.ASP.hk_usergroupwisesettings_aspx.__stringResource, 0)
        ' Builds the whole control tree onto this instance. Controls inside the repeater templates
        ' are not created here: they appear only when the repeaters bind and the panel
        ' instantiates its content.
        Me.__BuildControlTree(Me)
        ' Registers the two file paths prepared in the constructor with the response, so any
        ' cached response for this page is tied to those files.
        Me.AddWrappedFileDependencies(Global.ASP.hk_usergroupwisesettings_aspx.__fileDependencies)
        ' Turns on request validation for this page. Reading Form, QueryString or Cookies values
        ' that look like markup then throws HttpRequestValidationException instead of returning
        ' the value.
        Me.Request.ValidateInput
    End Sub
    
    ''' <summary>
    ''' Returns the same fixed number for every instance, so all requests to this page type report
    ''' an identical type hash to the framework.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Overrides Function GetTypeHashCode() As Integer
        Return -1526559118
    End Function
    
    ''' <summary>
    ''' Forwards straight to the base implementation. Request handling, including the
    ''' FrameworkInitialize call above, happens there.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Overrides Sub ProcessRequest(ByVal context As Global.System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
    
    ''' <summary>
    ''' Set by the first constructor run. It stays False until both shared fields below are filled,
    ''' and after that it stays True for the life of the application domain.
    ''' </summary>
    Private Shared __initialized As Boolean
    
    ''' <summary>
    ''' Shared string resource read once through ReadStringResource. Every resource-backed literal
    ''' on every request slices its text from this object.
    ''' </summary>
    Private Shared __stringResource As Object
    
    ''' <summary>
    ''' Wrapped dependency list for the .aspx path and its code file, built once and registered
    ''' again on each request by FrameworkInitialize.
    ''' </summary>
    Private Shared __fileDependencies As Object
End Class
End Namespace
