Imports System.Globalization
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP

    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class doctorincentive_billwiseincentiveedit_aspx
        Inherits Global.DoctorIncentive_BillwiseIncentiveEdit
        Implements System.Web.SessionState.IRequiresSessionState

        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/DoctorIncentive/BillwiseIncentiveEdit.aspx"
            If Not __initialized Then
                __stringResource = Me.ReadStringResource()
                Dim dependencies(1) As String
                dependencies(0) = "~/DoctorIncentive/BillwiseIncentiveEdit.aspx"
                dependencies(1) = "~/DoctorIncentive/BillwiseIncentiveEdit.aspx.vb"
                __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            Me.Server.ScriptTimeout = 30000000
        End Sub

        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control2() As HtmlMeta
            Dim __ctrl As New HtmlMeta()
            CType(__ctrl, IAttributeAccessor).SetAttribute("http-equiv", "Content-Type")
            __ctrl.Content = "text/html; charset=utf-8"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As HtmlTitle
            Dim __ctrl As New HtmlTitle()
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New LiteralControl("Patient wise bill search"))
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As HtmlLink
            Dim __ctrl As New HtmlLink()
            __ctrl.Href = "../css/EMRStyle.css"
            CType(__ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As HtmlLink
            Dim __ctrl As New HtmlLink()
            __ctrl.Href = "../css/EMRPatientRecord.css"
            CType(__ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As HtmlLink
            Dim __ctrl As New HtmlLink()
            __ctrl.Href = "../jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css"
            CType(__ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As HtmlLink
            Dim __ctrl As New HtmlLink()
            __ctrl.Href = "../CSS/jquery-DT-pagination.css"
            CType(__ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlHead1() As HtmlHead
            Dim __ctrl As New HtmlHead("head")
            Me.Head1 = __ctrl
            __ctrl.ID = "Head1"
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(Me.__BuildControl__control2())
            __parser.AddParsedSubObject(Me.__BuildControl__control3())
            __parser.AddParsedSubObject(Me.__BuildControl__control4())
            __parser.AddParsedSubObject(Me.__BuildControl__control5())
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(0, 349, True))
            __parser.AddParsedSubObject(Me.__BuildControl__control6())
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(349, 366, True))
            __parser.AddParsedSubObject(Me.__BuildControl__control7())
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(715, 8042, True))
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlScriptManager1() As ScriptManager
            Dim __ctrl As New ScriptManager()
            Me.ScriptManager1 = __ctrl
            __ctrl.ID = "ScriptManager1"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control8(ByVal __ctrl As Control)
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            <div class=""divNormalMessage"">" & vbCrLf & "                Processing.. Please Wait..." & vbCrLf & "            </div>" & vbCrLf & "        "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControldivLoadMessage() As UpdateProgress
            Dim __ctrl As New UpdateProgress()
            Me.divLoadMessage = __ctrl
            __ctrl.ProgressTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control8))
            __ctrl.ID = "divLoadMessage"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhidOpnKey() As HtmlInputHidden
            Dim __ctrl As New HtmlInputHidden()
            Me.hidOpnKey = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hidOpnKey"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhidMode() As HtmlInputHidden
            Dim __ctrl As New HtmlInputHidden()
            Me.hidMode = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hidMode"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhidModule() As HtmlInputHidden
            Dim __ctrl As New HtmlInputHidden()
            Me.hidModule = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hidModule"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhidDecimal() As HtmlInputHidden
            Dim __ctrl As New HtmlInputHidden()
            Me.hidDecimal = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hidDecimal"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhidHeight() As HtmlInputHidden
            Dim __ctrl As New HtmlInputHidden()
            Me.hidHeight = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hidHeight"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtFrom() As TextBox
            Dim __ctrl As New TextBox()
            Me.txtFrom = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "txtFrom"
            CType(__ctrl, IAttributeAccessor).SetAttribute("Style", "width: 90%;")
            __ctrl.TabIndex = 1S
            __ctrl.CssClass = "Mandatory"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtTo() As TextBox
            Dim __ctrl As New TextBox()
            Me.txtTo = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "txtTo"
            CType(__ctrl, IAttributeAccessor).SetAttribute("Style", "width: 90%")
            __ctrl.TabIndex = 2S
            __ctrl.CssClass = "Mandatory"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtBillno() As HtmlInputText
            Dim __ctrl As New HtmlInputText()
            Me.txtBillno = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text")
            __ctrl.ID = "txtBillno"
            __ctrl.Name = "txtBillno"
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "width: 100%; margin-left: 0.5%;")
            __ctrl.MaxLength = 6
            CType(__ctrl, IAttributeAccessor).SetAttribute("tabindex", "2")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control11() As ListItem
            Dim __ctrl As New ListItem()
            __ctrl.Value = "A"
            __ctrl.Text = "All"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control12() As ListItem
            Dim __ctrl As New ListItem()
            __ctrl.Value = "L"
            __ctrl.Text = "Lab & General Billing"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control13() As ListItem
            Dim __ctrl As New ListItem()
            __ctrl.Value = "R"
            __ctrl.Text = "Radiology Billing"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control14() As ListItem
            Dim __ctrl As New ListItem()
            __ctrl.Value = "O"
            __ctrl.Text = "Op Billing"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control15() As ListItem
            Dim __ctrl As New ListItem()
            __ctrl.Value = "S"
            __ctrl.Text = "Service Entry"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control10(ByVal __ctrl As ListItemCollection)
            __ctrl.Add(Me.__BuildControl__control11())
            __ctrl.Add(Me.__BuildControl__control12())
            __ctrl.Add(Me.__BuildControl__control13())
            __ctrl.Add(Me.__BuildControl__control14())
            __ctrl.Add(Me.__BuildControl__control15())
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlddlBill() As DropDownList
            Dim __ctrl As New DropDownList()
            Me.ddlBill = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "ddlBill"
            CType(__ctrl, IAttributeAccessor).SetAttribute("name", "ddlBill")
            CType(__ctrl, IAttributeAccessor).SetAttribute("size", "1")
            CType(__ctrl, IAttributeAccessor).SetAttribute("Style", "width: 100%;")
            Me.__BuildControl__control10(__ctrl.Items)
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdgrowscount() As HtmlInputHidden
            Dim __ctrl As New HtmlInputHidden()
            Me.hdgrowscount = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hdgrowscount"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtPatientName() As HtmlInputText
            Dim __ctrl As New HtmlInputText()
            Me.txtPatientName = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text")
            __ctrl.ID = "txtPatientName"
            __ctrl.Name = "txtPatientName"
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "width: 96%; margin-left: 0.5%;")
            CType(__ctrl, IAttributeAccessor).SetAttribute("tabindex", "2")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtPatientNo() As HtmlInputText
            Dim __ctrl As New HtmlInputText()
            Me.txtPatientNo = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text")
            __ctrl.ID = "txtPatientNo"
            __ctrl.Name = "txtPatientNo"
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "width: 100%; margin-left: 0%;")
            __ctrl.MaxLength = 10
            CType(__ctrl, IAttributeAccessor).SetAttribute("tabindex", "2")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlBtnShow() As Button
            Dim __ctrl As New Button()
            Me.BtnShow = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "BtnShow"
            __ctrl.CssClass = "NewButton"
            __ctrl.AccessKey = "R"
            __ctrl.Text = "Search [Alt+R]"
            __ctrl.ToolTip = "Show Date wise bill List"
            CType(__ctrl, IAttributeAccessor).SetAttribute("Style", "text-align: left; margin-left: 0%;")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnClear() As Button
            Dim __ctrl As New Button()
            Me.btnClear = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "btnClear"
            __ctrl.CssClass = "NewButton"
            __ctrl.AccessKey = "C"
            __ctrl.Text = "Clear [Alt+C]"
            __ctrl.ToolTip = "Clear"
            CType(__ctrl, IAttributeAccessor).SetAttribute("Style", "text-align: left; margin-left: 0%;")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control16(ByVal __ctrl As PagerSettings)
            __ctrl.Mode = PagerButtons.NumericFirstLast
            __ctrl.FirstPageText = "First"
            __ctrl.NextPageText = "Next"
            __ctrl.PreviousPageText = "Prev."
            __ctrl.LastPageText = "Last"
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control17(ByVal __ctrl As TableItemStyle)
            __ctrl.CssClass = "pgr"
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control21() As DataBoundLiteralControl
            Dim __ctrl As New DataBoundLiteralControl(2, 1)
            __ctrl.TemplateControl = Me
            __ctrl.SetStaticString(0, vbCrLf & "                                                                    ")
            __ctrl.SetStaticString(1, vbCrLf & "                                                                    ")
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control21
            Return __ctrl
        End Function

        Public Sub __DataBind__control21(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim Container As IDataItemContainer = CType(target.BindingContainer, IDataItemContainer)
            target.SetDataBoundString(0, Convert.ToString(Container.DataItemIndex + 1, CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control22() As HtmlInputHidden
            Dim __ctrl As New HtmlInputHidden()
            __ctrl.TemplateControl = Me
            __ctrl.ID = "hidSlno"
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control22
            Return __ctrl
        End Function

        Public Sub __DataBinding__control22(ByVal sender As Object, ByVal e As EventArgs)
            Dim dataBindingExpressionBuilderTarget As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As IDataItemContainer = CType(dataBindingExpressionBuilderTarget.BindingContainer, IDataItemContainer)
            dataBindingExpressionBuilderTarget.Value = Convert.ToString(Container.DataItemIndex + 1, CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control23() As HtmlInputHidden
            Dim __ctrl As New HtmlInputHidden()
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hidBillslno"
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control23
            Return __ctrl
        End Function

        Public Sub __DataBinding__control23(ByVal sender As Object, ByVal e As EventArgs)
            Dim dataBindingExpressionBuilderTarget As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As IDataItemContainer = CType(dataBindingExpressionBuilderTarget.BindingContainer, IDataItemContainer)
            dataBindingExpressionBuilderTarget.Value = Convert.ToString(Container.DataItem("Billslno"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control24() As HtmlInputHidden
            Dim __ctrl As New HtmlInputHidden()
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hidMtype"
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control24
            Return __ctrl
        End Function

        Public Sub __DataBinding__control24(ByVal sender As Object, ByVal e As EventArgs)
            Dim dataBindingExpressionBuilderTarget As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As IDataItemContainer = CType(dataBindingExpressionBuilderTarget.BindingContainer, IDataItemContainer)
            dataBindingExpressionBuilderTarget.Value = Convert.ToString(Container.DataItem("Mtype"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control20(ByVal __ctrl As Control)
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(Me.__BuildControl__control21())
            __parser.AddParsedSubObject(Me.__BuildControl__control22())
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                    "))
            __parser.AddParsedSubObject(Me.__BuildControl__control23())
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                    "))
            __parser.AddParsedSubObject(Me.__BuildControl__control24())
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                "))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control25(ByVal __ctrl As TableItemStyle)
            __ctrl.Width = New Unit(2.0R, UnitType.Percentage)
            __ctrl.Font.Names = New String() {"Arial"}
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control26(ByVal __ctrl As TableItemStyle)
            __ctrl.Font.Names = New String() {"Arial"}
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control19() As TemplateField
            Dim __ctrl As New TemplateField()
            __ctrl.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control20), Nothing)
            __ctrl.HeaderText = "Sl#"
            Me.__BuildControl__control25(__ctrl.HeaderStyle)
            Me.__BuildControl__control26(__ctrl.ItemStyle)
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control28(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
            __ctrl.Width = New Unit(8.0R, UnitType.Percentage)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control29(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control27() As BoundField
            Dim __ctrl As New BoundField()
            __ctrl.DataField = "Billdate"
            __ctrl.HeaderText = "Date"
            Me.__BuildControl__control28(__ctrl.HeaderStyle)
            Me.__BuildControl__control29(__ctrl.ItemStyle)
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control31(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
            __ctrl.Width = New Unit(6.0R, UnitType.Percentage)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control32(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control30() As BoundField
            Dim __ctrl As New BoundField()
            __ctrl.DataField = "Billno"
            __ctrl.HeaderText = "Bill#"
            Me.__BuildControl__control31(__ctrl.HeaderStyle)
            Me.__BuildControl__control32(__ctrl.ItemStyle)
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control35() As DataBoundLiteralControl
            Dim __ctrl As New DataBoundLiteralControl(2, 1)
            __ctrl.TemplateControl = Me
            __ctrl.SetStaticString(0, vbCrLf & "                                                                    ")
            __ctrl.SetStaticString(1, vbCrLf & "                                                                ")
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control35
            Return __ctrl
        End Function

        Public Sub __DataBind__control35(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim Container As IDataItemContainer = CType(target.BindingContainer, IDataItemContainer)
            target.SetDataBoundString(0, Convert.ToString(IIf(Container.DataItem("Billtype") = "I", "IP", "OP"), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control34(ByVal __ctrl As Control)
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(Me.__BuildControl__control35())
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control36(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Right
            __ctrl.Width = New Unit(3.0R, UnitType.Percentage)
            __ctrl.Font.Names = New String() {"Arial"}
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control37(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
            __ctrl.Font.Names = New String() {"Arial"}
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control33() As TemplateField
            Dim __ctrl As New TemplateField()
            __ctrl.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control34), Nothing)
            __ctrl.HeaderText = "Type"
            Me.__BuildControl__control36(__ctrl.HeaderStyle)
            Me.__BuildControl__control37(__ctrl.ItemStyle)
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control39(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
            __ctrl.Width = New Unit(6.0R, UnitType.Percentage)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control40(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control38() As BoundField
            Dim __ctrl As New BoundField()
            __ctrl.DataField = "Smodule"
            __ctrl.HeaderText = "Module"
            Me.__BuildControl__control39(__ctrl.HeaderStyle)
            Me.__BuildControl__control40(__ctrl.ItemStyle)
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control42(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
            __ctrl.Width = New Unit(6.0R, UnitType.Percentage)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control43(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control41() As BoundField
            Dim __ctrl As New BoundField()
            __ctrl.DataField = "PAYMENTTYPE"
            __ctrl.HeaderText = "Payment Type"
            Me.__BuildControl__control42(__ctrl.HeaderStyle)
            Me.__BuildControl__control43(__ctrl.ItemStyle)
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control45(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
            __ctrl.Width = New Unit(8.0R, UnitType.Percentage)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control46(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control44() As BoundField
            Dim __ctrl As New BoundField()
            __ctrl.DataField = "PT_NO"
            __ctrl.HeaderText = "Patient ID"
            Me.__BuildControl__control45(__ctrl.HeaderStyle)
            Me.__BuildControl__control46(__ctrl.ItemStyle)
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control49() As Label
            Dim __ctrl As New Label()
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "SAC_ALIAS"
            __ctrl.CssClass = "spnPatientName"
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control49
            Return __ctrl
        End Function

        Public Sub __DataBinding__control49(ByVal sender As Object, ByVal e As EventArgs)
            Dim dataBindingExpressionBuilderTarget As Label = CType(sender, Label)
            Dim Container As IDataItemContainer = CType(dataBindingExpressionBuilderTarget.BindingContainer, IDataItemContainer)
            dataBindingExpressionBuilderTarget.Text = Convert.ToString(Me.Eval("SAC_ALIAS").ToString().Replace(".", "") & ". " & Me.Eval("Ptname"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control48(ByVal __ctrl As Control)
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                    " & vbCrLf & "                                                                    "))
            __parser.AddParsedSubObject(Me.__BuildControl__control49())
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                "))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control50(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
            __ctrl.Width = New Unit(15.0R, UnitType.Percentage)
            __ctrl.Font.Names = New String() {"Arial"}
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control51(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
            __ctrl.CssClass = "PInfoTd"
            __ctrl.Font.Names = New String() {"Arial"}
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control47() As TemplateField
            Dim __ctrl As New TemplateField()
            __ctrl.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control48), Nothing)
            __ctrl.HeaderText = "Patient Name"
            Me.__BuildControl__control50(__ctrl.HeaderStyle)
            Me.__BuildControl__control51(__ctrl.ItemStyle)
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control54() As DataBoundLiteralControl
            Dim __ctrl As New DataBoundLiteralControl(2, 1)
            __ctrl.TemplateControl = Me
            __ctrl.SetStaticString(0, vbCrLf & "                                                                    ")
            __ctrl.SetStaticString(1, vbCrLf & "                                                                ")
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control54
            Return __ctrl
        End Function

        Public Sub __DataBind__control54(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim Container As IDataItemContainer = CType(target.BindingContainer, IDataItemContainer)
            target.SetDataBoundString(0, Convert.ToString(FormatNumber(Container.DataItem("Amount"), CInt(Val(Me.hidDecimal.Value))), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control53(ByVal __ctrl As Control)
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(Me.__BuildControl__control54())
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control55(ByVal __ctrl As TableItemStyle)
            __ctrl.CssClass = "Amount"
            __ctrl.HorizontalAlign = HorizontalAlign.Right
            __ctrl.Width = New Unit(10.0R, UnitType.Percentage)
            __ctrl.Font.Names = New String() {"Arial"}
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control56(ByVal __ctrl As TableItemStyle)
            __ctrl.CssClass = "Amount"
            __ctrl.HorizontalAlign = HorizontalAlign.Left
            __ctrl.Font.Names = New String() {"Arial"}
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control52() As TemplateField
            Dim __ctrl As New TemplateField()
            __ctrl.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control53), Nothing)
            __ctrl.HeaderText = "Amount"
            Me.__BuildControl__control55(__ctrl.HeaderStyle)
            Me.__BuildControl__control56(__ctrl.ItemStyle)
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control59() As Label
            Dim __ctrl As New Label()
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "lblDoctor"
            __ctrl.CssClass = "spnPatientName"
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control59
            Return __ctrl
        End Function

        Public Sub __DataBinding__control59(ByVal sender As Object, ByVal e As EventArgs)
            Dim dataBindingExpressionBuilderTarget As Label = CType(sender, Label)
            Dim Container As IDataItemContainer = CType(dataBindingExpressionBuilderTarget.BindingContainer, IDataItemContainer)
            dataBindingExpressionBuilderTarget.Text = Convert.ToString(Me.Eval("Docname"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control58(ByVal __ctrl As Control)
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                    "))
            __parser.AddParsedSubObject(Me.__BuildControl__control59())
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                "))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control60(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
            __ctrl.Width = New Unit(15.0R, UnitType.Percentage)
            __ctrl.Font.Names = New String() {"Arial"}
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control61(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
            __ctrl.Font.Names = New String() {"Arial"}
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control57() As TemplateField
            Dim __ctrl As New TemplateField()
            __ctrl.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control58), Nothing)
            __ctrl.HeaderText = "Doctor Name"
            Me.__BuildControl__control60(__ctrl.HeaderStyle)
            Me.__BuildControl__control61(__ctrl.ItemStyle)
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control64() As Label
            Dim __ctrl As New Label()
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "lblUser"
            __ctrl.CssClass = "spnPatientName"
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control64
            Return __ctrl
        End Function

        Public Sub __DataBinding__control64(ByVal sender As Object, ByVal e As EventArgs)
            Dim dataBindingExpressionBuilderTarget As Label = CType(sender, Label)
            Dim Container As IDataItemContainer = CType(dataBindingExpressionBuilderTarget.BindingContainer, IDataItemContainer)
            dataBindingExpressionBuilderTarget.Text = Convert.ToString(Me.Eval("UserName"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control63(ByVal __ctrl As Control)
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                    "))
            __parser.AddParsedSubObject(Me.__BuildControl__control64())
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                "))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control65(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
            __ctrl.Width = New Unit(15.0R, UnitType.Percentage)
            __ctrl.Font.Names = New String() {"Arial"}
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control66(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
            __ctrl.Font.Names = New String() {"Arial"}
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control62() As TemplateField
            Dim __ctrl As New TemplateField()
            __ctrl.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control63), Nothing)
            __ctrl.HeaderText = "User"
            Me.__BuildControl__control65(__ctrl.HeaderStyle)
            Me.__BuildControl__control66(__ctrl.ItemStyle)
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control18(ByVal __ctrl As DataControlFieldCollection)
            __ctrl.Add(Me.__BuildControl__control19())
            __ctrl.Add(Me.__BuildControl__control27())
            __ctrl.Add(Me.__BuildControl__control30())
            __ctrl.Add(Me.__BuildControl__control33())
            __ctrl.Add(Me.__BuildControl__control38())
            __ctrl.Add(Me.__BuildControl__control41())
            __ctrl.Add(Me.__BuildControl__control44())
            __ctrl.Add(Me.__BuildControl__control47())
            __ctrl.Add(Me.__BuildControl__control52())
            __ctrl.Add(Me.__BuildControl__control57())
            __ctrl.Add(Me.__BuildControl__control62())
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlgrdBillSearch() As GridView
            Dim __ctrl As New GridView()
            Me.grdBillSearch = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "grdBillSearch"
            __ctrl.ClientIDMode = ClientIDMode.Static
            CType(__ctrl, IAttributeAccessor).SetAttribute("Style", "margin-top: 0px;")
            __ctrl.CssClass = "CommonTable"
            __ctrl.AllowSorting = True
            __ctrl.AutoGenerateColumns = False
            __ctrl.BorderStyle = BorderStyle.None
            __ctrl.CellPadding = 4
            __ctrl.AllowPaging = True
            __ctrl.ShowHeaderWhenEmpty = True
            __ctrl.GridLines = GridLines.None
            __ctrl.Width = New Unit(100.0R, UnitType.Percentage)
            __ctrl.PageSize = 12
            Me.__BuildControl__control16(__ctrl.PagerSettings)
            Me.__BuildControl__control17(__ctrl.PagerStyle)
            Me.__BuildControl__control18(__ctrl.Columns)
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control9(ByVal __ctrl As Control)
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
            __parser.AddParsedSubObject(Me.__BuildControlhidOpnKey())
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
            __parser.AddParsedSubObject(Me.__BuildControlhidMode())
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
            __parser.AddParsedSubObject(Me.__BuildControlhidModule())
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
            __parser.AddParsedSubObject(Me.__BuildControlhidDecimal())
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
            __parser.AddParsedSubObject(Me.__BuildControlhidHeight())
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(8757, 769, True))
            __parser.AddParsedSubObject(Me.__BuildControltxtFrom())
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(9526, 310, True))
            __parser.AddParsedSubObject(Me.__BuildControltxtTo())
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(9836, 313, True))
            __parser.AddParsedSubObject(Me.__BuildControltxtBillno())
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(10149, 317, True))
            __parser.AddParsedSubObject(Me.__BuildControlddlBill())
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            __parser.AddParsedSubObject(Me.__BuildControlhdgrowscount())
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(10466, 363, True))
            __parser.AddParsedSubObject(Me.__BuildControltxtPatientName())
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(10829, 297, True))
            __parser.AddParsedSubObject(Me.__BuildControltxtPatientNo())
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td colspan=""2"" style=""text-align: right;"">" & vbCrLf & "                                    <span class=""Spacer""></span>" & vbCrLf & "                                    "))
            __parser.AddParsedSubObject(Me.__BuildControlBtnShow())
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            __parser.AddParsedSubObject(Me.__BuildControlbtnClear())
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(11126, 753, True))
            __parser.AddParsedSubObject(Me.__BuildControlgrdBillSearch())
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(11879, 955, True))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlUpdatePanel1() As UpdatePanel
            Dim __ctrl As New UpdatePanel()
            Me.UpdatePanel1 = __ctrl
            __ctrl.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control9))
            __ctrl.ID = "UpdatePanel1"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlform1() As HtmlForm
            Dim __ctrl As New HtmlForm()
            Me.form1 = __ctrl
            __ctrl.ID = "form1"
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            __parser.AddParsedSubObject(Me.__BuildControlScriptManager1())
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            __parser.AddParsedSubObject(Me.__BuildControldivLoadMessage())
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <div id=""divMessage"" class=""divNormalMessage"" style=""display: none"">" & vbCrLf & "    </div>" & vbCrLf & "    "))
            __parser.AddParsedSubObject(Me.__BuildControlUpdatePanel1())
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As doctorincentive_billwiseincentiveedit_aspx)
            Me.InitializeCulture()
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.0 Transitional//EN"" ""http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd"">" & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbCrLf))
            __parser.AddParsedSubObject(Me.__BuildControlHead1())
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<body>" & vbCrLf & "    "))
            __parser.AddParsedSubObject(Me.__BuildControlform1())
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(__stringResource, 0)
            Me.__BuildControlTree(Me)
            Me.AddWrappedFileDependencies(__fileDependencies)
            Me.Request.ValidateInput()
        End Sub

        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return -1022412354
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
