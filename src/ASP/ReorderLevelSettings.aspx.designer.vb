Imports System.Globalization
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP

    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class indent_reorderlevelsettings_aspx
        Inherits Global.ReorderLevelSettings

        Private Shared __initialized As Boolean

        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/Indent/ReorderLevelSettings.aspx"
            If Not __initialized Then
                Dim dependencies(1) As String
                dependencies(0) = "~/Indent/ReorderLevelSettings.aspx"
                dependencies(1) = "~/Indent/ReorderLevelSettings.aspx.vb"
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
        Private Function __BuildControlTitle() As HtmlTitle
            Dim ctrl As New HtmlTitle()
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("Reorder Level Settings"))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlPatientRecordCss() As HtmlLink
            Dim ctrl As New HtmlLink()
            ctrl.Href = "../css/EMRPatientRecord.css"
            Dim accessor As IAttributeAccessor = ctrl
            accessor.SetAttribute("rel", "stylesheet")
            accessor.SetAttribute("type", "text/css")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlNSStyleCss() As HtmlLink
            Dim ctrl As New HtmlLink()
            ctrl.Href = "../css/NSStyle.css"
            Dim accessor As IAttributeAccessor = ctrl
            accessor.SetAttribute("rel", "stylesheet")
            accessor.SetAttribute("type", "text/css")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlEMRStyleCss() As HtmlLink
            Dim ctrl As New HtmlLink()
            ctrl.Href = "../css/EMRStyle.css"
            Dim accessor As IAttributeAccessor = ctrl
            accessor.SetAttribute("rel", "stylesheet")
            accessor.SetAttribute("type", "text/css")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlJQueryUICss() As HtmlLink
            Dim ctrl As New HtmlLink()
            ctrl.Href = "../jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css"
            Dim accessor As IAttributeAccessor = ctrl
            accessor.SetAttribute("rel", "stylesheet")
            accessor.SetAttribute("type", "text/css")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlPaginationCss() As HtmlLink
            Dim ctrl As New HtmlLink()
            ctrl.Href = "../CSS/jquery-DT-pagination.css"
            Dim accessor As IAttributeAccessor = ctrl
            accessor.SetAttribute("rel", "stylesheet")
            accessor.SetAttribute("type", "text/css")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlHead() As HtmlHead
            Dim ctrl As New HtmlHead("head")
            Dim title As HtmlTitle = Me.__BuildControlTitle()
            Dim link1, link2, link3, link4, link5 As HtmlLink
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(title)
            link1 = Me.__BuildControlPatientRecordCss()
            parser.AddParsedSubObject(link1)
            link2 = Me.__BuildControlNSStyleCss()
            parser.AddParsedSubObject(link2)
            link3 = Me.__BuildControlEMRStyleCss()
            parser.AddParsedSubObject(link3)
            link4 = Me.__BuildControlJQueryUICss()
            parser.AddParsedSubObject(link4)
            link5 = Me.__BuildControlPaginationCss()
            parser.AddParsedSubObject(link5)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf &
                "    <script src=""../node_modules/jquery/dist/jquery.min.js"" type=""text/javascript""></script>" & vbCrLf &
                "    <script type=""text/javascript"">var require = function () { return jQuery; };</script>" & vbCrLf &
                "    <script src=""../node_modules/jquery-ui/jquery-ui.js"" type=""text/javascript""></script>" & vbCrLf &
                "    <script src=""ReorderLevelSettings.js"" type=""text/javascript""></script>" & vbCrLf))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlScriptManager1() As ScriptManager
            Dim ctrl As New ScriptManager()
            Me.ScriptManager1 = ctrl
            ctrl.ID = "ScriptManager1"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlLoadMessageTemplate(ByVal container As Control)
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            <div class=""divLoadStatus"">" & vbCrLf &
                "                Processing.. Please Wait...</div>" & vbCrLf &
                "         "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControldivLoadMessage() As UpdateProgress
            Dim ctrl As New UpdateProgress()
            Me.divLoadMessage = ctrl
            ctrl.ProgressTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlLoadMessageTemplate))
            ctrl.ID = "divLoadMessage"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnPageState() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            Me.hdnPageState = ctrl
            ctrl.TemplateControl = Me
            Dim accessor As IAttributeAccessor = ctrl
            accessor.SetAttribute("type", "hidden")
            ctrl.ID = "hdnPageState"
            ctrl.Value = "I"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnEdtDbSerialNo() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            Me.hdnEdtDbSerialNo = ctrl
            ctrl.TemplateControl = Me
            Dim accessor As IAttributeAccessor = ctrl
            accessor.SetAttribute("type", "hidden")
            ctrl.ID = "hdnEdtDbSerialNo"
            ctrl.Value = ""
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnRequsetFrom() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            Me.hdnRequsetFrom = ctrl
            ctrl.TemplateControl = Me
            Dim accessor As IAttributeAccessor = ctrl
            accessor.SetAttribute("type", "hidden")
            ctrl.ID = "hdnRequsetFrom"
            ctrl.Value = ""
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnOutletCode() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            Me.hdnOutletCode = ctrl
            ctrl.TemplateControl = Me
            Dim accessor As IAttributeAccessor = ctrl
            accessor.SetAttribute("type", "hidden")
            ctrl.ID = "hdnOutletCode"
            ctrl.Value = ""
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnReqDocId() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            Me.hdnReqDocId = ctrl
            ctrl.TemplateControl = Me
            Dim accessor As IAttributeAccessor = ctrl
            accessor.SetAttribute("type", "hidden")
            ctrl.ID = "hdnReqDocId"
            ctrl.Value = ""
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnReqType() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            Me.hdnReqType = ctrl
            ctrl.TemplateControl = Me
            Dim accessor As IAttributeAccessor = ctrl
            accessor.SetAttribute("type", "hidden")
            ctrl.ID = "hdnReqType"
            ctrl.Value = "P"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnReqtBy() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            Me.hdnReqtBy = ctrl
            ctrl.TemplateControl = Me
            Dim accessor As IAttributeAccessor = ctrl
            accessor.SetAttribute("type", "hidden")
            ctrl.ID = "hdnReqtBy"
            ctrl.Value = ""
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnPriority() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            Me.hdnPriority = ctrl
            ctrl.TemplateControl = Me
            Dim accessor As IAttributeAccessor = ctrl
            accessor.SetAttribute("type", "hidden")
            ctrl.ID = "hdnPriority"
            ctrl.Value = "H"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnReqTo() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            Me.hdnReqTo = ctrl
            ctrl.TemplateControl = Me
            Dim accessor As IAttributeAccessor = ctrl
            accessor.SetAttribute("type", "hidden")
            ctrl.ID = "hdnReqTo"
            ctrl.Value = ""
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnReqFrom() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            Me.hdnReqFrom = ctrl
            ctrl.TemplateControl = Me
            Dim accessor As IAttributeAccessor = ctrl
            accessor.SetAttribute("type", "hidden")
            ctrl.ID = "hdnReqFrom"
            ctrl.Value = ""
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnPharCode() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            Me.hdnPharCode = ctrl
            ctrl.TemplateControl = Me
            Dim accessor As IAttributeAccessor = ctrl
            accessor.SetAttribute("type", "hidden")
            ctrl.ID = "hdnPharCode"
            ctrl.Value = ""
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnStoreCode() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            Me.hdnStoreCode = ctrl
            ctrl.TemplateControl = Me
            Dim accessor As IAttributeAccessor = ctrl
            accessor.SetAttribute("type", "hidden")
            ctrl.ID = "hdnStoreCode"
            ctrl.Value = ""
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnStoreRemarks() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            Me.hdnStoreRemarks = ctrl
            ctrl.TemplateControl = Me
            Dim accessor As IAttributeAccessor = ctrl
            accessor.SetAttribute("type", "hidden")
            ctrl.ID = "hdnStoreRemarks"
            ctrl.Value = ""
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnActionState() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            Me.hdnActionState = ctrl
            ctrl.TemplateControl = Me
            Dim accessor As IAttributeAccessor = ctrl
            accessor.SetAttribute("type", "hidden")
            ctrl.ID = "hdnActionState"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlSpan3() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("span")
            Me.Span3 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "Span3"
            Dim accessor As IAttributeAccessor = ctrl
            accessor.SetAttribute("class", "UserName")
            accessor.SetAttribute("style", "cursor: default; " & vbCrLf & "                                                    border-radius: 10px 10px 10px 10px;")
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("Transaction Period"))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtFromDate() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            Me.txtFromDate = ctrl
            ctrl.TemplateControl = Me
            Dim accessor As IAttributeAccessor = ctrl
            accessor.SetAttribute("type", "text")
            accessor.SetAttribute("class", "serchdateclass Clear Mandatory")
            ctrl.ID = "txtFromDate"
            accessor.SetAttribute("autocomplete", "off")
            accessor.SetAttribute("style", "width:90%; position: relative;")
            accessor.SetAttribute("placeholder", "From Date")
            accessor.SetAttribute("title", "From Date")
            accessor.SetAttribute("tabindex", "0")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtToDate() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            Me.txtToDate = ctrl
            ctrl.TemplateControl = Me
            Dim accessor As IAttributeAccessor = ctrl
            accessor.SetAttribute("type", "text")
            accessor.SetAttribute("class", "serchdateclass Clear Mandatory")
            ctrl.ID = "txtToDate"
            accessor.SetAttribute("autocomplete", "off")
            accessor.SetAttribute("tabindex", "1")
            accessor.SetAttribute("style", "width:90%; position: relative;")
            accessor.SetAttribute("placeholder", "To Date")
            accessor.SetAttribute("title", "To Date")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlSpan4() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("span")
            Me.Span4 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "Span4"
            Dim accessor As IAttributeAccessor = ctrl
            accessor.SetAttribute("style", "cursor: default; " & vbCrLf & "                                                    color: Gray; font-weight: bolder;")
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("NB : Considered all the pharmacy sale in the given" & vbCrLf &
                "                                                    period "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlSpan5() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("span")
            Me.Span5 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "Span5"
            Dim accessor As IAttributeAccessor = ctrl
            accessor.SetAttribute("class", "UserName")
            accessor.SetAttribute("style", "cursor: default; border-radius: 10px 10px 10px 10px;")
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("Minimum &amp; Maximum" & vbCrLf &
                "                                                "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtMin() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            Me.txtMin = ctrl
            ctrl.TemplateControl = Me
            Dim accessor As IAttributeAccessor = ctrl
            accessor.SetAttribute("type", "text")
            ctrl.Value = "0"
            accessor.SetAttribute("class", "serchdateclass Clear Mandatory")
            ctrl.ID = "txtMin"
            accessor.SetAttribute("style", "width: 90%; position: relative;")
            accessor.SetAttribute("placeholder", "Minimum")
            accessor.SetAttribute("title", "Minimum")
            accessor.SetAttribute("autocomplete", "off")
            accessor.SetAttribute("tabindex", "2")
            accessor.SetAttribute("onkeypress", "return NumOnly(event)")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtMax() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            Me.txtMax = ctrl
            ctrl.TemplateControl = Me
            Dim accessor As IAttributeAccessor = ctrl
            accessor.SetAttribute("type", "text")
            ctrl.Value = "0"
            accessor.SetAttribute("class", "serchdateclass Clear Mandatory")
            ctrl.ID = "txtMax"
            accessor.SetAttribute("style", "width: 90%; position: relative;")
            accessor.SetAttribute("placeholder", "Maximum")
            accessor.SetAttribute("title", "Maximum")
            accessor.SetAttribute("autocomplete", "off")
            accessor.SetAttribute("tabindex", "3")
            accessor.SetAttribute("onkeypress", "return NumOnly(event)")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlSpan8() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("span")
            Me.Span8 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "Span8"
            Dim accessor As IAttributeAccessor = ctrl
            accessor.SetAttribute("style", "cursor: default;" & vbCrLf & "                                                    color: Gray; font-weight: bolder;")
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("NB : Min. &amp; Max stock required for given days" & vbCrLf &
                "                                                    for an item "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlSpan9() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("span")
            Me.Span9 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "Span9"
            Dim accessor As IAttributeAccessor = ctrl
            accessor.SetAttribute("class", "UserName")
            accessor.SetAttribute("style", "cursor: default; border-radius: 10px 10px 10px 10px;")
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("Reorder Level"))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtRMin() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            Me.txtRMin = ctrl
            ctrl.TemplateControl = Me
            Dim accessor As IAttributeAccessor = ctrl
            accessor.SetAttribute("type", "text")
            ctrl.Value = "0"
            accessor.SetAttribute("class", "serchdateclass Clear Mandatory")
            ctrl.ID = "txtRMin"
            accessor.SetAttribute("style", "width: 90%; position: relative;")
            accessor.SetAttribute("placeholder", "Minimum")
            accessor.SetAttribute("title", "Minimum")
            accessor.SetAttribute("autocomplete", "off")
            accessor.SetAttribute("tabindex", "4")
            accessor.SetAttribute("onkeypress", "return NumOnly(event)")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtRMed() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            Me.txtRMed = ctrl
            ctrl.TemplateControl = Me
            Dim accessor As IAttributeAccessor = ctrl
            accessor.SetAttribute("type", "text")
            ctrl.Value = "0"
            accessor.SetAttribute("class", "serchdateclass Clear Mandatory")
            ctrl.ID = "txtRMed"
            accessor.SetAttribute("style", "width: 90%; position: relative;")
            accessor.SetAttribute("placeholder", "Medium")
            accessor.SetAttribute("title", "Medium")
            accessor.SetAttribute("autocomplete", "off")
            accessor.SetAttribute("tabindex", "5")
            accessor.SetAttribute("onkeypress", "return NumOnly(event)")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtRMax() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            Me.txtRMax = ctrl
            ctrl.TemplateControl = Me
            Dim accessor As IAttributeAccessor = ctrl
            accessor.SetAttribute("type", "text")
            ctrl.Value = "0"
            accessor.SetAttribute("class", "serchdateclass Clear Mandatory")
            ctrl.ID = "txtRMax"
            accessor.SetAttribute("style", "width: 90%; position: relative;")
            accessor.SetAttribute("placeholder", "Maximum")
            accessor.SetAttribute("title", "Maximum")
            accessor.SetAttribute("autocomplete", "off")
            accessor.SetAttribute("tabindex", "6")
            accessor.SetAttribute("onkeypress", "return NumOnly(event)")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlSpan13() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("span")
            Me.Span13 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "Span13"
            Dim accessor As IAttributeAccessor = ctrl
            accessor.SetAttribute("style", "cursor: default;" & vbCrLf & "                                                    color: Gray; font-weight: bolder;")
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("NB : Min.,Med. & Max re-order level qty. required" & vbCrLf &
                "                                                    for given days of an item "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkAll() As CheckBox
            Dim ctrl As New CheckBox()
            Me.chkAll = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "chkAll"
            ctrl.AutoPostBack = True
            ctrl.TabIndex = CShort(7)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlMedCategoryHeader(ByVal container As Control)
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlItemSlno() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            Dim accessor As IAttributeAccessor = ctrl
            accessor.SetAttribute("type", "hidden")
            ctrl.ID = "hidFootItemSlno"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBindingItemSlno
            Return ctrl
        End Function

        Public Sub __DataBindingItemSlno(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(Container.DataItem("MC_CODE"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlMedCatCode() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            Dim accessor As IAttributeAccessor = ctrl
            accessor.SetAttribute("type", "hidden")
            ctrl.ID = "hdnMedCatCode"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBindingMedCatCode
            Return ctrl
        End Function

        Public Sub __DataBindingMedCatCode(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(Container.DataItem("MC_CODE"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlMedCatName() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            Dim accessor As IAttributeAccessor = ctrl
            accessor.SetAttribute("type", "hidden")
            ctrl.ID = "hdnMedCatName"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBindingMedCatName
            Return ctrl
        End Function

        Public Sub __DataBindingMedCatName(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(Container.DataItem("MCC_DESC"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlMedCatLiteral() As DataBoundLiteralControl
            Dim ctrl As New DataBoundLiteralControl(3, 2)
            ctrl.TemplateControl = Me
            ctrl.SetStaticString(0, vbCrLf & "                                                                ")
            ctrl.SetStaticString(1, vbCrLf & "                                                            </td>" & vbCrLf &
                "                                                            <td class='' style=""width: 80%;"">" & vbCrLf &
                "                                                                ")
            ctrl.SetStaticString(2, vbCrLf & "                                                            </td>" & vbCrLf &
                "                                                            <td class='' style=""width: 10%;"">" & vbCrLf &
                "                                                                ")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBindMedCatLiteral
            Return ctrl
        End Function

        Public Sub __DataBindMedCatLiteral(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, Convert.ToString(Container.ItemIndex + 1, CultureInfo.CurrentCulture))
            target.SetDataBoundString(1, Convert.ToString(Container.DataItem("MCC_DESC"), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlDeleteButton() As ImageButton
            Dim ctrl As New ImageButton()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "DietListingimgDelete"
            Dim accessor As IAttributeAccessor = ctrl
            accessor.SetAttribute("title", "Clear")
            accessor.SetAttribute("Style", "padding: 2px;" & vbCrLf & "                                                                    cursor: pointer;margin-top:0px")
            ctrl.CssClass = "NewButton btnHide"
            ctrl.ImageUrl = "../Img/clear.png"
            ctrl.ToolTip = "Delete Row"
            ctrl.CommandName = "DeleteRow"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBindingDeleteButton
            Return ctrl
        End Function

        Public Sub __DataBindingDeleteButton(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As ImageButton = CType(sender, ImageButton)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.CommandArgument = Convert.ToString(Container.DataItem("MC_CODE"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControlMedCategoryItem(ByVal container As Control)
            Dim slno, medCatCode, medCatName As HtmlInputHidden
            Dim literal As DataBoundLiteralControl
            Dim deleteButton As ImageButton
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        <tr>" & vbCrLf &
                "                                                            <td style=""width: 10%;"">" & vbCrLf &
                "                                                                "))
            slno = Me.__BuildControlItemSlno()
            parser.AddParsedSubObject(slno)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                "))
            medCatCode = Me.__BuildControlMedCatCode()
            parser.AddParsedSubObject(medCatCode)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                "))
            medCatName = Me.__BuildControlMedCatName()
            parser.AddParsedSubObject(medCatName)
            literal = Me.__BuildControlMedCatLiteral()
            parser.AddParsedSubObject(literal)
            deleteButton = Me.__BuildControlDeleteButton()
            parser.AddParsedSubObject(deleteButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                            </td>" & vbCrLf &
                "                                                           " & vbCrLf &
                "                                                        </tr>" & vbCrLf &
                "                                                    "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlFooterSlno() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            Dim accessor As IAttributeAccessor = ctrl
            accessor.SetAttribute("type", "hidden")
            ctrl.ID = "hidFootItemSlno"
            ctrl.Value = ""
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlMedCatText() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            ctrl.TemplateControl = Me
            Dim accessor As IAttributeAccessor = ctrl
            accessor.SetAttribute("type", "text")
            ctrl.ID = "txt_MedCat"
            accessor.SetAttribute("class", "clsDictList  Mandatory")
            accessor.SetAttribute("autocomplete", "off")
            accessor.SetAttribute("style", "width: 95%;box-sizing:border-box;margin-top:0px")
            accessor.SetAttribute("tabindex", "8")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlFooterMedCatCode() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            Dim accessor As IAttributeAccessor = ctrl
            accessor.SetAttribute("type", "hidden")
            ctrl.ID = "hdnFooterMedCatCode"
            ctrl.Value = ""
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlAddButton() As ImageButton
            Dim ctrl As New ImageButton()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ImageUrl = "../Img/OK.png"
            Dim accessor As IAttributeAccessor = ctrl
            accessor.SetAttribute("Style", "padding: 2px;margin-top:0px")
            ctrl.CommandName = "AddRow"
            ctrl.CssClass = "NewButton"
            ctrl.ID = "StoreReqImagebtnAdd"
            ctrl.ToolTip = "Add Item"
            ctrl.TabIndex = CShort(9)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlMedCategoryFooter(ByVal container As Control)
            Dim slno As HtmlInputHidden
            Dim medCatText As HtmlInputText
            Dim medCatCode As HtmlInputHidden
            Dim addButton As ImageButton
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        <tr class=""btnHide"">" & vbCrLf &
                "                                                            <td style=""width: 10%;"">" & vbCrLf &
                "                                                                "))
            slno = Me.__BuildControlFooterSlno()
            parser.AddParsedSubObject(slno)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                            </td>" & vbCrLf &
                "                                                            <td style="" width: 80%;"">" & vbCrLf &
                "                                                                "))
            medCatText = Me.__BuildControlMedCatText()
            parser.AddParsedSubObject(medCatText)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                "))
            medCatCode = Me.__BuildControlFooterMedCatCode()
            parser.AddParsedSubObject(medCatCode)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                            </td>" & vbCrLf &
                "                                                            <td class='' style=""width: 10%;"">" & vbCrLf &
                "                                                                "))
            addButton = Me.__BuildControlAddButton()
            parser.AddParsedSubObject(addButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                            </td>" & vbCrLf &
                "                                                        </tr>" & vbCrLf &
                "                                                    "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlRptrMedCategory() As Repeater
            Dim ctrl As New Repeater()
            Me.RptrMedCategory = ctrl
            ctrl.TemplateControl = Me
            ctrl.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlMedCategoryHeader))
            ctrl.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlMedCategoryItem))
            ctrl.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlMedCategoryFooter))
            ctrl.ID = "RptrMedCategory"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlspHead() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("span")
            Me.spHead = ctrl
            ctrl.ID = "spHead"
            Dim accessor As IAttributeAccessor = ctrl
            accessor.SetAttribute("style", "cursor: default; margin-left: 10px; padding-right: 25px;" & vbCrLf &
                "                                        color: Black; font-weight: bolder;")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlspMaxMin() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("span")
            Me.spMaxMin = ctrl
            ctrl.ID = "spMaxMin"
            Dim accessor As IAttributeAccessor = ctrl
            accessor.SetAttribute("style", "color: Gray;")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlSpan14() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("span")
            Me.Span14 = ctrl
            ctrl.ID = "Span14"
            Dim accessor As IAttributeAccessor = ctrl
            accessor.SetAttribute("class", "UserName")
            accessor.SetAttribute("style", "cursor: default; margin-left: 10px;" & vbCrLf &
                "                                        padding-right: 36px; border-radius: 10px 10px 10px 10px;")
            Dim maxMin As HtmlGenericControl
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("Stock Needed : "))
            maxMin = Me.__BuildControlspMaxMin()
            parser.AddParsedSubObject(maxMin)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlspRMaxMin() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("span")
            Me.spRMaxMin = ctrl
            ctrl.ID = "spRMaxMin"
            Dim accessor As IAttributeAccessor = ctrl
            accessor.SetAttribute("style", "color: Gray;")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlSpan15() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("span")
            Me.Span15 = ctrl
            ctrl.ID = "Span15"
            Dim accessor As IAttributeAccessor = ctrl
            accessor.SetAttribute("class", "UserName")
            accessor.SetAttribute("style", "cursor: default; margin-left: 10px;" & vbCrLf &
                "                                        padding-right: 36px; border-radius: 10px 10px 10px 10px;")
            Dim reorderMaxMin As HtmlGenericControl
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("Reorder Level :"))
            reorderMaxMin = Me.__BuildControlspRMaxMin()
            parser.AddParsedSubObject(reorderMaxMin)
            parser.AddParsedSubObject(New LiteralControl(" "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlDivMainCont() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("div")
            Me.DivMainCont = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "DivMainCont"
            Dim head, stockSpan, reorderSpan As HtmlGenericControl
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        <table>" & vbCrLf &
                "                            <tr>" & vbCrLf &
                "                                <td>" & vbCrLf &
                "                                    "))
            head = Me.__BuildControlspHead()
            parser.AddParsedSubObject(head)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf &
                "                                <td>" & vbCrLf &
                "                                    "))
            stockSpan = Me.__BuildControlSpan14()
            parser.AddParsedSubObject(stockSpan)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf &
                "                                <td>" & vbCrLf &
                "                                    "))
            reorderSpan = Me.__BuildControlSpan15()
            parser.AddParsedSubObject(reorderSpan)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf &
                "                            </tr>" & vbCrLf &
                "                        </table>" & vbCrLf &
                "                "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlReorderHeader(ByVal container As Control)
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            <table id=""tblIssue"" cellspacing=""0"" rules=""all"" class=""gridtable"" style=""position: relative;" & vbCrLf &
                "                                margin-top: 2%; padding: 0px; width: 100%;"">" & vbCrLf &
                "                                <tbody>" & vbCrLf &
                "                        "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlReorderItemLiteral() As DataBoundLiteralControl
            Dim ctrl As New DataBoundLiteralControl(6, 5)
            ctrl.TemplateControl = Me
            ctrl.SetStaticString(0, vbCrLf & "                            <tr>" & vbCrLf &
                "                                <td class='' style=""text-align:center"">" & vbCrLf &
                "                                    ")
            ctrl.SetStaticString(1, vbCrLf & "                                </td>" & vbCrLf &
                "                                <td class='' style=""width:10%"" title=' ")
            ctrl.SetStaticString(2, "'>" & vbCrLf & "                                 <span class=""spnPatientName"">  ")
            ctrl.SetStaticString(3, " </span>" & vbCrLf &
                "                                </td>" & vbCrLf &
                "                                <td class='' style=""width:20%"" title='")
            ctrl.SetStaticString(4, "'>" & vbCrLf & "                                    <span class=""spnPatientName"">  ")
            ctrl.SetStaticString(5, "</span>" & vbCrLf & "                                    ")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBindReorderItemLiteral
            Return ctrl
        End Function

        Public Sub __DataBindReorderItemLiteral(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, Convert.ToString(Container.ItemIndex + 1, CultureInfo.CurrentCulture))
            target.SetDataBoundString(1, Convert.ToString(Container.DataItem("MCC_DESC"), CultureInfo.CurrentCulture))
            target.SetDataBoundString(2, Convert.ToString(Container.DataItem("MCC_DESC"), CultureInfo.CurrentCulture))
            target.SetDataBoundString(3, Convert.ToString(Container.DataItem("ITC_DESC"), CultureInfo.CurrentCulture))
            target.SetDataBoundString(4, Convert.ToString(Container.DataItem("ITC_DESC"), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlItCode() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            Dim accessor As IAttributeAccessor = ctrl
            accessor.SetAttribute("type", "hidden")
            ctrl.ID = "hdnItCode"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBindingItCode
            Return ctrl
        End Function

        Public Sub __DataBindingItCode(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(Container.DataItem("IT_CODE"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlSalesLiteral() As DataBoundLiteralControl
            Dim ctrl As New DataBoundLiteralControl(2, 1)
            ctrl.TemplateControl = Me
            ctrl.SetStaticString(0, vbCrLf & "                                </td>" & vbCrLf &
                "                                <td class='' style="""">" & vbCrLf &
                "                                    ")
            ctrl.SetStaticString(1, vbCrLf & "                                </td>" & vbCrLf &
                "                                <td class='' style=""text-align:right"">" & vbCrLf &
                "                                    ")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBindSalesLiteral
            Return ctrl
        End Function

        Public Sub __DataBindSalesLiteral(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, Convert.ToString(Container.DataItem("SALES"), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlItemMin() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            ctrl.TemplateControl = Me
            Dim accessor As IAttributeAccessor = ctrl
            accessor.SetAttribute("type", "text")
            ctrl.ID = "txtMin"
            accessor.SetAttribute("autofocus", "")
            accessor.SetAttribute("style", "width: 93%; text-align: right;box-sizing:border-box")
            accessor.SetAttribute("tabindex", "1")
            accessor.SetAttribute("onblur", "Validate(this);")
            accessor.SetAttribute("onkeypress", "return numDotOnly(event)")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBindingItemMin
            Return ctrl
        End Function

        Public Sub __DataBindingItemMin(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputText = CType(sender, HtmlInputText)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(Container.DataItem("MINSTOCK"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlItemMinHidden() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            Dim accessor As IAttributeAccessor = ctrl
            accessor.SetAttribute("type", "hidden")
            ctrl.ID = "hdnMin"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBindingItemMinHidden
            Return ctrl
        End Function

        Public Sub __DataBindingItemMinHidden(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(Container.DataItem("MINSTOCK"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlItemMax() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            ctrl.TemplateControl = Me
            Dim accessor As IAttributeAccessor = ctrl
            accessor.SetAttribute("type", "text")
            ctrl.ID = "txtMax"
            accessor.SetAttribute("style", "width: 93%; text-align: right;box-sizing:border-box")
            accessor.SetAttribute("tabindex", "2")
            accessor.SetAttribute("onblur", "Validate(this);")
            accessor.SetAttribute("onkeypress", "return numDotOnly(event)")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBindingItemMax
            Return ctrl
        End Function

        Public Sub __DataBindingItemMax(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputText = CType(sender, HtmlInputText)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(Container.DataItem("MAXSTOCK"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlItemMaxHidden() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            Dim accessor As IAttributeAccessor = ctrl
            accessor.SetAttribute("type", "hidden")
            ctrl.ID = "hdnMax"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBindingItemMaxHidden
            Return ctrl
        End Function

        Public Sub __DataBindingItemMaxHidden(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(Container.DataItem("MAXSTOCK"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlItemRMin() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            ctrl.TemplateControl = Me
            Dim accessor As IAttributeAccessor = ctrl
            accessor.SetAttribute("type", "text")
            ctrl.ID = "txtRMin"
            accessor.SetAttribute("style", "width: 93%; text-align: right;box-sizing:border-box")
            accessor.SetAttribute("tabindex", "3")
            accessor.SetAttribute("onblur", "Validate(this);")
            accessor.SetAttribute("onkeypress", "return numDotOnly(event)")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBindingItemRMin
            Return ctrl
        End Function

        Public Sub __DataBindingItemRMin(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputText = CType(sender, HtmlInputText)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(Container.DataItem("MINROL"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlItemRMinHidden() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            Dim accessor As IAttributeAccessor = ctrl
            accessor.SetAttribute("type", "hidden")
            ctrl.ID = "hdnRMin"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBindingItemRMinHidden
            Return ctrl
        End Function

        Public Sub __DataBindingItemRMinHidden(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(Container.DataItem("MINROL"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlItemRMed() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            ctrl.TemplateControl = Me
            Dim accessor As IAttributeAccessor = ctrl
            accessor.SetAttribute("type", "text")
            ctrl.ID = "txtRMed"
            accessor.SetAttribute("style", "width: 93%; text-align: right;box-sizing:border-box")
            accessor.SetAttribute("tabindex", "4")
            accessor.SetAttribute("onblur", "Validate(this);")
            accessor.SetAttribute("onkeypress", "return numDotOnly(event)")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBindingItemRMed
            Return ctrl
        End Function

        Public Sub __DataBindingItemRMed(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputText = CType(sender, HtmlInputText)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(Container.DataItem("MEDROL"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlItemRMedHidden() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            Dim accessor As IAttributeAccessor = ctrl
            accessor.SetAttribute("type", "hidden")
            ctrl.ID = "hdnRMed"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBindingItemRMedHidden
            Return ctrl
        End Function

        Public Sub __DataBindingItemRMedHidden(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(Container.DataItem("MEDROL"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlItemRMax() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            ctrl.TemplateControl = Me
            Dim accessor As IAttributeAccessor = ctrl
            accessor.SetAttribute("type", "text")
            ctrl.ID = "txtRMax"
            accessor.SetAttribute("style", "width: 93%; text-align: right;box-sizing:border-box")
            accessor.SetAttribute("tabindex", "5")
            accessor.SetAttribute("onblur", "Validate(this);")
            accessor.SetAttribute("onkeypress", "return numDotOnly(event)")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBindingItemRMax
            Return ctrl
        End Function

        Public Sub __DataBindingItemRMax(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputText = CType(sender, HtmlInputText)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(Container.DataItem("MAXROL"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlItemRMaxHidden() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            Dim accessor As IAttributeAccessor = ctrl
            accessor.SetAttribute("type", "hidden")
            ctrl.ID = "hdnRMax"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBindingItemRMaxHidden
            Return ctrl
        End Function

        Public Sub __DataBindingItemRMaxHidden(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(Container.DataItem("MAXROL"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControlReorderItem(ByVal container As Control)
            Dim itemLiteral As DataBoundLiteralControl = Me.__BuildControlReorderItemLiteral()
            Dim reorderMedText As HtmlInputText
            Dim reorderMedHidden As HtmlInputHidden
            Dim reorderMaxText As HtmlInputText
            Dim reorderMaxHidden, itemCode As HtmlInputHidden
            Dim salesLiteral As DataBoundLiteralControl
            Dim minText As HtmlInputText
            Dim minHidden As HtmlInputHidden
            Dim maxText As HtmlInputText
            Dim maxHidden As HtmlInputHidden
            Dim reorderMinText As HtmlInputText
            Dim reorderMinHidden As HtmlInputHidden
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(itemLiteral)
            itemCode = Me.__BuildControlItCode()
            parser.AddParsedSubObject(itemCode)
            salesLiteral = Me.__BuildControlSalesLiteral()
            parser.AddParsedSubObject(salesLiteral)
            minText = Me.__BuildControlItemMin()
            parser.AddParsedSubObject(minText)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            minHidden = Me.__BuildControlItemMinHidden()
            parser.AddParsedSubObject(minHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf &
                "                                <td class='' style=""text-align:right"">" & vbCrLf &
                "                                    "))
            maxText = Me.__BuildControlItemMax()
            parser.AddParsedSubObject(maxText)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            maxHidden = Me.__BuildControlItemMaxHidden()
            parser.AddParsedSubObject(maxHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf &
                "                                <td class='' style=""text-align:right"">" & vbCrLf &
                "                                    "))
            reorderMinText = Me.__BuildControlItemRMin()
            parser.AddParsedSubObject(reorderMinText)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            reorderMinHidden = Me.__BuildControlItemRMinHidden()
            parser.AddParsedSubObject(reorderMinHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf &
                "                                <td class='' style=""text-align:right"">" & vbCrLf &
                "                                    "))
            reorderMedText = Me.__BuildControlItemRMed()
            parser.AddParsedSubObject(reorderMedText)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            reorderMedHidden = Me.__BuildControlItemRMedHidden()
            parser.AddParsedSubObject(reorderMedHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf &
                "                                <td class='' style=""text-align:right"">" & vbCrLf &
                "                                    "))
            reorderMaxText = Me.__BuildControlItemRMax()
            parser.AddParsedSubObject(reorderMaxText)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            reorderMaxHidden = Me.__BuildControlItemRMaxHidden()
            parser.AddParsedSubObject(reorderMaxHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf &
                "                            </tr>" & vbCrLf &
                "                        "))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControlReorderFooter(ByVal container As Control)
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </tbody> </table>" & vbCrLf &
                "                        "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlRptrReorderSettings() As Repeater
            Dim ctrl As New Repeater()
            Me.RptrReorderSettings = ctrl
            ctrl.TemplateControl = Me
            ctrl.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlReorderHeader))
            ctrl.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlReorderItem))
            ctrl.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlReorderFooter))
            ctrl.ID = "RptrReorderSettings"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlBackButton() As HtmlInputButton
            Dim ctrl As New HtmlInputButton()
            Me.BackButton = ctrl
            ctrl.TemplateControl = Me
            ctrl.Name = "BackButton"
            Dim accessor As IAttributeAccessor = ctrl
            accessor.SetAttribute("type", "button")
            accessor.SetAttribute("class", "NewButton")
            ctrl.ID = "BackButton"
            ctrl.Value = "Back"
            accessor.SetAttribute("style", " height: 30px;min-width: 100px;")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlBtnSetRLevel() As HtmlInputButton
            Dim ctrl As New HtmlInputButton()
            Me.BtnSetRLevel = ctrl
            ctrl.TemplateControl = Me
            Dim accessor As IAttributeAccessor = ctrl
            accessor.SetAttribute("type", "button")
            accessor.SetAttribute("class", "NewButton")
            ctrl.ID = "BtnSetRLevel"
            ctrl.Value = "Set Reorder Level as 0"
            accessor.SetAttribute("tabindex", "10")
            accessor.SetAttribute("style", "height: 30px;min-width: 100px;")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhidConfirm() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            Me.hidConfirm = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "hidConfirm"
            Dim accessor As IAttributeAccessor = ctrl
            accessor.SetAttribute("type", "hidden")
            accessor.SetAttribute("style", "width:50px")
            accessor.SetAttribute("class", "textbox")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnLoad() As HtmlInputButton
            Dim ctrl As New HtmlInputButton()
            Me.btnLoad = ctrl
            ctrl.TemplateControl = Me
            Dim accessor As IAttributeAccessor = ctrl
            accessor.SetAttribute("type", "button")
            accessor.SetAttribute("class", "NewButton")
            ctrl.ID = "btnLoad"
            ctrl.Value = "Process"
            accessor.SetAttribute("tabindex", "10")
            accessor.SetAttribute("style", "height: 30px;min-width: 100px;")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlSaveButton() As Button
            Dim ctrl As New Button()
            Me.SaveButton = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "SaveButton"
            ctrl.Text = "Save"
            Dim accessor As IAttributeAccessor = ctrl
            accessor.SetAttribute("class", "NewButton")
            accessor.SetAttribute("Style", vbCrLf & "                        height: 30px;min-width: 100px; display: none;")
            ctrl.TabIndex = CShort(11)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnSave() As Button
            Dim ctrl As New Button()
            Me.btnSave = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnSave"
            ctrl.Text = "Save [Alt+S]"
            Dim accessor As IAttributeAccessor = ctrl
            accessor.SetAttribute("class", "NewButton")
            accessor.SetAttribute("Style", "height: 30px;min-width: 100px;")
            ctrl.TabIndex = CShort(12)
            ctrl.AccessKey = "s"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlCancelButton() As HtmlInputButton
            Dim ctrl As New HtmlInputButton()
            Me.CancelButton = ctrl
            ctrl.TemplateControl = Me
            ctrl.Name = "CancelButton"
            Dim accessor As IAttributeAccessor = ctrl
            accessor.SetAttribute("type", "button")
            accessor.SetAttribute("class", "NewButton")
            ctrl.ID = "CancelButton"
            ctrl.Value = "Cancel [Alt+C]"
            accessor.SetAttribute("style", "height: 30px;min-width: 100px;")
            accessor.SetAttribute("accesskey", "c")
            accessor.SetAttribute("tabindex", "13")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlMsgButton() As Button
            Dim ctrl As New Button()
            Me.MsgButton = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "MsgButton"
            ctrl.Text = ""
            Dim accessor As IAttributeAccessor = ctrl
            accessor.SetAttribute("class", "NewButton")
            accessor.SetAttribute("Style", "height: 30px;min-width: 100px; display: none")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnProCount() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            Me.hdnProCount = ctrl
            ctrl.TemplateControl = Me
            Dim accessor As IAttributeAccessor = ctrl
            accessor.SetAttribute("type", "hidden")
            ctrl.ID = "hdnProCount"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlUpdatePanelContent(ByVal container As Control)
            Dim pageState, reqFrom, pharCode, storeCode, storeRemarks, actionState As HtmlInputHidden
            Dim periodSpan As HtmlGenericControl
            Dim fromDate, toDate As HtmlInputText
            Dim periodNote, minMaxSpan As HtmlGenericControl
            Dim edtDbSerialNo As HtmlInputHidden
            Dim minText, maxText As HtmlInputText
            Dim stockNote, reorderSpan As HtmlGenericControl
            Dim reorderMin, reorderMed, reorderMax As HtmlInputText
            Dim reorderNote As HtmlGenericControl
            Dim allCheck As CheckBox
            Dim medCategory As Repeater
            Dim requsetFrom As HtmlInputHidden
            Dim mainCont As HtmlGenericControl
            Dim reorderSettings As Repeater
            Dim back, setLevel As HtmlInputButton
            Dim confirm As HtmlInputHidden
            Dim load As HtmlInputButton
            Dim hiddenSave, save As Button
            Dim cancel As HtmlInputButton
            Dim msg As Button
            Dim outletCode, proCount, reqDocId, reqType, reqtBy, priority, reqTo As HtmlInputHidden
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            pageState = Me.__BuildControlhdnPageState()
            parser.AddParsedSubObject(pageState)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            edtDbSerialNo = Me.__BuildControlhdnEdtDbSerialNo()
            parser.AddParsedSubObject(edtDbSerialNo)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            requsetFrom = Me.__BuildControlhdnRequsetFrom()
            parser.AddParsedSubObject(requsetFrom)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            outletCode = Me.__BuildControlhdnOutletCode()
            parser.AddParsedSubObject(outletCode)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            reqDocId = Me.__BuildControlhdnReqDocId()
            parser.AddParsedSubObject(reqDocId)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            reqType = Me.__BuildControlhdnReqType()
            parser.AddParsedSubObject(reqType)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            reqtBy = Me.__BuildControlhdnReqtBy()
            parser.AddParsedSubObject(reqtBy)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            priority = Me.__BuildControlhdnPriority()
            parser.AddParsedSubObject(priority)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            reqTo = Me.__BuildControlhdnReqTo()
            parser.AddParsedSubObject(reqTo)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            reqFrom = Me.__BuildControlhdnReqFrom()
            parser.AddParsedSubObject(reqFrom)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            pharCode = Me.__BuildControlhdnPharCode()
            parser.AddParsedSubObject(pharCode)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            storeCode = Me.__BuildControlhdnStoreCode()
            parser.AddParsedSubObject(storeCode)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            storeRemarks = Me.__BuildControlhdnStoreRemarks()
            parser.AddParsedSubObject(storeRemarks)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            actionState = Me.__BuildControlhdnActionState()
            parser.AddParsedSubObject(actionState)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <br />" & vbCrLf &
                "                    <div style=""height: auto; width: 100%; position: relative; margin-top: 42px; float: left;" & vbCrLf &
                "                background-color: #d2e4fc; height: 40px"">" & vbCrLf &
                "                <div class=""DLC"">" & vbCrLf &
                "                    "))
            periodSpan = Me.__BuildControlSpan3()
            parser.AddParsedSubObject(periodSpan)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf &
                "                  " & vbCrLf &
                "                    </tr>" & vbCrLf &
                "                    <tr>" & vbCrLf &
                "                    <td>" & vbCrLf &
                "                    From" & vbCrLf &
                "                    </td>" & vbCrLf &
                "                    <td>" & vbCrLf &
                "                        "))
            fromDate = Me.__BuildControltxtFromDate()
            parser.AddParsedSubObject(fromDate)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf &
                "                    <td>" & vbCrLf &
                "                    To" & vbCrLf &
                "                    </td>" & vbCrLf &
                "                    <td>" & vbCrLf &
                "                    "))
            toDate = Me.__BuildControltxtToDate()
            parser.AddParsedSubObject(toDate)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf &
                "                    " & vbCrLf &
                "                    </tr>" & vbCrLf &
                "                    <tr>" & vbCrLf &
                "                    <td colspan=""3"">" & vbCrLf &
                "                    "))
            periodNote = Me.__BuildControlSpan4()
            parser.AddParsedSubObject(periodNote)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf &
                "                    </tr>" & vbCrLf &
                "                    <tr>" & vbCrLf &
                "                    <td>" & vbCrLf &
                "                    "))
            minMaxSpan = Me.__BuildControlSpan5()
            parser.AddParsedSubObject(minMaxSpan)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf &
                "                    </tr>" & vbCrLf &
                "                    <tr>" & vbCrLf &
                "                   " & vbCrLf &
                "                    <td>" & vbCrLf &
                "                    Minimum " & vbCrLf &
                "                    </td>" & vbCrLf &
                "                    <td>" & vbCrLf &
                "                     "))
            minText = Me.__BuildControltxtMin()
            parser.AddParsedSubObject(minText)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf &
                "                    <td>Maximum</td>" & vbCrLf &
                "                    <td>" & vbCrLf &
                "                      "))
            maxText = Me.__BuildControltxtMax()
            parser.AddParsedSubObject(maxText)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    </td>" & vbCrLf &
                "                    </tr>" & vbCrLf &
                "                    <tr>" & vbCrLf &
                "                    <td colspan=""3"">" & vbCrLf &
                "                    "))
            stockNote = Me.__BuildControlSpan8()
            parser.AddParsedSubObject(stockNote)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf &
                "                    </tr>" & vbCrLf &
                "                    <tr>" & vbCrLf &
                "                    <td>" & vbCrLf &
                "                    "))
            reorderSpan = Me.__BuildControlSpan9()
            parser.AddParsedSubObject(reorderSpan)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf &
                "                    <td>" & vbCrLf &
                "                       "))
            reorderMin = Me.__BuildControltxtRMin()
            parser.AddParsedSubObject(reorderMin)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf &
                "                    <td>" & vbCrLf &
                "                        "))
            reorderMed = Me.__BuildControltxtRMed()
            parser.AddParsedSubObject(reorderMed)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf &
                "                    <td>" & vbCrLf &
                "                        "))
            reorderMax = Me.__BuildControltxtRMax()
            parser.AddParsedSubObject(reorderMax)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf &
                "                                                    <tr>" & vbCrLf &
                "                                                    </tr>" & vbCrLf &
                "                                                    <td  colspan=""2"">" & vbCrLf &
                "                                                    "))
            reorderNote = Me.__BuildControlSpan13()
            parser.AddParsedSubObject(reorderNote)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf &
                "                    <td style=""width: 5%;"">" & vbCrLf &
                "                    "))
            allCheck = Me.__BuildControlchkAll()
            parser.AddParsedSubObject(allCheck)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                     </td>" & vbCrLf &
                "                    </tr>" & vbCrLf &
                "                    "))
            medCategory = Me.__BuildControlRptrMedCategory()
            parser.AddParsedSubObject(medCategory)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </table>" & vbCrLf &
                "                </div>" & vbCrLf &
                "                "))
            mainCont = Me.__BuildControlDivMainCont()
            parser.AddParsedSubObject(mainCont)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
            reorderSettings = Me.__BuildControlRptrReorderSettings()
            parser.AddParsedSubObject(reorderSettings)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                <div style=""height: auto; width: 100%; position: relative; margin-top: 2%; float: left;"">" & vbCrLf &
                "                    <br />" & vbCrLf &
                "                    <div class=""DCC DCCB"" style=""width: 100%;"">" & vbCrLf &
                "                    "))
            back = Me.__BuildControlBackButton()
            parser.AddParsedSubObject(back)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            setLevel = Me.__BuildControlBtnSetRLevel()
            parser.AddParsedSubObject(setLevel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                      "))
            confirm = Me.__BuildControlhidConfirm()
            parser.AddParsedSubObject(confirm)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            load = Me.__BuildControlbtnLoad()
            parser.AddParsedSubObject(load)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            hiddenSave = Me.__BuildControlSaveButton()
            parser.AddParsedSubObject(hiddenSave)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            save = Me.__BuildControlbtnSave()
            parser.AddParsedSubObject(save)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            cancel = Me.__BuildControlCancelButton()
            parser.AddParsedSubObject(cancel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <input name=""CloseButton"" type=""button"" class=""NewButton"" id=""CloseButton"" value=""Close [Alt+O]""" & vbCrLf &
                "                        style=""height: 30px;min-width: 100px;""  accesskey=""o""  tabindex=""14""/>" & vbCrLf &
                "                    "))
            msg = Me.__BuildControlMsgButton()
            parser.AddParsedSubObject(msg)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            proCount = Me.__BuildControlhdnProCount()
            parser.AddParsedSubObject(proCount)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf &
                "                    </tr>" & vbCrLf &
                "                    </table>" & vbCrLf &
                "                </div>" & vbCrLf &
                "        "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlSaveTrigger() As AsyncPostBackTrigger
            Dim trigger As New AsyncPostBackTrigger()
            trigger.ControlID = "SaveButton"
            trigger.EventName = "Click"
            Return trigger
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlUpdatePanelTriggers(ByVal triggers As UpdatePanelTriggerCollection)
            Dim saveTrigger As AsyncPostBackTrigger = Me.__BuildControlSaveTrigger()
            triggers.Add(saveTrigger)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlUpdatePanel1() As UpdatePanel
            Dim ctrl As New UpdatePanel()
            Me.UpdatePanel1 = ctrl
            ctrl.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlUpdatePanelContent))
            ctrl.ID = "UpdatePanel1"
            Me.__BuildControlUpdatePanelTriggers(ctrl.Triggers)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlStoreRequisition() As HtmlForm
            Dim ctrl As New HtmlForm()
            Me.StoreRequisition = ctrl
            ctrl.ID = "StoreRequisition"
            Dim scriptManager As ScriptManager
            Dim loadMessage As UpdateProgress
            Dim panel As UpdatePanel
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            scriptManager = Me.__BuildControlScriptManager1()
            parser.AddParsedSubObject(scriptManager)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
            loadMessage = Me.__BuildControldivLoadMessage()
            parser.AddParsedSubObject(loadMessage)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            panel = Me.__BuildControlUpdatePanel1()
            parser.AddParsedSubObject(panel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal page As indent_reorderlevelsettings_aspx)
            page.EnableEventValidation = False
            Me.InitializeCulture()
            Dim head As HtmlHead
            Dim form As HtmlForm
            Dim parser As IParserAccessor = page
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf &
                "<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.0 Transitional//EN"" ""http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd"">" & vbCrLf &
                "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbCrLf))
            head = Me.__BuildControlHead()
            parser.AddParsedSubObject(head)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<body>" & vbCrLf & "    "))
            form = Me.__BuildControlStoreRequisition()
            parser.AddParsedSubObject(form)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.__BuildControlTree(Me)
            Me.AddWrappedFileDependencies(__fileDependencies)
        End Sub

        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return -1672899943
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As HttpContext)
            MyBase.ProcessRequest(context)
        End Sub

    End Class

End Namespace
