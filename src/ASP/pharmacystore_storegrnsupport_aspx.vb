Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls

Namespace ASP
''' <summary>
''' Builds the StoreGRNSupport page's control tree on top of its code-behind base class and assigns
''' the base's fields (btnOrder, rptPendingPO, rptItems and others) so that the code-behind can
''' reach them. Implementing IRequiresSessionState gives the page read and write access to session
''' state.
''' </summary>
Public Class pharmacystore_storegrnsupport_aspx
    Inherits Global.PharmacyStore_StoreGRNSupport
    Implements System.Web.SessionState.IRequiresSessionState

    ''' <summary>
    ''' Shared by all instances, so only the first instance of the class reads the string resource
    ''' and the dependency list, and later instances reuse them.
    ''' </summary>
    Private Shared __initialized As Boolean

    ''' <summary>
    ''' Holds the page's static markup text. SetStringResourcePointer hands it to the page in
    ''' FrameworkInitialize, and the CreateResourceBasedLiteralControl calls read slices of it by
    ''' offset and length.
    ''' </summary>
    Private Shared __stringResource As Object

    ''' <summary>
    ''' The files whose change makes ASP.NET recompile this page. They are added to each request in
    ''' FrameworkInitialize.
    ''' </summary>
    Private Shared __fileDependencies As Object

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()
        Me.AppRelativeVirtualPath = "~/PharmacyStore/StoreGRNSupport.aspx"
        If Not pharmacystore_storegrnsupport_aspx.__initialized Then
            pharmacystore_storegrnsupport_aspx.__stringResource = Me.ReadStringResource()
            ' In VB, a bound of 7 gives indexes 0 through 7, which is eight entries. Adding a
            ' dependency means raising the bound as well as adding an assignment.
            Dim dependencies(7) As String
            dependencies(0) = "~/PharmacyStore/StoreGRNSupport.aspx"
            dependencies(1) = "~/PharmacyStore/PharmacyStore.master"
            dependencies(2) = "~/PharmacyStore/PharmacyStore.master.vb"
            dependencies(3) = "~/UIComponents/Alerts.ascx"
            dependencies(4) = "~/UIComponents/Alerts.ascx.vb"
            dependencies(5) = "~/UIComponents/ToolBar.ascx"
            dependencies(6) = "~/UIComponents/ToolBar.ascx.vb"
            dependencies(7) = "~/PharmacyStore/StoreGRNSupport.aspx.vb"
            pharmacystore_storegrnsupport_aspx.__fileDependencies = Me.GetWrappedFileDependencies(dependencies)
            pharmacystore_storegrnsupport_aspx.__initialized = True
        End If
    End Sub

    ''' <summary>
    ''' Returning False means Page_Load and similar methods are not wired to events by their names.
    ''' The code-behind has to attach its handlers with Handles or AddHandler, or they never run.
    ''' </summary>
    Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
        Get
            Return False
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal parent As Control)
        Dim parser As IParserAccessor = parent
        ' The head markup for the Masterhead region is read from the string resource (offset 306,
        ' length 1068) and not from a literal string.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(306, 1068, True))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnOrder() As Button
        Dim ctrl As New Button()
        Me.btnOrder = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnOrder"
        ctrl.Text = "Order"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhdnPoSlNo() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        Me.hdnPoSlNo = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnPoSlNo"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control4() As CheckBox
        Dim ctrl As New CheckBox()
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ToolTip = "Select All"
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "margin-right: 18px;")
        ctrl.ID = "chkSelectAll"
        ctrl.CssClass = "SelAll"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control3(ByVal parent As Control)
        Dim parser As IParserAccessor = parent
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(1982, 254, True))
        parser.AddParsedSubObject(Me.__BuildControl__control4())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </th>" & vbCrLf & "                                    </tr>" & vbCrLf & "                                </thead>" & vbCrLf & "                        "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control6() As DataBoundLiteralControl
        Dim ctrl As New DataBoundLiteralControl(2, 1)
        ctrl.TemplateControl = Me
        ctrl.SetStaticString(0, vbCrLf & "                            <tr>" & vbCrLf & "                                <td>" & vbCrLf & "                                    ")
        ctrl.SetStaticString(1, vbCrLf & "                                    ")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control6
        Return ctrl
    End Function

    ''' <summary>
    ''' DataItem is read late-bound by column name. When the source is a DataTable such as the BLL
    ''' returns, a name lookup also finds the lower-case po_no column. A DBNull value becomes an
    ''' empty string through Convert.ToString.
    ''' </summary>
    Public Sub __DataBind__control6(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        target.SetDataBoundString(0, System.Convert.ToString(container.DataItem("PO_NO"), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        ctrl.TemplateControl = Me
        ctrl.ID = "hidPocSlno"
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control7
        Return ctrl
    End Function

    Public Sub __DataBinding__control7(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        target.Value = System.Convert.ToString(container.DataItem("POC_SLNO"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control8() As DataBoundLiteralControl
        ' Three static strings around two bound slots render as follows: close the order-number
        ' cell and open the date cell, then the date; close and open the supplier cell, then the
        ' supplier; close and open the checkbox cell.
        Dim ctrl As New DataBoundLiteralControl(3, 2)
        ctrl.TemplateControl = Me
        ctrl.SetStaticString(0, vbCrLf & "                                </td>" & vbCrLf & "                                <td>" & vbCrLf & "                                    ")
        ctrl.SetStaticString(1, vbCrLf & "                                </td>" & vbCrLf & "                                <td>" & vbCrLf & "                                    ")
        ctrl.SetStaticString(2, vbCrLf & "                                </td>" & vbCrLf & "                                <td>" & vbCrLf & "                                    ")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control8
        Return ctrl
    End Function

    ''' <summary>
    ''' CDate throws if POD_DATE is DBNull. The date is always written as day/month/year with
    ''' slashes, whatever the server culture is.
    ''' </summary>
    Public Sub __DataBind__control8(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        target.SetDataBoundString(0, CDate(container.DataItem("POD_DATE")).ToString("dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture))
        target.SetDataBoundString(1, System.Convert.ToString(container.DataItem("SUC_NAME"), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control9() As HtmlInputCheckBox
        Dim ctrl As New HtmlInputCheckBox()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.ID = "chkAddPO"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "chkboxClass")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control5(ByVal parent As Control)
        Dim parser As IParserAccessor = parent
        parser.AddParsedSubObject(Me.__BuildControl__control6())
        parser.AddParsedSubObject(Me.__BuildControl__control7())
        parser.AddParsedSubObject(Me.__BuildControl__control8())
        parser.AddParsedSubObject(Me.__BuildControl__control9())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                            </tr>" & vbCrLf & "                        "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control10(ByVal parent As Control)
        Dim parser As IParserAccessor = parent
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </table>" & vbCrLf & "                        "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlrptPendingPO() As Repeater
        Dim ctrl As New Repeater()
        Me.rptPendingPO = ctrl
        ctrl.TemplateControl = Me
        ctrl.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control3))
        ctrl.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control5))
        ctrl.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control10))
        ctrl.ID = "rptPendingPO"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnOk() As HtmlInputButton
        Dim ctrl As New HtmlInputButton()
        Me.btnOk = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "button")
        ctrl.ID = "btnOk"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 14%;")
        ctrl.Value = "Select"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnYes() As HtmlInputButton
        Dim ctrl As New HtmlInputButton()
        Me.btnYes = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "button")
        ctrl.ID = "btnYes"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
        ctrl.Value = "Yes"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width:60px;    margin-top: 11px;margin-left: 33px; ")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnNo() As HtmlInputButton
        Dim ctrl As New HtmlInputButton()
        Me.btnNo = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "button")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
        ctrl.ID = "btnNo"
        ctrl.Value = "No"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width:60px; margin-left:5px;")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblPocSlno() As Label
        Dim ctrl As New Label()
        Me.lblPocSlno = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblPocSlno"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control12() As CheckBox
        Dim ctrl As New CheckBox()
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ToolTip = "Select All"
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "margin-right: 18px;")
        ctrl.ID = "chkSelectAll"
        ctrl.CssClass = "SelAll"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control11(ByVal parent As Control)
        Dim parser As IParserAccessor = parent
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(5039, 237, True))
        parser.AddParsedSubObject(Me.__BuildControl__control12())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </th>" & vbCrLf & "                                    </tr>" & vbCrLf & "                                </thead>" & vbCrLf & "                        "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control14() As DataBoundLiteralControl
        Dim ctrl As New DataBoundLiteralControl(2, 1)
        ctrl.TemplateControl = Me
        ctrl.SetStaticString(0, vbCrLf & "                            <tr>" & vbCrLf & "                                <td>" & vbCrLf & "                                    ")
        ctrl.SetStaticString(1, vbCrLf & "                                    ")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control14
        Return ctrl
    End Function

    Public Sub __DataBind__control14(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        target.SetDataBoundString(0, System.Convert.ToString(container.DataItem("PO_NO"), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control15() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        ctrl.TemplateControl = Me
        ctrl.ID = "hidPocSlno"
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control15
        Return ctrl
    End Function

    Public Sub __DataBinding__control15(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        target.Value = System.Convert.ToString(container.DataItem("POC_SLNO"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control16() As DataBoundLiteralControl
        Dim ctrl As New DataBoundLiteralControl(4, 3)
        ctrl.TemplateControl = Me
        ctrl.SetStaticString(0, vbCrLf & "                                </td>" & vbCrLf & "                                <td>" & vbCrLf & "                                    ")
        ctrl.SetStaticString(1, vbCrLf & "                                </td>" & vbCrLf & "                                <td>" & vbCrLf & "                                    ")
        ctrl.SetStaticString(2, vbCrLf & "                                </td>" & vbCrLf & "                                <td>" & vbCrLf & "                                    ")
        ctrl.SetStaticString(3, vbCrLf & "                                </td>" & vbCrLf & "                                <td>" & vbCrLf & "                                    ")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control16
        Return ctrl
    End Function

    ''' <summary>
    ''' bal_QTY reaches the column by a name lookup, even though the BLL computes it as bal_qty. An
    ''' order line with 10 ordered and 4 received shows 6.
    ''' </summary>
    Public Sub __DataBind__control16(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        target.SetDataBoundString(0, CDate(container.DataItem("POD_DATE")).ToString("dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture))
        target.SetDataBoundString(1, System.Convert.ToString(container.DataItem("ITC_DESC"), System.Globalization.CultureInfo.CurrentCulture))
        target.SetDataBoundString(2, System.Convert.ToString(container.DataItem("bal_QTY"), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control17() As HtmlInputCheckBox
        Dim ctrl As New HtmlInputCheckBox()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.ID = "chkAddPO"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "chkboxClass")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control13(ByVal parent As Control)
        Dim parser As IParserAccessor = parent
        parser.AddParsedSubObject(Me.__BuildControl__control14())
        parser.AddParsedSubObject(Me.__BuildControl__control15())
        parser.AddParsedSubObject(Me.__BuildControl__control16())
        parser.AddParsedSubObject(Me.__BuildControl__control17())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                            </tr>" & vbCrLf & "                        "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control18(ByVal parent As Control)
        Dim parser As IParserAccessor = parent
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </table>" & vbCrLf & "                        "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlrptItems() As Repeater
        Dim ctrl As New Repeater()
        Me.rptItems = ctrl
        ctrl.TemplateControl = Me
        ctrl.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control11))
        ctrl.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control13))
        ctrl.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control18))
        ctrl.ID = "rptItems"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnSelectItem() As HtmlInputButton
        Dim ctrl As New HtmlInputButton()
        Me.btnSelectItem = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "button")
        ctrl.ID = "btnSelectItem"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 14%;")
        ctrl.Value = "Select"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal parent As Control)
        Dim parser As IParserAccessor = parent
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            <div>" & vbCrLf & "                "))
        parser.AddParsedSubObject(Me.__BuildControlbtnOrder())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </div>" & vbCrLf & "            <div id=""DivPopUpPendingPO"" style=""display: none;"">" & vbCrLf & "                <div style=""height: 223px; overflow: auto;"">" & vbCrLf & "                    "))
        parser.AddParsedSubObject(Me.__BuildControlhdnPoSlNo())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        parser.AddParsedSubObject(Me.__BuildControlrptPendingPO())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </div>" & vbCrLf & "                <table style=""width: 100%; background-color: rgb(107, 107, 107); padding: 7px;"">" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td align=""center"">" & vbCrLf & "                            "))
        parser.AddParsedSubObject(Me.__BuildControlbtnOk())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                </table>" & vbCrLf & "            </div>" & vbCrLf & "            <div id='divViewconfirm' style=""display: none;"">" & vbCrLf & "                Do you want to view and select the items ?" & vbCrLf & "                "))
        parser.AddParsedSubObject(Me.__BuildControlbtnYes())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        parser.AddParsedSubObject(Me.__BuildControlbtnNo())
        parser.AddParsedSubObject(New LiteralControl(" " & vbCrLf & "            </div>" & vbCrLf & "             <div id='divView' style=""display: none;"">" & vbCrLf & "               Purchase Order No &nbsp" & vbCrLf & "                "))
        parser.AddParsedSubObject(Me.__BuildControllblPocSlno())
        parser.AddParsedSubObject(New LiteralControl(" &nbsp is pending for approval" & vbCrLf & "                           " & vbCrLf & "            </div>" & vbCrLf & "            <div id=""divItems"" style=""display: none;"">" & vbCrLf & "                <div style=""height: 342px; overflow: auto;"">" & vbCrLf & "                    "))
        parser.AddParsedSubObject(Me.__BuildControlrptItems())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </div>" & vbCrLf & "                <table style=""width: 100%; background-color: rgb(107, 107, 107);" & vbCrLf & "                    padding: 7px;"">" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td align=""center"">" & vbCrLf & "                            "))
        parser.AddParsedSubObject(Me.__BuildControlbtnSelectItem())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                </table>" & vbCrLf & "            </div>" & vbCrLf & vbCrLf & "          " & vbCrLf & "            " & vbCrLf & vbCrLf & "        "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlUpdatePanel2() As UpdatePanel
        Dim ctrl As New UpdatePanel()
        Me.UpdatePanel2 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control2))
        ctrl.ID = "UpdatePanel2"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(ByVal parent As Control)
        Dim parser As IParserAccessor = parent
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        parser.AddParsedSubObject(Me.__BuildControlUpdatePanel2())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal page As pharmacystore_storegrnsupport_aspx)
        page.Title = ""
        page.MasterPageFile = "~/PharmacyStore/PharmacyStore.master"
        page.EnableEventValidation = False
        Me.InitializeCulture()
        ' The template names must match the master's placeholders, ignoring case. A name that the
        ' master does not list makes the page fail when the master is applied.
        Me.AddContentTemplate("Masterhead", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
        Me.AddContentTemplate("DoctorContentPlaceHolder", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
        Dim parser As IParserAccessor = page
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        Me.SetStringResourcePointer(pharmacystore_storegrnsupport_aspx.__stringResource, 0)
        Me.__BuildControlTree(Me)
        Me.AddWrappedFileDependencies(pharmacystore_storegrnsupport_aspx.__fileDependencies)
        Me.Request.ValidateInput()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return -279970363
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
