Option Explicit On

Namespace ASP
Public Class tv_tvoptokencallmapping_aspx
    Inherits Global.TV_TVOPTokenCallMapping
    Implements System.Web.SessionState.IRequiresSessionState

    Private Shared __initialized As Boolean

    Private Shared __stringResource As Object

    Private Shared __fileDependencies As Object

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub New()
        MyBase.New()
        Me.AppRelativeVirtualPath = "~/TV/TVOPTokenCallMapping.aspx"
        If (tv_tvoptokencallmapping_aspx.__initialized = False) Then
            tv_tvoptokencallmapping_aspx.__stringResource = Me.ReadStringResource()
            Dim dependencies() As String = New String(1) {}
            dependencies(0) = "~/TV/TVOPTokenCallMapping.aspx"
            dependencies(1) = "~/TV/TVOPTokenCallMapping.aspx.vb"
            tv_tvoptokencallmapping_aspx.__fileDependencies = Me.GetWrappedFileDependencies(dependencies)
            tv_tvoptokencallmapping_aspx.__initialized = True
        End If
    End Sub

    Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
        Get
            Return False
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control3() As System.Web.UI.HtmlControls.HtmlTitle
        Dim ctrl As System.Web.UI.HtmlControls.HtmlTitle = New System.Web.UI.HtmlControls.HtmlTitle()
        Dim parser As System.Web.UI.IParserAccessor = CType(ctrl, System.Web.UI.IParserAccessor)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("OP Token Call Mapping"))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control4() As System.Web.UI.HtmlControls.HtmlLink
        Dim ctrl As System.Web.UI.HtmlControls.HtmlLink = New System.Web.UI.HtmlControls.HtmlLink()
        ctrl.Href = "../TV/css/style.css"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("rel", "stylesheet")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text/css")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control5() As System.Web.UI.HtmlControls.HtmlLink
        Dim ctrl As System.Web.UI.HtmlControls.HtmlLink = New System.Web.UI.HtmlControls.HtmlLink()
        ctrl.Href = "../css/EMRStyle.css"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("rel", "stylesheet")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text/css")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control6() As System.Web.UI.HtmlControls.HtmlLink
        Dim ctrl As System.Web.UI.HtmlControls.HtmlLink = New System.Web.UI.HtmlControls.HtmlLink()
        ctrl.Href = "../css/EMRPatientRecord.css"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("rel", "stylesheet")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text/css")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control7() As System.Web.UI.HtmlControls.HtmlLink
        Dim ctrl As System.Web.UI.HtmlControls.HtmlLink = New System.Web.UI.HtmlControls.HtmlLink()
        ctrl.Href = "../jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("rel", "stylesheet")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text/css")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control8() As System.Web.UI.HtmlControls.HtmlLink
        Dim ctrl As System.Web.UI.HtmlControls.HtmlLink = New System.Web.UI.HtmlControls.HtmlLink()
        ctrl.Href = "../css/NSStyle.css"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("rel", "stylesheet")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text/css")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control9() As System.Web.UI.HtmlControls.HtmlLink
        Dim ctrl As System.Web.UI.HtmlControls.HtmlLink = New System.Web.UI.HtmlControls.HtmlLink()
        ctrl.Href = "../CSS/Store.css"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("rel", "stylesheet")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text/css")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control10() As System.Web.UI.HtmlControls.HtmlLink
        Dim ctrl As System.Web.UI.HtmlControls.HtmlLink = New System.Web.UI.HtmlControls.HtmlLink()
        ctrl.Href = "../CSS/jquery-DT-pagination.css"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("rel", "stylesheet")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text/css")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control2() As System.Web.UI.HtmlControls.HtmlHead
        Dim ctrl As System.Web.UI.HtmlControls.HtmlHead = New System.Web.UI.HtmlControls.HtmlHead("head")
        Dim pageTitle As System.Web.UI.HtmlControls.HtmlTitle = Me.__BuildControl__control3()
        Dim styleLink As System.Web.UI.HtmlControls.HtmlLink
        Dim emrStyleLink As System.Web.UI.HtmlControls.HtmlLink
        Dim patientRecordLink As System.Web.UI.HtmlControls.HtmlLink
        Dim jqueryUiLink As System.Web.UI.HtmlControls.HtmlLink
        Dim nsStyleLink As System.Web.UI.HtmlControls.HtmlLink
        Dim storeLink As System.Web.UI.HtmlControls.HtmlLink
        Dim paginationLink As System.Web.UI.HtmlControls.HtmlLink
        Dim parser As System.Web.UI.IParserAccessor = CType(ctrl, System.Web.UI.IParserAccessor)
        parser.AddParsedSubObject(pageTitle)
        styleLink = Me.__BuildControl__control4()
        parser.AddParsedSubObject(styleLink)
        emrStyleLink = Me.__BuildControl__control5()
        parser.AddParsedSubObject(emrStyleLink)
        patientRecordLink = Me.__BuildControl__control6()
        parser.AddParsedSubObject(patientRecordLink)
        jqueryUiLink = Me.__BuildControl__control7()
        parser.AddParsedSubObject(jqueryUiLink)
        nsStyleLink = Me.__BuildControl__control8()
        parser.AddParsedSubObject(nsStyleLink)
        storeLink = Me.__BuildControl__control9()
        parser.AddParsedSubObject(storeLink)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(0, 630, True))
        paginationLink = Me.__BuildControl__control10()
        parser.AddParsedSubObject(paginationLink)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(630, 12669, True))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlScriptManager1() As System.Web.UI.ScriptManager
        Dim ctrl As System.Web.UI.ScriptManager = New System.Web.UI.ScriptManager()
        Me.ScriptManager1 = ctrl
        ctrl.ID = "ScriptManager1"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control11(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    <div class=""divNormalMessage"" style=""top: 40px;"">" & vbCrLf & "                        Processing.. Please Wait..." & vbCrLf & "                    </div>" & vbCrLf & "                "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControldivLoadMessage() As System.Web.UI.UpdateProgress
        Dim ctrl As System.Web.UI.UpdateProgress = New System.Web.UI.UpdateProgress()
        Me.divLoadMessage = ctrl
        ctrl.ProgressTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control11))
        ctrl.ID = "divLoadMessage"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlhdnTmnSlNo() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden = New System.Web.UI.HtmlControls.HtmlInputHidden()
        Me.hdnTmnSlNo = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnTmnSlNo"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlhdnHoCode() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden = New System.Web.UI.HtmlControls.HtmlInputHidden()
        Me.hdnHoCode = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnHoCode"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlbtnDelete() As System.Web.UI.HtmlControls.HtmlInputButton
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputButton = New System.Web.UI.HtmlControls.HtmlInputButton()
        Me.btnDelete = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "button")
        ctrl.ID = "btnDelete"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "display: none;")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlbtnvalidate() As System.Web.UI.HtmlControls.HtmlInputButton
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputButton = New System.Web.UI.HtmlControls.HtmlInputButton()
        Me.btnvalidate = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "button")
        ctrl.ID = "btnvalidate"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "display: none;")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control13(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(13299, 1542, True))
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control15() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden = New System.Web.UI.HtmlControls.HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "slnohidden"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control15
        Return ctrl
    End Function

    Public Sub __DataBinding__control15(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = System.Convert.ToString(Container.ItemIndex + 1, System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control16() As System.Web.UI.DataBoundLiteralControl
        Dim ctrl As System.Web.UI.DataBoundLiteralControl = New System.Web.UI.DataBoundLiteralControl(4, 3)
        ctrl.TemplateControl = Me
        ctrl.SetStaticString(0, vbCrLf & "                                                ")
        ctrl.SetStaticString(1, vbCrLf & "                                            </td>" & vbCrLf & "                                            <td style=""width: 10%;"" title="" ")
        ctrl.SetStaticString(2, "  "">" & vbCrLf & "                                                ")
        ctrl.SetStaticString(3, vbCrLf & "                                                ")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control16
        Return ctrl
    End Function

    Public Sub __DataBind__control16(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.DataBoundLiteralControl = CType(sender, System.Web.UI.DataBoundLiteralControl)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.SetDataBoundString(0, System.Convert.ToString(Container.ItemIndex + 1, System.Globalization.CultureInfo.CurrentCulture))
        target.SetDataBoundString(1, System.Convert.ToString(Container.DataItem("MHC_DESC"), System.Globalization.CultureInfo.CurrentCulture))
        target.SetDataBoundString(2, System.Convert.ToString(Container.DataItem("MH_CODE"), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control17() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden = New System.Web.UI.HtmlControls.HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnMhCode"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control17
        Return ctrl
    End Function

    Public Sub __DataBinding__control17(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = System.Convert.ToString(Container.DataItem("MH_CODE"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control18() As System.Web.UI.DataBoundLiteralControl
        Dim ctrl As System.Web.UI.DataBoundLiteralControl = New System.Web.UI.DataBoundLiteralControl(3, 2)
        ctrl.TemplateControl = Me
        ctrl.SetStaticString(0, vbCrLf & "                                            </td>" & vbCrLf & "                                            <td style=""width: 25%;"">" & vbCrLf & "                                                ")
        ctrl.SetStaticString(1, "                                " & vbCrLf & "                                            </td>" & vbCrLf & "                                            <td style=""width: 20%;"" title=""OP Counter Name"">" & vbCrLf & "                                                ")
        ctrl.SetStaticString(2, vbCrLf & "                                                ")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control18
        Return ctrl
    End Function

    Public Sub __DataBind__control18(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.DataBoundLiteralControl = CType(sender, System.Web.UI.DataBoundLiteralControl)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.SetDataBoundString(0, System.Convert.ToString(Container.DataItem("TRC_DISPLAYNAME"), System.Globalization.CultureInfo.CurrentCulture))
        target.SetDataBoundString(1, System.Convert.ToString(Container.DataItem("CNC_DESC"), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control19() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden = New System.Web.UI.HtmlControls.HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnOPCounterCode"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control19
        Return ctrl
    End Function

    Public Sub __DataBinding__control19(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = System.Convert.ToString(Container.DataItem("CN_CODE"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control20() As System.Web.UI.DataBoundLiteralControl
        Dim ctrl As System.Web.UI.DataBoundLiteralControl = New System.Web.UI.DataBoundLiteralControl(2, 1)
        ctrl.TemplateControl = Me
        ctrl.SetStaticString(0, vbCrLf & "                                            </td>" & vbCrLf & "                                            <td>" & vbCrLf & "                                                ")
        ctrl.SetStaticString(1, "                                            " & vbCrLf & "                                            </td>" & vbCrLf & "                                            <td class='' style=""width: 2%; text-align: center;"">" & vbCrLf & "                                                ")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control20
        Return ctrl
    End Function

    Public Sub __DataBind__control20(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.DataBoundLiteralControl = CType(sender, System.Web.UI.DataBoundLiteralControl)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.SetDataBoundString(0, System.Convert.ToString(Container.DataItem("Type"), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control21() As System.Web.UI.WebControls.ImageButton
        Dim ctrl As System.Web.UI.WebControls.ImageButton = New System.Web.UI.WebControls.ImageButton()
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnedit"
        ctrl.ImageUrl = "../Img/edit.png"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("Style", "padding: 1px; margin-top: 1px;")
        ctrl.CommandName = "Edit"
        ctrl.CssClass = "NewButton"
        ctrl.ToolTip = "Edit"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control21
        Return ctrl
    End Function

    Public Sub __DataBinding__control21(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.WebControls.ImageButton = CType(sender, System.Web.UI.WebControls.ImageButton)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.CommandArgument = System.Convert.ToString(Container.DataItem("TMN_SLNO"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control22() As System.Web.UI.WebControls.ImageButton
        Dim ctrl As System.Web.UI.WebControls.ImageButton = New System.Web.UI.WebControls.ImageButton()
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnDelete"
        ctrl.ImageUrl = "../Img/Clear.png"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("Style", "padding: 1px; margin-top: 1px;")
        ctrl.CommandName = "Delete"
        ctrl.CssClass = "NewButton"
        ctrl.ToolTip = "Delete"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control22
        Return ctrl
    End Function

    Public Sub __DataBinding__control22(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.WebControls.ImageButton = CType(sender, System.Web.UI.WebControls.ImageButton)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.CommandArgument = System.Convert.ToString(Container.DataItem("TMN_SLNO"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control14(ByVal __ctrl As System.Web.UI.Control)
        Dim slnoHidden As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim slnoLiteral As System.Web.UI.DataBoundLiteralControl
        Dim mhCodeHidden As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim displayLiteral As System.Web.UI.DataBoundLiteralControl
        Dim counterCodeHidden As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim typeLiteral As System.Web.UI.DataBoundLiteralControl
        Dim editButton As System.Web.UI.WebControls.ImageButton
        Dim deleteButton As System.Web.UI.WebControls.ImageButton
        Dim parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                        <tr bgcolor=""#f0efef"" id=""lstrow"">" & vbCrLf & "                                            <td style=""width: 3%;"">" & vbCrLf & "                                                "))
        slnoHidden = Me.__BuildControl__control15()
        parser.AddParsedSubObject(slnoHidden)
        slnoLiteral = Me.__BuildControl__control16()
        parser.AddParsedSubObject(slnoLiteral)
        mhCodeHidden = Me.__BuildControl__control17()
        parser.AddParsedSubObject(mhCodeHidden)
        displayLiteral = Me.__BuildControl__control18()
        parser.AddParsedSubObject(displayLiteral)
        counterCodeHidden = Me.__BuildControl__control19()
        parser.AddParsedSubObject(counterCodeHidden)
        typeLiteral = Me.__BuildControl__control20()
        parser.AddParsedSubObject(typeLiteral)
        editButton = Me.__BuildControl__control21()
        parser.AddParsedSubObject(editButton)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                            </td>" & vbCrLf & "                                            <td class='' style=""width: 2%; text-align: center;"">" & vbCrLf & "                                                "))
        deleteButton = Me.__BuildControl__control22()
        parser.AddParsedSubObject(deleteButton)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "                                            </td>" & vbCrLf & "                                        </tr>" & vbCrLf & "                                    "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control23(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                        </table>" & vbCrLf & "                                    "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlRptView() As System.Web.UI.WebControls.Repeater
        Dim ctrl As System.Web.UI.WebControls.Repeater = New System.Web.UI.WebControls.Repeater()
        Me.RptView = ctrl
        ctrl.HeaderTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control13))
        ctrl.ItemTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control14))
        ctrl.FooterTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control23))
        ctrl.ID = "RptView"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlDivNoContent() As System.Web.UI.HtmlControls.HtmlGenericControl
        Dim ctrl As System.Web.UI.HtmlControls.HtmlGenericControl = New System.Web.UI.HtmlControls.HtmlGenericControl("div")
        Me.DivNoContent = ctrl
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "cssNoContent")
        ctrl.ID = "DivNoContent"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "margin-top: -20%; display: block")
        Dim parser As System.Web.UI.IParserAccessor = CType(ctrl, System.Web.UI.IParserAccessor)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                No Data Found " & vbCrLf & "                            "))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlDivView() As System.Web.UI.HtmlControls.HtmlGenericControl
        Dim ctrl As System.Web.UI.HtmlControls.HtmlGenericControl = New System.Web.UI.HtmlControls.HtmlGenericControl("div")
        Me.DivView = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "DivView"
        ctrl.Visible = False
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "ContentDiv LGBorder")
        Dim repeater As System.Web.UI.WebControls.Repeater
        Dim noContentDiv As System.Web.UI.HtmlControls.HtmlGenericControl
        Dim parser As System.Web.UI.IParserAccessor = CType(ctrl, System.Web.UI.IParserAccessor)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                            <div class=""MaindivDisplay"">" & vbCrLf & "                                "))
        repeater = Me.__BuildControlRptView()
        parser.AddParsedSubObject(repeater)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                            </div>" & vbCrLf & vbCrLf & "                            " & vbCrLf & vbCrLf & "                            "))
        noContentDiv = Me.__BuildControlDivNoContent()
        parser.AddParsedSubObject(noContentDiv)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                        "))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControldivBackground() As System.Web.UI.HtmlControls.HtmlGenericControl
        Dim ctrl As System.Web.UI.HtmlControls.HtmlGenericControl = New System.Web.UI.HtmlControls.HtmlGenericControl("div")
        Me.divBackground = ctrl
        ctrl.TemplateControl = Me
        ctrl.Visible = False
        ctrl.ID = "divBackground"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "BackGroundDiv")
        Dim parser As System.Web.UI.IParserAccessor = CType(ctrl, System.Web.UI.IParserAccessor)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                        "))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlddlClinic() As System.Web.UI.WebControls.DropDownList
        Dim ctrl As System.Web.UI.WebControls.DropDownList = New System.Web.UI.WebControls.DropDownList()
        Me.ddlClinic = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "ddlClinic"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("disabled", "true")
        ctrl.AutoPostBack = True
        ctrl.CssClass = "Mandatory"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("Style", "width: 92%;")
        ctrl.TabIndex = CType(5, Short)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControltxtRoom() As System.Web.UI.HtmlControls.HtmlInputText
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputText = New System.Web.UI.HtmlControls.HtmlInputText()
        Me.txtRoom = ctrl
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "Mandatory clsDictList")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("autocomplete", "off")
        ctrl.ID = "txtRoom"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 89%;")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("tabindex", "5")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlhdnRoomSlNo() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden = New System.Web.UI.HtmlControls.HtmlInputHidden()
        Me.hdnRoomSlNo = ctrl
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnRoomSlNo"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlCMBOPcounters() As System.Web.UI.HtmlControls.HtmlSelect
        Dim ctrl As System.Web.UI.HtmlControls.HtmlSelect = New System.Web.UI.HtmlControls.HtmlSelect()
        Me.CMBOPcounters = ctrl
        ctrl.ID = "CMBOPcounters"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "Mandatory")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 92%;")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("tabindex", "5")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control24() As System.Web.UI.WebControls.ListItem
        Dim item As System.Web.UI.WebControls.ListItem = New System.Web.UI.WebControls.ListItem()
        item.Value = "AL"
        item.Text = "ALL VISIT"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control25() As System.Web.UI.WebControls.ListItem
        Dim item As System.Web.UI.WebControls.ListItem = New System.Web.UI.WebControls.ListItem()
        item.Value = "NR"
        item.Text = "NEW REGISTRATION"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control26() As System.Web.UI.WebControls.ListItem
        Dim item As System.Web.UI.WebControls.ListItem = New System.Web.UI.WebControls.ListItem()
        item.Value = "RV"
        item.Text = "REVISIT"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control27() As System.Web.UI.WebControls.ListItem
        Dim item As System.Web.UI.WebControls.ListItem = New System.Web.UI.WebControls.ListItem()
        item.Value = "BR"
        item.Text = "BOOKED AND REVISIT"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlcmbType() As System.Web.UI.HtmlControls.HtmlSelect
        Dim ctrl As System.Web.UI.HtmlControls.HtmlSelect = New System.Web.UI.HtmlControls.HtmlSelect()
        Me.cmbType = ctrl
        ctrl.ID = "cmbType"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "Mandatory")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 92%;")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("tabindex", "5")
        Dim allVisitItem As System.Web.UI.WebControls.ListItem = Me.__BuildControl__control24()
        Dim newRegistrationItem As System.Web.UI.WebControls.ListItem
        Dim revisitItem As System.Web.UI.WebControls.ListItem
        Dim bookedItem As System.Web.UI.WebControls.ListItem
        Dim parser As System.Web.UI.IParserAccessor = CType(ctrl, System.Web.UI.IParserAccessor)
        parser.AddParsedSubObject(allVisitItem)
        newRegistrationItem = Me.__BuildControl__control25()
        parser.AddParsedSubObject(newRegistrationItem)
        revisitItem = Me.__BuildControl__control26()
        parser.AddParsedSubObject(revisitItem)
        bookedItem = Me.__BuildControl__control27()
        parser.AddParsedSubObject(bookedItem)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlbtSave() As System.Web.UI.WebControls.Button
        Dim ctrl As System.Web.UI.WebControls.Button = New System.Web.UI.WebControls.Button()
        Me.btSave = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btSave"
        ctrl.CssClass = "NewButton FooterButtonInner FooterButton"
        ctrl.Text = "Save[Alt+S]"
        ctrl.ToolTip = "Save"
        ctrl.AccessKey = "S"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "display: none;")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlbtnClose() As System.Web.UI.WebControls.Button
        Dim ctrl As System.Web.UI.WebControls.Button = New System.Web.UI.WebControls.Button()
        Me.btnClose = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnClose"
        ctrl.CssClass = "NewButton FooterButtonInner FooterButton"
        ctrl.Text = "Close[Alt+O]"
        ctrl.ToolTip = "Close"
        ctrl.AccessKey = "O"
        ctrl.TabIndex = CType(7, Short)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControldivEntry() As System.Web.UI.HtmlControls.HtmlGenericControl
        Dim ctrl As System.Web.UI.HtmlControls.HtmlGenericControl = New System.Web.UI.HtmlControls.HtmlGenericControl("div")
        Me.divEntry = ctrl
        ctrl.TemplateControl = Me
        ctrl.Visible = False
        ctrl.ID = "divEntry"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "LGBorder MsgEntryDiv")
        Dim clinicList As System.Web.UI.WebControls.DropDownList
        Dim roomText As System.Web.UI.HtmlControls.HtmlInputText
        Dim roomSlNoHidden As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim countersSelect As System.Web.UI.HtmlControls.HtmlSelect
        Dim typeSelect As System.Web.UI.HtmlControls.HtmlSelect
        Dim saveButton As System.Web.UI.WebControls.Button
        Dim closeButton As System.Web.UI.WebControls.Button
        Dim parser As System.Web.UI.IParserAccessor = CType(ctrl, System.Web.UI.IParserAccessor)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(14841, 499, True))
        clinicList = Me.__BuildControlddlClinic()
        parser.AddParsedSubObject(clinicList)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(15340, 257, True))
        roomText = Me.__BuildControltxtRoom()
        parser.AddParsedSubObject(roomText)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                            "))
        roomSlNoHidden = Me.__BuildControlhdnRoomSlNo()
        parser.AddParsedSubObject(roomSlNoHidden)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(15597, 307, True))
        countersSelect = Me.__BuildControlCMBOPcounters()
        parser.AddParsedSubObject(countersSelect)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(15904, 301, True))
        typeSelect = Me.__BuildControlcmbType()
        parser.AddParsedSubObject(typeSelect)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(16205, 366, True))
        saveButton = Me.__BuildControlbtSave()
        parser.AddParsedSubObject(saveButton)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "                                "))
        closeButton = Me.__BuildControlbtnClose()
        parser.AddParsedSubObject(closeButton)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(16571, 286, True))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlhdnRoomID() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden = New System.Web.UI.HtmlControls.HtmlInputHidden()
        Me.hdnRoomID = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnRoomID"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlbtnAdd() As System.Web.UI.WebControls.ImageButton
        Dim ctrl As System.Web.UI.WebControls.ImageButton = New System.Web.UI.WebControls.ImageButton()
        Me.btnAdd = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnAdd"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("Style", "vertical-align: middle; width: 16px; border: none;")
        ctrl.ImageUrl = "img/add.png"
        ctrl.AccessKey = "N"
        ctrl.ToolTip = "New Mapping [Alt+N]"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("autofocus", "")
        ctrl.TabIndex = CType(5, Short)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControldivAdd() As System.Web.UI.HtmlControls.HtmlGenericControl
        Dim ctrl As System.Web.UI.HtmlControls.HtmlGenericControl = New System.Web.UI.HtmlControls.HtmlGenericControl("div")
        Me.divAdd = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "divAdd"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("title", "Add")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "NewButton FooterButton")
        Dim addButton As System.Web.UI.WebControls.ImageButton
        Dim parser As System.Web.UI.IParserAccessor = CType(ctrl, System.Web.UI.IParserAccessor)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                            "))
        addButton = Me.__BuildControlbtnAdd()
        parser.AddParsedSubObject(addButton)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                        "))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control12(ByVal __ctrl As System.Web.UI.Control)
        Dim tmnSlNoHidden As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim hoCodeHidden As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim deleteButton As System.Web.UI.HtmlControls.HtmlInputButton
        Dim validateButton As System.Web.UI.HtmlControls.HtmlInputButton
        Dim viewDiv As System.Web.UI.HtmlControls.HtmlGenericControl
        Dim backgroundDiv As System.Web.UI.HtmlControls.HtmlGenericControl
        Dim entryDiv As System.Web.UI.HtmlControls.HtmlGenericControl
        Dim roomIdHidden As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim addDiv As System.Web.UI.HtmlControls.HtmlGenericControl
        Dim parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    <div id=""divSummary"" class=""SummaryInfo LGBorder"">" & vbCrLf & "                        "))
        tmnSlNoHidden = Me.__BuildControlhdnTmnSlNo()
        parser.AddParsedSubObject(tmnSlNoHidden)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                        "))
        hoCodeHidden = Me.__BuildControlhdnHoCode()
        parser.AddParsedSubObject(hoCodeHidden)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                        "))
        deleteButton = Me.__BuildControlbtnDelete()
        parser.AddParsedSubObject(deleteButton)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                        "))
        validateButton = Me.__BuildControlbtnvalidate()
        parser.AddParsedSubObject(validateButton)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "                        "))
        viewDiv = Me.__BuildControlDivView()
        parser.AddParsedSubObject(viewDiv)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "                        "))
        backgroundDiv = Me.__BuildControldivBackground()
        parser.AddParsedSubObject(backgroundDiv)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "                        "))
        entryDiv = Me.__BuildControldivEntry()
        parser.AddParsedSubObject(entryDiv)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(16857, 419, True))
        roomIdHidden = Me.__BuildControlhdnRoomID()
        parser.AddParsedSubObject(roomIdHidden)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    </div>" & vbCrLf & vbCrLf & "                    <div id=""divFooterTools"" class=""FooterTools LGBorder"">" & vbCrLf & "                        "))
        addDiv = Me.__BuildControldivAdd()
        parser.AddParsedSubObject(addDiv)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    </div>" & vbCrLf & "                "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlUpdatePanel1() As System.Web.UI.UpdatePanel
        Dim ctrl As System.Web.UI.UpdatePanel = New System.Web.UI.UpdatePanel()
        Me.UpdatePanel1 = ctrl
        ctrl.ContentTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control12))
        ctrl.ID = "UpdatePanel1"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlform1() As System.Web.UI.HtmlControls.HtmlForm
        Dim ctrl As System.Web.UI.HtmlControls.HtmlForm = New System.Web.UI.HtmlControls.HtmlForm()
        Me.form1 = ctrl
        ctrl.ID = "form1"
        Dim scriptManager As System.Web.UI.ScriptManager
        Dim loadMessage As System.Web.UI.UpdateProgress
        Dim updatePanel As System.Web.UI.UpdatePanel
        Dim parser As System.Web.UI.IParserAccessor = CType(ctrl, System.Web.UI.IParserAccessor)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "        "))
        scriptManager = Me.__BuildControlScriptManager1()
        parser.AddParsedSubObject(scriptManager)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "        <div id=""divErrorMessage"" style=""display: none;"">" & vbCrLf & "        </div>" & vbCrLf & vbCrLf & "        <div>" & vbCrLf & "            "))
        loadMessage = Me.__BuildControldivLoadMessage()
        parser.AddParsedSubObject(loadMessage)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "            " & vbCrLf & "            "))
        updatePanel = Me.__BuildControlUpdatePanel1()
        parser.AddParsedSubObject(updatePanel)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "        </div>" & vbCrLf & "    "))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControlTree(ByVal __ctrl As tv_tvoptokencallmapping_aspx)
        Me.InitializeCulture()
        Dim pageHead As System.Web.UI.HtmlControls.HtmlHead
        Dim pageForm As System.Web.UI.HtmlControls.HtmlForm
        Dim parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html>" & vbCrLf & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbCrLf))
        pageHead = Me.__BuildControl__control2()
        parser.AddParsedSubObject(pageHead)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "<body>" & vbCrLf & "    "))
        pageForm = Me.__BuildControlform1()
        parser.AddParsedSubObject(pageForm)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        Me.SetStringResourcePointer(tv_tvoptokencallmapping_aspx.__stringResource, 0)
        Me.__BuildControlTree(Me)
        Me.AddWrappedFileDependencies(tv_tvoptokencallmapping_aspx.__fileDependencies)
        Me.Request.ValidateInput()
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Overrides Function GetTypeHashCode() As Integer
        Return -2016056745
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
