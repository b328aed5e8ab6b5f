Option Strict Off
Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope()> _
Public Class doctorincentive_doctorincentiveupdation_aspx
    Inherits Global.DoctorIncentive_DoctorIncentiveUpdation

    Private Shared __initialized As Boolean
    Private Shared __stringResource As Object
    Private Shared __fileDependencies As Object

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        Me.AppRelativeVirtualPath = "~/DoctorIncentive/DoctorIncentiveUpdation.aspx"
        If Not __initialized Then
            __stringResource = Me.ReadStringResource()
            Dim dependencies As String() = New String(1) {}
            dependencies(0) = "~/DoctorIncentive/DoctorIncentiveUpdation.aspx"
            dependencies(1) = "~/DoctorIncentive/DoctorIncentiveUpdation.aspx.vb"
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

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control2() As HtmlTitle
        Dim title As New HtmlTitle()
        Dim parser As IParserAccessor = title
        parser.AddParsedSubObject(New LiteralControl("Reorder Level Settings"))
        Return title
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control3() As HtmlLink
        Dim link As New HtmlLink()
        link.Href = "../css/EMRPatientRecord.css"
        CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
        Return link
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control4() As HtmlLink
        Dim link As New HtmlLink()
        link.Href = "../css/NSStyle.css"
        CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
        Return link
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control5() As HtmlLink
        Dim link As New HtmlLink()
        link.Href = "../css/EMRStyle.css"
        CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
        Return link
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control6() As HtmlLink
        Dim link As New HtmlLink()
        link.Href = "../jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css"
        CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
        Return link
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control7() As HtmlLink
        Dim link As New HtmlLink()
        link.Href = "../CSS/jquery-DT-pagination.css"
        CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
        Return link
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlHead1() As HtmlHead
        Dim head As New HtmlHead("head")
        Me.Head1 = head
        head.ID = "Head1"
        Dim parser As IParserAccessor = head
        parser.AddParsedSubObject(Me.__BuildControl__control2())
        parser.AddParsedSubObject(Me.__BuildControl__control3())
        parser.AddParsedSubObject(Me.__BuildControl__control4())
        parser.AddParsedSubObject(Me.__BuildControl__control5())
        parser.AddParsedSubObject(Me.__BuildControl__control6())
        parser.AddParsedSubObject(Me.__BuildControl__control7())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(0, 524, True))
        Return head
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlScriptManager1() As ScriptManager
        Dim manager As New ScriptManager()
        Me.ScriptManager1 = manager
        manager.ID = "ScriptManager1"
        Return manager
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control8(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            <div class=""divLoadStatus"">" & vbCrLf & "                Processing.. Please Wait...</div>" & vbCrLf & "        "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControldivLoadMessage() As UpdateProgress
        Dim progress As New UpdateProgress()
        Me.divLoadMessage = progress
        progress.ProgressTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control8))
        progress.ID = "divLoadMessage"
        Return progress
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlhidUpdationdate() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        Me.hidUpdationdate = hidden
        hidden.TemplateControl = Me
        CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hidUpdationdate"
        Return hidden
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlSpan3() As HtmlGenericControl
        Dim span As New HtmlGenericControl("span")
        Me.Span3 = span
        span.TemplateControl = Me
        span.ID = "Span3"
        CType(span, IAttributeAccessor).SetAttribute("class", "UserName")
        CType(span, IAttributeAccessor).SetAttribute("style", "cursor: default; border-radius: 10px 10px 10px 10px;")
        Dim parser As IParserAccessor = span
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        Transaction Period"))
        Return span
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControltxtFromDate() As HtmlInputText
        Dim text As New HtmlInputText()
        Me.txtFromDate = text
        text.TemplateControl = Me
        CType(text, IAttributeAccessor).SetAttribute("type", "text")
        CType(text, IAttributeAccessor).SetAttribute("class", "serchdateclass Clear Mandatory")
        text.ID = "txtFromDate"
        CType(text, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(text, IAttributeAccessor).SetAttribute("style", "width: 90%; position: relative;")
        CType(text, IAttributeAccessor).SetAttribute("placeholder", "From Date")
        CType(text, IAttributeAccessor).SetAttribute("title", "From Date")
        CType(text, IAttributeAccessor).SetAttribute("tabindex", "0")
        Return text
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControltxtToDate() As HtmlInputText
        Dim text As New HtmlInputText()
        Me.txtToDate = text
        text.TemplateControl = Me
        CType(text, IAttributeAccessor).SetAttribute("type", "text")
        CType(text, IAttributeAccessor).SetAttribute("class", "serchdateclass Clear Mandatory")
        text.ID = "txtToDate"
        CType(text, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(text, IAttributeAccessor).SetAttribute("tabindex", "1")
        CType(text, IAttributeAccessor).SetAttribute("style", "width: 90%; position: relative;")
        CType(text, IAttributeAccessor).SetAttribute("placeholder", "To Date")
        CType(text, IAttributeAccessor).SetAttribute("title", "To Date")
        Return text
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlchkAll() As CheckBox
        Dim check As New CheckBox()
        Me.chkAll = check
        check.TemplateControl = Me
        check.ApplyStyleSheetSkin(Me)
        check.ID = "chkAll"
        check.AutoPostBack = True
        check.TabIndex = 7
        Return check
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlchkRad() As CheckBox
        Dim check As New CheckBox()
        Me.chkRad = check
        check.TemplateControl = Me
        check.ApplyStyleSheetSkin(Me)
        check.ID = "chkRad"
        check.AutoPostBack = True
        check.TabIndex = 8
        Return check
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control10(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(524, 1274, True))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control12() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        hidden.TemplateControl = Me
        CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hidDocode"
        AddHandler hidden.DataBinding, AddressOf Me.__DataBinding__control12
        Return hidden
    End Function

    Public Sub __DataBinding__control12(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim item As RepeaterItem
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        item = CType(target.BindingContainer, RepeaterItem)
        target.Value = System.Convert.ToString(item.DataItem("Do_Code"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control13() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        hidden.TemplateControl = Me
        CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hidDocname"
        AddHandler hidden.DataBinding, AddressOf Me.__DataBinding__control13
        Return hidden
    End Function

    Public Sub __DataBinding__control13(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim item As RepeaterItem
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        item = CType(target.BindingContainer, RepeaterItem)
        target.Value = System.Convert.ToString(item.DataItem("Doc_Name"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control14() As DataBoundLiteralControl
        Dim literal As New DataBoundLiteralControl(3, 2)
        literal.TemplateControl = Me
        literal.SetStaticString(0, vbCrLf & "                                                        ")
        literal.SetStaticString(1, vbCrLf & "                                                    </td>" & vbCrLf & "                                                    <td class='' style=""width: 80%;"">" & vbCrLf & "                                                        ")
        literal.SetStaticString(2, vbCrLf & "                                                    </td>" & vbCrLf & "                                                    <td class='' style=""width: 10%;"">" & vbCrLf & "                                                        ")
        AddHandler literal.DataBinding, AddressOf Me.__DataBind__control14
        Return literal
    End Function

    Public Sub __DataBind__control14(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim item As RepeaterItem
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        item = CType(target.BindingContainer, RepeaterItem)
        target.SetDataBoundString(0, System.Convert.ToString(item.ItemIndex + 1, System.Globalization.CultureInfo.CurrentCulture))
        target.SetDataBoundString(1, System.Convert.ToString(item.DataItem("Doc_Name"), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control15() As ImageButton
        Dim button As New ImageButton()
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "imgDelete"
        CType(button, IAttributeAccessor).SetAttribute("title", "Clear")
        CType(button, IAttributeAccessor).SetAttribute("Style", "padding: 2px;" & vbCrLf & "                                                            cursor: pointer; margin-top: 0px")
        button.CssClass = "NewButton btnHide"
        button.ImageUrl = "../Img/clear.png"
        button.ToolTip = "Delete Row"
        button.CommandName = "DeleteRow"
        AddHandler button.DataBinding, AddressOf Me.__DataBinding__control15
        Return button
    End Function

    Public Sub __DataBinding__control15(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim item As RepeaterItem
        Dim target As ImageButton = CType(sender, ImageButton)
        item = CType(target.BindingContainer, RepeaterItem)
        target.CommandArgument = System.Convert.ToString(item.DataItem("Do_Code"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control11(ByVal __ctrl As Control)
        Dim codeHidden As HtmlInputHidden
        Dim nameHidden As HtmlInputHidden
        Dim literal As DataBoundLiteralControl
        Dim deleteButton As ImageButton
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                <tr>" & vbCrLf & "                                                    <td class='' style=""text-align: left; width: 10%; text-align: center"">" & vbCrLf & "                                                        "))
        codeHidden = Me.__BuildControl__control12()
        parser.AddParsedSubObject(codeHidden)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
        nameHidden = Me.__BuildControl__control13()
        parser.AddParsedSubObject(nameHidden)
        literal = Me.__BuildControl__control14()
        parser.AddParsedSubObject(literal)
        deleteButton = Me.__BuildControl__control15()
        parser.AddParsedSubObject(deleteButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    </td>" & vbCrLf & "                                                </tr>" & vbCrLf & "                                            "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control17() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        hidden.TemplateControl = Me
        CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hidFootDocode"
        hidden.Value = ""
        Return hidden
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control18() As HtmlInputText
        Dim text As New HtmlInputText()
        text.TemplateControl = Me
        CType(text, IAttributeAccessor).SetAttribute("type", "text")
        text.ID = "txtDoctor"
        CType(text, IAttributeAccessor).SetAttribute("class", "clsDictList  Mandatory")
        CType(text, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(text, IAttributeAccessor).SetAttribute("style", "width: 95%; box-sizing: border-box; margin-top: 0px")
        CType(text, IAttributeAccessor).SetAttribute("tabindex", "8")
        Return text
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control19() As ImageButton
        Dim button As New ImageButton()
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ImageUrl = "../Img/OK.png"
        CType(button, IAttributeAccessor).SetAttribute("Style", "padding: 2px; margin-top: 0px")
        button.CommandName = "AddRow"
        button.CssClass = "NewButton"
        button.ID = "btnAdd"
        button.ToolTip = "Add Item"
        button.TabIndex = 9
        Return button
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control16(ByVal __ctrl As Control)
        Dim codeHidden As HtmlInputHidden
        Dim doctorText As HtmlInputText
        Dim addButton As ImageButton
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                <tr class=""btnHide"">" & vbCrLf & "                                                    <td style=""width: 10%;"">" & vbCrLf & "                                                        "))
        codeHidden = Me.__BuildControl__control17()
        parser.AddParsedSubObject(codeHidden)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    </td>" & vbCrLf & "                                                    <td style=""width: 80%;"">" & vbCrLf & "                                                        "))
        doctorText = Me.__BuildControl__control18()
        parser.AddParsedSubObject(doctorText)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    </td>" & vbCrLf & "                                                    <td class='' style=""width: 10%;"">" & vbCrLf & "                                                        "))
        addButton = Me.__BuildControl__control19()
        parser.AddParsedSubObject(addButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    </td>" & vbCrLf & "                                                </tr>" & vbCrLf & "                                                </table></tbody>" & vbCrLf & "                                            "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlrptDoctor() As Repeater
        Dim rpt As New Repeater()
        Me.rptDoctor = rpt
        rpt.TemplateControl = Me
        rpt.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control10))
        rpt.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control11))
        rpt.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control16))
        rpt.ID = "rptDoctor"
        Return rpt
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlhidConfirm() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        Me.hidConfirm = hidden
        hidden.TemplateControl = Me
        hidden.ID = "hidConfirm"
        CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        CType(hidden, IAttributeAccessor).SetAttribute("style", "width: 50px")
        CType(hidden, IAttributeAccessor).SetAttribute("class", "textbox")
        Return hidden
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlbtnUpdate() As HtmlInputButton
        Dim button As New HtmlInputButton()
        Me.btnUpdate = button
        button.TemplateControl = Me
        CType(button, IAttributeAccessor).SetAttribute("type", "button")
        CType(button, IAttributeAccessor).SetAttribute("class", "NewButton")
        button.ID = "btnUpdate"
        button.Value = "Update"
        CType(button, IAttributeAccessor).SetAttribute("tabindex", "10")
        CType(button, IAttributeAccessor).SetAttribute("style", "height: 30px; min-width: 100px;")
        Return button
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlbtnCancel() As HtmlInputButton
        Dim button As New HtmlInputButton()
        Me.btnCancel = button
        button.TemplateControl = Me
        button.Name = "CancelButton"
        CType(button, IAttributeAccessor).SetAttribute("type", "button")
        CType(button, IAttributeAccessor).SetAttribute("class", "NewButton")
        button.ID = "btnCancel"
        button.Value = "Cancel [Alt+C]"
        CType(button, IAttributeAccessor).SetAttribute("style", "height: 30px; min-width: 100px;")
        CType(button, IAttributeAccessor).SetAttribute("accesskey", "c")
        CType(button, IAttributeAccessor).SetAttribute("tabindex", "13")
        Return button
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control9(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(1798, 341, True))
        parser.AddParsedSubObject(Me.__BuildControlhidUpdationdate())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(2139, 820, True))
        parser.AddParsedSubObject(Me.__BuildControlSpan3())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(2959, 431, True))
        parser.AddParsedSubObject(Me.__BuildControltxtFromDate())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(3390, 328, True))
        parser.AddParsedSubObject(Me.__BuildControltxtToDate())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(3718, 498, True))
        parser.AddParsedSubObject(Me.__BuildControlchkAll())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    <label>" & vbCrLf & "                                        Include All Doctor</label>" & vbCrLf & "                                </td>" & vbCrLf & "                                <td>" & vbCrLf & "                                    "))
        parser.AddParsedSubObject(Me.__BuildControlchkRad())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(4216, 425, True))
        parser.AddParsedSubObject(Me.__BuildControlrptDoctor())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(4641, 635, True))
        parser.AddParsedSubObject(Me.__BuildControlhidConfirm())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
        parser.AddParsedSubObject(Me.__BuildControlbtnUpdate())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
        parser.AddParsedSubObject(Me.__BuildControlbtnCancel())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            " & vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                </table>" & vbCrLf & "            </div>   x" & vbCrLf & "        "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control21() As AsyncPostBackTrigger
        Dim trigger As New AsyncPostBackTrigger()
        trigger.ControlID = "btnUpdate"
        trigger.EventName = "ServerClick"
        Return trigger
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control20(ByVal __ctrl As UpdatePanelTriggerCollection)
        Dim trigger As AsyncPostBackTrigger = Me.__BuildControl__control21()
        __ctrl.Add(trigger)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlUpdatePanel1() As UpdatePanel
        Dim panel As New UpdatePanel()
        Me.UpdatePanel1 = panel
        panel.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control9))
        panel.ID = "UpdatePanel1"
        Me.__BuildControl__control20(panel.Triggers)
        Return panel
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlStoreRequisition() As HtmlForm
        Dim form As New HtmlForm()
        Me.StoreRequisition = form
        form.ID = "StoreRequisition"
        Dim manager As ScriptManager
        Dim progress As UpdateProgress
        Dim panel As UpdatePanel
        Dim parser As IParserAccessor = form
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(5276, 324, True))
        manager = Me.__BuildControlScriptManager1()
        parser.AddParsedSubObject(manager)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        progress = Me.__BuildControldivLoadMessage()
        parser.AddParsedSubObject(progress)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        panel = Me.__BuildControlUpdatePanel1()
        parser.AddParsedSubObject(panel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        Return form
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControlTree(ByVal __ctrl As doctorincentive_doctorincentiveupdation_aspx)
        Me.InitializeCulture()
        Dim head As HtmlHead = Me.__BuildControlHead1()
        Dim form As HtmlForm
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(head)
        form = Me.__BuildControlStoreRequisition()
        parser.AddParsedSubObject(form)
        __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf Me.__Render__control1))
    End Sub

    Private Sub __Render__control1(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
        __w.Write(vbCrLf & vbCrLf & "<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.0 Transitional//EN"" ""http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd"">" & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbCrLf)
        parameterContainer.Controls(0).RenderControl(__w)
        Me.WriteUTF8ResourceString(__w, 5600, 5214, True)
        __w.Write(Session("HoCode"))
        Me.WriteUTF8ResourceString(__w, 10814, 9525, True)
        parameterContainer.Controls(1).RenderControl(__w)
        __w.Write(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        Me.SetStringResourcePointer(__stringResource, 0)
        Me.__BuildControlTree(Me)
        Me.AddWrappedFileDependencies(__fileDependencies)
        Me.Request.ValidateInput()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Overrides Function GetTypeHashCode() As Integer
        Return 179554029
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
