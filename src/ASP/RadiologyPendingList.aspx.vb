' Builds the control tree for the radiology pending-list page. The tree holds a head with
' stylesheets and scripts, and a form with a ScriptManager, a progress message and an UpdatePanel.
' That panel contains from/to date inputs, a View button and a Repeater of pending rows. Static
' markup comes from inline literals and from fixed slices of one string resource, which is loaded
' once per type in the constructor and attached in FrameworkInitialize before the tree is built.
' The Repeater's item template writes one table row per data item: each cell is a
' DataBoundLiteralControl or a hidden input whose DataBinding handler reads a named column from
' the RepeaterItem's DataItem. Row values are filled only when page code data-binds
' rptPendingList.
Imports System.Globalization
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
    ''' <summary>
    ''' Extends Radiology_RadiologyPendingList. The builders below store the controls they create in
    ''' that base's fields (scripmanager1, txtFromDate, rptPendingList and so on), so page code in
    ''' the base works against this exact tree.
    ''' </summary>
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class radiology_radiologypendinglist_aspx
        Inherits Global.Radiology_RadiologyPendingList

        ''' <summary>
        ''' Flag for one-time setup. All three fields are Shared, so only the first constructed
        ''' instance reads the resource and builds the dependency list. Every later instance, and so
        ''' every later request, reuses the same two objects.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' The page's string resource. CreateResourceBasedLiteralControl reads offset/length slices
        ''' of it, which only works after FrameworkInitialize has pointed the page at it with
        ''' SetStringResourcePointer.
        ''' </summary>
        Private Shared __stringResource As Object
        ''' <summary>
        ''' Wrapped list of the .aspx and .vb paths. FrameworkInitialize adds it to every instance,
        ''' so a change to either file invalidates the built page.
        ''' </summary>
        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            ' Sets the page's own app-relative path. The same string is also the first entry of
            ' the dependency list built below.
            Me.AppRelativeVirtualPath = "~/Radiology/RadiologyPendingList.aspx"
            If Not __initialized Then
                __stringResource = Me.ReadStringResource()
                ' Dim dependencies(1) gives an upper bound of 1, so the array holds exactly two
                ' entries, at indexes 0 and 1.
                Dim dependencies(1) As String
                dependencies(0) = "~/Radiology/RadiologyPendingList.aspx"
                dependencies(1) = "~/Radiology/RadiologyPendingList.aspx.vb"
                __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' ScriptTimeout is measured in seconds: 30,000,000 s is about 347 days (30,000,000 /
            ' 86,400). It is set in every constructor call, not only the first.
            Server.ScriptTimeout = 30000000
        End Sub

        ''' <summary>
        ''' Returning False turns off automatic wiring of handlers by name (Page_Load and similar).
        ''' Any page handlers in the base class must be attached with Handles or AddHandler to run.
        ''' </summary>
        Protected Overrides ReadOnly Property SupportAutoEvents As Boolean
            Get
                Return False
            End Get
        End Property

        ''' <summary>
        ''' Returns an HtmlTitle with no children. The rendered &lt;title&gt; stays empty unless
        ''' page code sets Page.Title.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As HtmlTitle
            Dim ctrl As New HtmlTitle()
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As HtmlLink
            Dim ctrl As New HtmlLink()
            ' HtmlLink exposes only Href as a property, so rel (and type, media elsewhere) go
            ' through IAttributeAccessor. They render exactly as given.
            CType(ctrl, IAttributeAccessor).SetAttribute("rel", "shortcut icon")
            ctrl.Href = "../Img/favicon.ico"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As HtmlLink
            Dim ctrl As New HtmlLink()
            ctrl.Href = "../css/EMRStyle.css"
            CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As HtmlLink
            Dim ctrl As New HtmlLink()
            ctrl.Href = "../CSS/EMRPatientRecord.css"
            CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As HtmlLink
            Dim ctrl As New HtmlLink()
            ctrl.Href = "../css/NSStyle.css"
            CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As HtmlLink
            Dim ctrl As New HtmlLink()
            ctrl.Href = "../jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css"
            CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            Return ctrl
        End Function

        ''' <summary>
        ''' Of all the stylesheet links, only this one sets media="screen", so basic.css applies to
        ''' screen rendering and not to print.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control9() As HtmlLink
            Dim ctrl As New HtmlLink()
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            ctrl.Href = "../css/basic.css"
            CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(ctrl, IAttributeAccessor).SetAttribute("media", "screen")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control10() As HtmlLink
            Dim ctrl As New HtmlLink()
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            CType(ctrl, IAttributeAccessor).SetAttribute("rel", "Stylesheet")
            ctrl.Href = "../CSS/bluestyle.css"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control11() As HtmlLink
            Dim ctrl As New HtmlLink()
            ctrl.Href = "../CSS/StyleForms.css"
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            Return ctrl
        End Function

        ''' <summary>
        ''' Head children render in the order added: title, favicon, three stylesheets, a resource
        ''' slice, the jQuery UI theme, two script tags, three more stylesheets, then a closing
        ''' resource slice. For equal selectors a later stylesheet wins, so reordering these calls
        ''' can change the page's styling.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control2() As HtmlHead
            Dim head As New HtmlHead("head")
            Dim title As HtmlTitle = __BuildControl__control3()
            ' Casting the head to IParserAccessor lets each child be added just as the markup
            ' parser would add it, into the head's Controls in call order.
            Dim parser As IParserAccessor = head
            parser.AddParsedSubObject(title)
            parser.AddParsedSubObject(__BuildControl__control4())
            parser.AddParsedSubObject(__BuildControl__control5())
            parser.AddParsedSubObject(__BuildControl__control6())
            parser.AddParsedSubObject(__BuildControl__control7())
            ' Resource-based literals are read from one string resource by offset and length. The
            ' slices run end to end: 0+83=83, 83+513=596, 596+185=781, 781+132=913, 913+675=1588,
            ' 1588+257=1845, 1845+10=1855. Changing one length shifts every later slice.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(0, 83, True))
            parser.AddParsedSubObject(__BuildControl__control8())
            ' Both script tags are plain literal text rather than controls. Their src paths are
            ' emitted unchanged, and the browser loads them in the order written here.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <script type=""text/javascript"" src=""../jqueryui/js/jquery.dataTables.js""></script>" & vbCrLf & "    <script type=""text/javascript"" src=""../jqueryui/js/date.js""></script>" & vbCrLf & "    "))
            parser.AddParsedSubObject(__BuildControl__control9())
            parser.AddParsedSubObject(__BuildControl__control10())
            parser.AddParsedSubObject(__BuildControl__control11())
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(83, 513, True))
            Return head
        End Function

        ''' <summary>
        ''' Keeps the ScriptManager in scripmanager1. The UpdatePanel and UpdateProgress need it,
        ''' and __BuildControlform1 adds it to the form before either of them.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlscripmanager1() As ScriptManager
            Dim ctrl As New ScriptManager()
            scripmanager1 = ctrl
            ctrl.ID = "scripmanager1"
            Return ctrl
        End Function

        ''' <summary>
        ''' Body of the progress template: a single static div with a wait message and no bound
        ''' values.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control12(__ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            <div class=""divNormalMessage"">" & vbCrLf & "                Processing.. Please Wait...</div>" & vbCrLf & "        "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControldivLoadMessage() As UpdateProgress
            Dim ctrl As New UpdateProgress()
            divLoadMessage = ctrl
            ' No AssociatedUpdatePanelID is set, so this UpdateProgress shows its template during
            ' any asynchronous postback on the page, including those raised inside UpdParameter.
            ctrl.ProgressTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control12))
            ctrl.ID = "divLoadMessage"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtFromDate() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            txtFromDate = ctrl
            ' Ties the input to this page, so URL resolution and data-binding expressions resolve
            ' against it.
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ' The onclick passes the literal 'txtFromDate' and the format string 'ddmmyyyy' to a
            ' client-side function. The literal must match the ID set below, so renaming the
            ' control means editing both.
            CType(ctrl, IAttributeAccessor).SetAttribute("onclick", "javascript: NewCalFromDate('txtFromDate', 'ddmmyyyy')")
            ctrl.ID = "txtFromDate"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtToDate() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            txtToDate = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ' Same pattern as the from-date box: the literal 'txtToDate' must match the ID set
            ' below.
            CType(ctrl, IAttributeAccessor).SetAttribute("onclick", "javascript: NewCalToDate('txtToDate', 'ddmmyyyy')")
            ctrl.ID = "txtToDate"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnSearch() As HtmlInputButton
            Dim ctrl As New HtmlInputButton()
            btnSearch = ctrl
            ctrl.TemplateControl = Me
            ' With type="button", clicking does not submit the form on its own. No server click
            ' handler is attached in this builder.
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "button")
            ctrl.Value = "View"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
            ctrl.ID = "btnSearch"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 100%; margin-top: 1px;")
            Return ctrl
        End Function

        ''' <summary>
        ''' Header template body, rendered once above all rows. The footer template closes the table
        ''' with &lt;/table&gt;, so the table's opening markup must come from this resource slice
        ''' (596–781).
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control14(__ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(596, 185, True))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control16() As DataBoundLiteralControl
            ' Three static strings and two bound slots render interleaved as static0, bound0,
            ' static1, bound1, static2. Here that is the <tr>, a 2% cell holding the serial
            ' number, then a 5% cell holding the formatted DT date. The constructor counts must
            ' cover every index used with SetStaticString and SetDataBoundString.
            Dim ctrl As New DataBoundLiteralControl(3, 2)
            ctrl.TemplateControl = Me
            ctrl.SetStaticString(0, vbCrLf & "                                <tr>" & vbCrLf & "                                    <td style=""width: 2%;"">" & vbCrLf & "                                        ")
            ctrl.SetStaticString(1, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""width: 5%;"">" & vbCrLf & "                                        ")
            ctrl.SetStaticString(2, vbCrLf & "                                        " & vbCrLf & "                                        ")
            AddHandler ctrl.DataBinding, AddressOf __DataBind__control16
            Return ctrl
        End Function

        Public Sub __DataBind__control16(sender As Object, e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            ' BindingContainer is the RepeaterItem for the row being bound. Its DataItem is
            ' indexed by column name through late binding, so the bound row object must expose
            ' every name used in these handlers.
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            ' SlNo is converted with CurrentCulture. The culture comes from InitializeCulture,
            ' which __BuildControlTree calls before creating any control.
            target.SetDataBoundString(0, Convert.ToString(Container.DataItem("SlNo"), CultureInfo.CurrentCulture))
            ' CDate needs a non-null DT. A DBNull value makes CDate throw, which aborts binding of
            ' the whole Repeater. GetDateString receives the day-first pattern dd/MM/yyyy.
            target.SetDataBoundString(1, Convert.ToString(New GenFunction().GetDateString(CDate(Container.DataItem("DT")), "dd/MM/yyyy"), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control17() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnDT1"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control17
            Return ctrl
        End Function

        Public Sub __DataBinding__control17(sender As Object, e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            ' hdnDT1 and hdnDT2 both carry DT and differ only in the Boolean passed to
            ' dateCondition: True here, False for hdnDT2. RepeaterItem is a naming container, so
            ' each row's copy of these fixed IDs gets a distinct client name.
            target.Value = Convert.ToString(Me.dateCondition(Container.DataItem("DT"), True), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control18() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnDT2"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control18
            Return ctrl
        End Function

        Public Sub __DataBinding__control18(sender As Object, e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            ' Same column as hdnDT1, but with False passed to dateCondition.
            target.Value = Convert.ToString(Me.dateCondition(Container.DataItem("DT"), False), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control19() As DataBoundLiteralControl
            Dim ctrl As New DataBoundLiteralControl(2, 1)
            ctrl.TemplateControl = Me
            ctrl.SetStaticString(0, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""width: 5%;"">" & vbCrLf & "                                        ")
            ctrl.SetStaticString(1, vbCrLf & "                                        ")
            AddHandler ctrl.DataBinding, AddressOf __DataBind__control19
            Return ctrl
        End Function

        Public Sub __DataBind__control19(sender As Object, e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            ' PT_NO appears twice per row: HTML-encoded in the visible cell, and unencoded as the
            ' value of the hidden hdnPTNo that follows.
            target.SetDataBoundString(0, Convert.ToString(HttpUtility.HtmlEncode(Container.DataItem("PT_NO")), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control20() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnPTNo"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control20
            Return ctrl
        End Function

        Public Sub __DataBinding__control20(sender As Object, e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(Container.DataItem("PT_NO"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control21() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnIPNO"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control21
            Return ctrl
        End Function

        Public Sub __DataBinding__control21(sender As Object, e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            ' The raw IP_NO kept here is the same value the IP/OP cell later tests for emptiness.
            target.Value = Convert.ToString(Container.DataItem("IP_NO"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control22() As DataBoundLiteralControl
            Dim ctrl As New DataBoundLiteralControl(4, 3)
            ctrl.TemplateControl = Me
            ' Four static strings and three bound slots. static0 opens a cell with title=" and
            ' bound0 fills that title with the encoded patient name. static1 closes the attribute
            ' and the tag. bound1 is the photo img tag and bound2 the alias-prefixed name. Because
            ' bound0 lands inside a double-quoted attribute, it must stay encoded.
            ctrl.SetStaticString(0, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td title=""")
            ctrl.SetStaticString(1, """ style=""width: 12%;"">" & vbCrLf & "                                        ")
            ctrl.SetStaticString(2, vbCrLf & "                                        ")
            ctrl.SetStaticString(3, vbCrLf & "                                        " & vbCrLf & "                                        ")
            AddHandler ctrl.DataBinding, AddressOf __DataBind__control22
            Return ctrl
        End Function

        Public Sub __DataBind__control22(sender As Object, e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, Convert.ToString(HttpUtility.HtmlEncode(Container.DataItem("PTC_PTNAME")), CultureInfo.CurrentCulture))
            ' With a DBNull PTC_PATIENTIMAGENAME the cell gets the nophoto.png placeholder.
            ' Otherwise the src is PtImgPAth + "/PatientPhoto/" + image name, each part encoded.
            ' IIf evaluates both branches, so the photo URL is built even for rows without an
            ' image. The chosen string is not encoded again, so its img tag renders as markup.
            target.SetDataBoundString(1, Convert.ToString(IIf(IsDBNull(Container.DataItem("PTC_PATIENTIMAGENAME")), "<img src='../img/nophoto.png'  style='width:20px;vertical-align: bottom;' />", "<img src='" & HttpUtility.HtmlEncode(Container.DataItem("PtImgPAth")) & "/PatientPhoto/" & HttpUtility.HtmlEncode(Container.DataItem("PTC_PATIENTIMAGENAME")) & "' style='width:20px;vertical-align: bottom;'/>"), CultureInfo.CurrentCulture))
            ' This is the only binding here that reads through Me.Eval, which uses the innermost
            ' data item being bound (this same row) rather than Container.DataItem. The code joins
            ' alias, ".", and name, then collapses ".." to ".". For example, alias "Dr." and name
            ' "A B" give "Dr..A B", which becomes "Dr.A B".
            target.SetDataBoundString(2, Convert.ToString(HttpUtility.HtmlEncode(Replace(CStr(Me.Eval("SAC_ALIAS") + "." + Me.Eval("PTC_PTNAME")), "..", ".")), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control23() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnPatientName"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control23
            Return ctrl
        End Function

        Public Sub __DataBinding__control23(sender As Object, e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            ' Holds the unencoded patient name, while the visible cell and title show the encoded
            ' form.
            target.Value = Convert.ToString(Container.DataItem("PTC_PTNAME"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control24() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidSACode"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control24
            Return ctrl
        End Function

        Public Sub __DataBinding__control24(sender As Object, e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(Container.DataItem("SA_CODE"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control25() As DataBoundLiteralControl
            Dim ctrl As New DataBoundLiteralControl(2, 1)
            ctrl.TemplateControl = Me
            ctrl.SetStaticString(0, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""width: 5%;"">" & vbCrLf & "                                        ")
            ctrl.SetStaticString(1, vbCrLf & "                                        " & vbCrLf & "                                        ")
            AddHandler ctrl.DataBinding, AddressOf __DataBind__control25
            Return ctrl
        End Function

        Public Sub __DataBind__control25(sender As Object, e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            ' As with DT, PTD_DOB must be non-null for CDate. GetDateString gets the same
            ' dd/MM/yyyy pattern as the request date.
            target.SetDataBoundString(0, Convert.ToString(New GenFunction().GetDateString(CDate(Container.DataItem("PTD_DOB")), "dd/MM/yyyy"), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control26() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnDOB"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control26
            Return ctrl
        End Function

        Public Sub __DataBinding__control26(sender As Object, e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            ' Passes True to dateCondition, the same flag hdnDT1 uses for DT.
            target.Value = Convert.ToString(Me.dateCondition(Container.DataItem("PTD_DOB"), True), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control27() As DataBoundLiteralControl
            Dim ctrl As New DataBoundLiteralControl(3, 2)
            ctrl.TemplateControl = Me
            ctrl.SetStaticString(0, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""width: 8%;"">" & vbCrLf & "                                        ")
            ' Age and gender share one 8% cell, separated by a "/" on its own line. The browser
            ' collapses the surrounding whitespace, so age 42 and gender M display as "42 / M".
            ctrl.SetStaticString(1, vbCrLf & "                                        /" & vbCrLf & "                                        ")
            ctrl.SetStaticString(2, vbCrLf & "                                        ")
            AddHandler ctrl.DataBinding, AddressOf __DataBind__control27
            Return ctrl
        End Function

        Public Sub __DataBind__control27(sender As Object, e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, Convert.ToString(HttpUtility.HtmlEncode(Container.DataItem("PTN_YEARAGE")), CultureInfo.CurrentCulture))
            target.SetDataBoundString(1, Convert.ToString(HttpUtility.HtmlEncode(Container.DataItem("GENDER")), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control28() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnGender"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control28
            Return ctrl
        End Function

        Public Sub __DataBinding__control28(sender As Object, e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            ' Stores the raw GENDER text, the same value the visible cell shows encoded.
            target.Value = Convert.ToString(Container.DataItem("GENDER"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control29() As DataBoundLiteralControl
            Dim ctrl As New DataBoundLiteralControl(3, 2)
            ctrl.TemplateControl = Me
            ' Same title/body layout as the name cell: bound0 goes into the title attribute and
            ' bound1 into the cell body.
            ctrl.SetStaticString(0, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td title=""")
            ctrl.SetStaticString(1, """ style=""width: 5%;"">" & vbCrLf & "                                        ")
            ctrl.SetStaticString(2, vbCrLf & "                                        ")
            AddHandler ctrl.DataBinding, AddressOf __DataBind__control29
            Return ctrl
        End Function

        Public Sub __DataBind__control29(sender As Object, e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, Convert.ToString(HttpUtility.HtmlEncode(Container.DataItem("PTC_MOBILE")), CultureInfo.CurrentCulture))
            ' The title gets the full encoded mobile number, and the body gets TrimString's result
            ' for the value with 10. Hovering therefore always shows the full number.
            target.SetDataBoundString(1, Convert.ToString(HttpUtility.HtmlEncode(Me.TrimString(Container.DataItem("PTC_MOBILE"), 10)), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control30() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnMobile"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control30
            Return ctrl
        End Function

        Public Sub __DataBinding__control30(sender As Object, e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(Container.DataItem("PTC_MOBILE"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control31() As DataBoundLiteralControl
            Dim ctrl As New DataBoundLiteralControl(3, 2)
            ctrl.TemplateControl = Me
            ' This static string leaves a space after the opening quote, so the title text starts
            ' with a space before the encoded email.
            ctrl.SetStaticString(0, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td title="" ")
            ctrl.SetStaticString(1, """ style=""width: 5%;"">" & vbCrLf & "                                        ")
            ctrl.SetStaticString(2, vbCrLf & "                                        ")
            AddHandler ctrl.DataBinding, AddressOf __DataBind__control31
            Return ctrl
        End Function

        Public Sub __DataBind__control31(sender As Object, e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, Convert.ToString(HttpUtility.HtmlEncode(Container.DataItem("PTC_EMAIL")), CultureInfo.CurrentCulture))
            ' Same title/body split as the mobile cell, with 15 passed to TrimString instead of
            ' 10.
            target.SetDataBoundString(1, Convert.ToString(HttpUtility.HtmlEncode(Me.TrimString(Container.DataItem("PTC_EMAIL"), 15)), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control32() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnEmail"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control32
            Return ctrl
        End Function

        Public Sub __DataBinding__control32(sender As Object, e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(Container.DataItem("PTC_EMAIL"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control33() As DataBoundLiteralControl
            Dim ctrl As New DataBoundLiteralControl(3, 2)
            ctrl.TemplateControl = Me
            ctrl.SetStaticString(0, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""width: 8%;"" title=""")
            ctrl.SetStaticString(1, """>" & vbCrLf & "                                        ")
            ctrl.SetStaticString(2, vbCrLf & "                                        ")
            AddHandler ctrl.DataBinding, AddressOf __DataBind__control33
            Return ctrl
        End Function

        Public Sub __DataBind__control33(sender As Object, e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            ' The address is PTC_LOADD1 followed by ", " and PTC_LOADD2 when LOADD2 is not DBNull.
            ' "Line A" and "Line B" give "Line A, Line B"; a null LOADD2 gives "Line A". The title
            ' carries the full encoded text.
            target.SetDataBoundString(0, Convert.ToString(HttpUtility.HtmlEncode(Container.DataItem("PTC_LOADD1") + IIf(IsDBNull(Container.DataItem("PTC_LOADD2")), "", ", " + Container.DataItem("PTC_LOADD2"))), CultureInfo.CurrentCulture))
            ' The cell body shows the same joined text passed through TrimString with 25, then
            ' encoded.
            target.SetDataBoundString(1, Convert.ToString(HttpUtility.HtmlEncode(Me.TrimString(Container.DataItem("PTC_LOADD1") + IIf(IsDBNull(Container.DataItem("PTC_LOADD2")), "", ", " + Container.DataItem("PTC_LOADD2")), 25)), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control34() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnAddress"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control34
            Return ctrl
        End Function

        Public Sub __DataBinding__control34(sender As Object, e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            ' hdnAddress gets the same joined address, unencoded.
            target.Value = Convert.ToString(Container.DataItem("PTC_LOADD1") + IIf(IsDBNull(Container.DataItem("PTC_LOADD2")), "", ", " + Container.DataItem("PTC_LOADD2")), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control35() As DataBoundLiteralControl
            Dim ctrl As New DataBoundLiteralControl(3, 2)
            ctrl.TemplateControl = Me
            ctrl.SetStaticString(0, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""width: 5%;"">" & vbCrLf & "                                        ")
            ctrl.SetStaticString(1, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""width: 10%;"">" & vbCrLf & "                                        ")
            ctrl.SetStaticString(2, vbCrLf & "                                        ")
            AddHandler ctrl.DataBinding, AddressOf __DataBind__control35
            Return ctrl
        End Function

        Public Sub __DataBind__control35(sender As Object, e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            ' A row counts as IP when IP_NO, trimmed, is non-empty. Blank, whitespace-only or
            ' DBNull values (DBNull's ToString is empty) give OP. This slot is not encoded because
            ' it only ever holds one of these two fixed strings.
            target.SetDataBoundString(0, Convert.ToString(IIf(Container.DataItem("IP_NO").ToString().Trim() <> "", "IP", "OP"), CultureInfo.CurrentCulture))
            target.SetDataBoundString(1, Convert.ToString(HttpUtility.HtmlEncode(Container.DataItem("DOC_NAME")), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control36() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnDocCode"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control36
            Return ctrl
        End Function

        Public Sub __DataBinding__control36(sender As Object, e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            ' The visible cell shows DOC_NAME, while the hidden field keeps the DO_CODE behind it.
            target.Value = Convert.ToString(Container.DataItem("DO_CODE"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control37() As DataBoundLiteralControl
            Dim ctrl As New DataBoundLiteralControl(3, 2)
            ctrl.TemplateControl = Me
            ctrl.SetStaticString(0, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""width: 10%;"">" & vbCrLf & "                                        ")
            ' The procedure description sits inside a span with class BillItemDesc in a 20% cell.
            ' The request source REQUESTFROM fills the 10% cell before it.
            ctrl.SetStaticString(1, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""width: 20%;"">" & vbCrLf & "                                        <span class=""BillItemDesc"">" & vbCrLf & "                                            ")
            ctrl.SetStaticString(2, vbCrLf & "                                        </span>" & vbCrLf & "                                        ")
            AddHandler ctrl.DataBinding, AddressOf __DataBind__control37
            Return ctrl
        End Function

        Public Sub __DataBind__control37(sender As Object, e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, Convert.ToString(HttpUtility.HtmlEncode(Container.DataItem("REQUESTFROM")), CultureInfo.CurrentCulture))
            target.SetDataBoundString(1, Convert.ToString(HttpUtility.HtmlEncode(Container.DataItem("PDC_DESC")), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control38() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnPDCode"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control38
            Return ctrl
        End Function

        Public Sub __DataBinding__control38(sender As Object, e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            ' Pairs with hdnPDDesc: the code here, the description there.
            target.Value = Convert.ToString(Container.DataItem("PD_CODE"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control39() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidPriority"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control39
            Return ctrl
        End Function

        Public Sub __DataBinding__control39(sender As Object, e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            ' hidPriority and Hidden1 both take PROCEDURE_PRIORITY from the same row. They differ
            ' only in ID and in the cell they render in.
            target.Value = Convert.ToString(Container.DataItem("PROCEDURE_PRIORITY"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control40() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnPDDesc"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control40
            Return ctrl
        End Function

        Public Sub __DataBinding__control40(sender As Object, e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(Container.DataItem("PDC_DESC"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control41() As DataBoundLiteralControl
            Dim ctrl As New DataBoundLiteralControl(3, 2)
            ctrl.TemplateControl = Me
            ' The title attribute is single-quoted here, unlike the double-quoted titles in the
            ' other cells.
            ctrl.SetStaticString(0, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td title='")
            ctrl.SetStaticString(1, "' style=""width: 10%;"">" & vbCrLf & "                                        ")
            ctrl.SetStaticString(2, vbCrLf & "                                        ")
            AddHandler ctrl.DataBinding, AddressOf __DataBind__control41
            Return ctrl
        End Function

        Public Sub __DataBind__control41(sender As Object, e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, Convert.ToString(HttpUtility.HtmlEncode(Container.DataItem("REMARKS")), CultureInfo.CurrentCulture))
            ' The cell body is empty when REMARKS is DBNull or whitespace-only; otherwise it shows
            ' the encoded result of TrimData. Or, not OrElse, evaluates both tests, which still
            ' works for DBNull because its ToString is an empty string.
            target.SetDataBoundString(1, Convert.ToString(If(IsDBNull(Container.DataItem("REMARKS")) Or Container.DataItem("REMARKS").ToString().Trim().Length = 0, "", HttpUtility.HtmlEncode(Me.TrimData(Container.DataItem("REMARKS")))), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control42() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnRemarks"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control42
            Return ctrl
        End Function

        Public Sub __DataBinding__control42(sender As Object, e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(Container.DataItem("REMARKS"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control43() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnKeySlno"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control43
            Return ctrl
        End Function

        Public Sub __DataBinding__control43(sender As Object, e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            ' Carries KEY_SLNO for the row as unencoded text.
            target.Value = Convert.ToString(Container.DataItem("KEY_SLNO"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control44() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidInsIndication"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control44
            Return ctrl
        End Function

        Public Sub __DataBinding__control44(sender As Object, e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            ' Carries the INSCHK column unencoded.
            target.Value = Convert.ToString(Container.DataItem("INSCHK"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control45() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "Hidden1"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control45
            Return ctrl
        End Function

        Public Sub __DataBinding__control45(sender As Object, e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(Container.DataItem("PROCEDURE_PRIORITY"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control46() As DataBoundLiteralControl
            Dim ctrl As New DataBoundLiteralControl(2, 1)
            ctrl.TemplateControl = Me
            ctrl.SetStaticString(0, vbCrLf & "                                        ")
            ' static1 closes the last cell and then the row's </tr>. This is the only place in the
            ' item template that ends the row opened by control16.
            ctrl.SetStaticString(1, vbCrLf & "                                    </td>" & vbCrLf & "                                </tr>" & vbCrLf & "                            ")
            AddHandler ctrl.DataBinding, AddressOf __DataBind__control46
            Return ctrl
        End Function

        Public Sub __DataBind__control46(sender As Object, e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            ' Only a PROCEDURE_PRIORITY of "H" renders the high-priority icon. Any other value,
            ' such as "N", leaves the slot empty, so the cell still renders, just blank.
            target.SetDataBoundString(0, Convert.ToString(IIf(Container.DataItem("PROCEDURE_PRIORITY") = "H", "<img src='../img/Priority03.png'  style='width:20px;vertical-align: bottom;'  title='High Priority' />", ""), CultureInfo.CurrentCulture))
        End Sub

        ''' <summary>
        ''' Builds one row per data item. Children render in exactly this order, and each hidden
        ''' input sits inside the cell opened by the literal before it. Moving a line shifts a
        ''' hidden field into a different &lt;td&gt; or breaks the row's markup. The bare whitespace
        ''' literals only separate neighbouring controls.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control15(__ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(__BuildControl__control16())
            parser.AddParsedSubObject(__BuildControl__control17())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            parser.AddParsedSubObject(__BuildControl__control18())
            parser.AddParsedSubObject(__BuildControl__control19())
            parser.AddParsedSubObject(__BuildControl__control20())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            parser.AddParsedSubObject(__BuildControl__control21())
            parser.AddParsedSubObject(__BuildControl__control22())
            parser.AddParsedSubObject(__BuildControl__control23())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            parser.AddParsedSubObject(__BuildControl__control24())
            parser.AddParsedSubObject(__BuildControl__control25())
            parser.AddParsedSubObject(__BuildControl__control26())
            parser.AddParsedSubObject(__BuildControl__control27())
            parser.AddParsedSubObject(__BuildControl__control28())
            parser.AddParsedSubObject(__BuildControl__control29())
            parser.AddParsedSubObject(__BuildControl__control30())
            parser.AddParsedSubObject(__BuildControl__control31())
            parser.AddParsedSubObject(__BuildControl__control32())
            parser.AddParsedSubObject(__BuildControl__control33())
            parser.AddParsedSubObject(__BuildControl__control34())
            parser.AddParsedSubObject(__BuildControl__control35())
            parser.AddParsedSubObject(__BuildControl__control36())
            parser.AddParsedSubObject(__BuildControl__control37())
            parser.AddParsedSubObject(__BuildControl__control38())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            parser.AddParsedSubObject(__BuildControl__control39())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            parser.AddParsedSubObject(__BuildControl__control40())
            parser.AddParsedSubObject(__BuildControl__control41())
            parser.AddParsedSubObject(__BuildControl__control42())
            ' This slice (781–913) lies between hdnRemarks and hdnKeySlno. The </div> written
            ' after hidInsIndication is opened by no inline string in this template, so its
            ' opening tag comes from this slice.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(781, 132, True))
            parser.AddParsedSubObject(__BuildControl__control43())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            parser.AddParsedSubObject(__BuildControl__control44())
            ' Closes that div and the remarks cell, then opens the final 5% cell, which holds
            ' Hidden1 and the priority icon.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </div>" & vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""width: 5%;"">" & vbCrLf & "                                        "))
            parser.AddParsedSubObject(__BuildControl__control45())
            parser.AddParsedSubObject(__BuildControl__control46())
        End Sub

        ''' <summary>
        ''' Footer body, rendered once after all items: it closes the table that the header slice
        ''' opened.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control47(__ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </table>" & vbCrLf & "                            "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlrptPendingList() As Repeater
            Dim ctrl As New Repeater()
            rptPendingList = ctrl
            ctrl.TemplateControl = Me
            ' Each template is a builder delegate. The item builder runs once per bound row, so
            ' every row gets its own full set of literals and hidden inputs.
            ctrl.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control14))
            ctrl.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control15))
            ctrl.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control47))
            ctrl.ID = "rptPendingList"
            Return ctrl
        End Function

        ''' <summary>
        ''' Content of UpdParameter. The search row and the Repeater are both inside the panel, so
        ''' an asynchronous postback re-renders the results together with the date inputs.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control13(__ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            ' The search controls sit between resource slices 913–1588 and 1588–1845. Their
            ' order must follow the markup for the literals to wrap them correctly.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(913, 675, True))
            parser.AddParsedSubObject(__BuildControltxtFromDate())
            ' Closes the from-date cell, writes the "To Date" label cell, and opens the cell for
            ' txtToDate.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td>" & vbCrLf & "                                " & vbCrLf & "                                To Date" & vbCrLf & "                            </td>" & vbCrLf & "                            <td>" & vbCrLf & "                                "))
            parser.AddParsedSubObject(__BuildControltxtToDate())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td>" & vbCrLf & "                                "))
            parser.AddParsedSubObject(__BuildControlbtnSearch())
            ' This slice ends the search-form markup. The Repeater added next therefore renders
            ' below the search controls.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(1588, 257, True))
            parser.AddParsedSubObject(__BuildControlrptPendingList())
            ' Closes three nested divs. No inline string in this template opens them, so they come
            ' from the preceding resource slices.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </div>" & vbCrLf & "                </div>" & vbCrLf & "            </div>" & vbCrLf & "        "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlUpdParameter() As UpdatePanel
            Dim ctrl As New UpdatePanel()
            UpdParameter = ctrl
            ' The content template is instantiated when the panel initialises its content, so the
            ' search controls and Repeater exist from the start of the page lifecycle.
            ctrl.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control13))
            ctrl.ID = "UpdParameter"
            ' Mono's UpdatePanel does not implement IAttributeAccessor: the style goes through it
            ' only where the control has it.
            If TypeOf ctrl Is IAttributeAccessor Then CType(ctrl, IAttributeAccessor).SetAttribute("style", "margin-top: 0px !important;")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlform1() As HtmlForm
            Dim ctrl As New HtmlForm()
            ' form1 gives page code a typed handle to the form. Its children render in this order:
            ' ScriptManager, progress message, a 10-character resource slice (1845–1855), then the
            ' update panel.
            form1 = ctrl
            ctrl.ID = "form1"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            parser.AddParsedSubObject(__BuildControlscripmanager1())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            parser.AddParsedSubObject(__BuildControldivLoadMessage())
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(1845, 10, True))
            parser.AddParsedSubObject(__BuildControlUpdParameter())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(__ctrl As radiology_radiologypendinglist_aspx)
            ' InitializeCulture runs before any control is created. The culture set there is the
            ' CurrentCulture used by every Convert.ToString call in the bind handlers.
            InitializeCulture()
            Dim parser As IParserAccessor = __ctrl
            ' The XHTML 1.0 Transitional doctype and the opening <html> tag are one literal, so
            ' nothing can render before them.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.0 Transitional//EN"" ""http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd"">" & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbCrLf))
            parser.AddParsedSubObject(__BuildControl__control2())
            ' The body's onload attribute is emitted empty.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<body onload="""">" & vbCrLf & "    "))
            parser.AddParsedSubObject(__BuildControlform1())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            ' Order matters here. The base initialisation runs first. SetStringResourcePointer
            ' must precede __BuildControlTree, because every CreateResourceBasedLiteralControl
            ' call reads through that pointer.
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            ' Registers the .aspx and .vb files as dependencies of this page instance.
            Me.AddWrappedFileDependencies(__fileDependencies)
            ' Turns on request validation for this request. The form, query string and cookie
            ' collections are checked for dangerous-looking input when they are first read.
            Me.Request.ValidateInput()
        End Sub

        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            ' A fixed number identifying this page type. ASP.NET ties view state to it (it is
            ' rendered as __VIEWSTATEGENERATOR), so changing it makes view state posted from
            ' earlier renders fail to match.
            Return -332359147
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(context As System.Web.HttpContext)
            ' Delegates entirely to the base Page pipeline, which runs FrameworkInitialize and the
            ' rest of the lifecycle.
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
