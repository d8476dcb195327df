Option Explicit On

Imports System.Globalization
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
Public Class pharmacystore_indentsearch_aspx
    Inherits Global.PharmacyStore_IndentSearch

    Private Shared __initialized As Boolean

    Private Shared __stringResource As Object

    Private Shared __fileDependencies As Object

    <DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()
        Me.AppRelativeVirtualPath = "~/PharmacyStore/IndentSearch.aspx"
        If Not __initialized Then
            __stringResource = Me.ReadStringResource()
            Dim dependencies(1) As String
            dependencies(0) = "~/PharmacyStore/IndentSearch.aspx"
            dependencies(1) = "~/PharmacyStore/IndentSearch.aspx.vb"
            __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
    End Sub

    Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
        Get
            Return False
        End Get
    End Property

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control2() As HtmlTitle
        Dim title As New HtmlTitle()
        Dim parser As IParserAccessor = title
        parser.AddParsedSubObject(New LiteralControl("Indent Wise Search"))
        Return title
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As HtmlLink
        Dim link As New HtmlLink()
        link.Href = "../CSS/EMRStyle.css"
        CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
        Return link
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control4() As HtmlLink
        Dim link As New HtmlLink()
        link.Href = "../CSS/EMRPatientRecord.css"
        CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
        Return link
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As HtmlLink
        Dim link As New HtmlLink()
        link.Href = "../jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css"
        CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
        Return link
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control6() As HtmlLink
        Dim link As New HtmlLink()
        link.Href = "../CSS/jquery-DT-pagination.css"
        CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
        Return link
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlHead1() As HtmlHead
        Dim head As New HtmlHead("head")
        Head1 = head
        head.ID = "Head1"
        Dim title As HtmlTitle = __BuildControl__control2()
        Dim mainStyle, recordStyle, jqueryUiStyle, paginationStyle As HtmlLink
        Dim parser As IParserAccessor = head
        parser.AddParsedSubObject(title)
        mainStyle = __BuildControl__control3()
        parser.AddParsedSubObject(mainStyle)
        recordStyle = __BuildControl__control4()
        parser.AddParsedSubObject(recordStyle)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(0, 349, True))
        jqueryUiStyle = __BuildControl__control5()
        parser.AddParsedSubObject(jqueryUiStyle)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(349, 285, True))
        paginationStyle = __BuildControl__control6()
        parser.AddParsedSubObject(paginationStyle)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(634, 6244, True))
        Return head
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlScriptManager1() As ScriptManager
        Dim manager As New ScriptManager()
        ScriptManager1 = manager
        manager.ID = "ScriptManager1"
        Return manager
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlINTsearchTxt() As TextBox
        Dim searchText As New TextBox()
        INTsearchTxt = searchText
        searchText.TemplateControl = Me
        searchText.ApplyStyleSheetSkin(Me)
        searchText.ID = "INTsearchTxt"
        Return searchText
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlINTsearchBtn() As Button
        Dim searchButton As New Button()
        INTsearchBtn = searchButton
        searchButton.TemplateControl = Me
        searchButton.ApplyStyleSheetSkin(Me)
        searchButton.ID = "INTsearchBtn"
        searchButton.Text = "Search"
        searchButton.CssClass = "NewButton"
        Return searchButton
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control7(ByVal __ctrl As Control)
        Dim searchText As TextBox
        Dim searchButton As Button
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "              <div id=""hdrmsg"" class=""hdrmsg"">Indent# </div>  " & vbCrLf & "             "))
        searchText = __BuildControlINTsearchTxt()
        parser.AddParsedSubObject(searchText)
        parser.AddParsedSubObject(New LiteralControl(" " & vbCrLf & "             "))
        searchButton = __BuildControlINTsearchBtn()
        parser.AddParsedSubObject(searchButton)
        parser.AddParsedSubObject(New LiteralControl("             " & vbCrLf & "             "))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control9() As AsyncPostBackTrigger
        Dim trigger As New AsyncPostBackTrigger()
        trigger.ControlID = "INTsearchBtn"
        Return trigger
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control8(ByVal __ctrl As UpdatePanelTriggerCollection)
        Dim trigger As AsyncPostBackTrigger = __BuildControl__control9()
        __ctrl.Add(trigger)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlupdpnl2() As UpdatePanel
        Dim panel As New UpdatePanel()
        updpnl2 = panel
        panel.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control7))
        panel.ID = "updpnl2"
        __BuildControl__control8(panel.Triggers)
        Return panel
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control11(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(6878, 760, True))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control13() As DataBoundLiteralControl
        Dim literal As New DataBoundLiteralControl(4, 3)
        literal.TemplateControl = Me
        literal.SetStaticString(0, vbCrLf & vbCrLf & "                    <body>" & vbCrLf & "                            " & vbCrLf & "                                <tr>" & vbCrLf & "                                    <td style=""width: 10%;"">" & vbCrLf & "                                        ")
        literal.SetStaticString(1, vbCrLf & "                                    </td>                                 " & vbCrLf & "                                    <td style=""width: 10%;"">" & vbCrLf & "                                     ")
        literal.SetStaticString(2, " " & vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""width: 10%;"">" & vbCrLf & "                                        ")
        literal.SetStaticString(3, vbCrLf & "                                         ")
        AddHandler literal.DataBinding, AddressOf __DataBind__control13
        Return literal
    End Function

    Public Sub __DataBind__control13(ByVal sender As Object, ByVal e As EventArgs)
        Dim container As RepeaterItem
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        container = CType(target.BindingContainer, RepeaterItem)
        target.SetDataBoundString(0, Convert.ToString(container.DataItem("IN_NO"), CultureInfo.CurrentCulture))
        target.SetDataBoundString(1, Convert.ToString(DataBinder.Eval(container.DataItem, "IND_DATE", "{0:dd/MM/yyyy}"), CultureInfo.CurrentCulture))
        target.SetDataBoundString(2, Convert.ToString(container.DataItem("OUC_DESC"), CultureInfo.CurrentCulture))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control14() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        hidden.TemplateControl = Me
        CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "inc_Slno"
        AddHandler hidden.DataBinding, AddressOf __DataBinding__control14
        Return hidden
    End Function

    Public Sub __DataBinding__control14(ByVal sender As Object, ByVal e As EventArgs)
        Dim container As RepeaterItem
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        container = CType(target.BindingContainer, RepeaterItem)
        target.Value = Convert.ToString(Me.Eval("INC_SLNO"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control15() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        hidden.TemplateControl = Me
        CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "IntLBL"
        AddHandler hidden.DataBinding, AddressOf __DataBinding__control15
        Return hidden
    End Function

    Public Sub __DataBinding__control15(ByVal sender As Object, ByVal e As EventArgs)
        Dim container As RepeaterItem
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        container = CType(target.BindingContainer, RepeaterItem)
        target.Value = Convert.ToString(Me.Eval("IN_NO"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control16() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        hidden.TemplateControl = Me
        CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "INTDateLBL"
        AddHandler hidden.DataBinding, AddressOf __DataBinding__control16
        Return hidden
    End Function

    Public Sub __DataBinding__control16(ByVal sender As Object, ByVal e As EventArgs)
        Dim container As RepeaterItem
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        container = CType(target.BindingContainer, RepeaterItem)
        target.Value = Convert.ToString(DataBinder.Eval(container.DataItem, "IND_DATE", "{0:dd/MM/yyyy}"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control17() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        hidden.TemplateControl = Me
        CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "DescLBL"
        AddHandler hidden.DataBinding, AddressOf __DataBinding__control17
        Return hidden
    End Function

    Public Sub __DataBinding__control17(ByVal sender As Object, ByVal e As EventArgs)
        Dim container As RepeaterItem
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        container = CType(target.BindingContainer, RepeaterItem)
        target.Value = Convert.ToString(Me.Eval("OUC_DESC"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control12(ByVal __ctrl As Control)
        Dim rowLiteral As DataBoundLiteralControl = __BuildControl__control13()
        Dim slnoHidden, indentHidden, dateHidden, descHidden As HtmlInputHidden
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(rowLiteral)
        slnoHidden = __BuildControl__control14()
        parser.AddParsedSubObject(slnoHidden)
        parser.AddParsedSubObject(New LiteralControl("                                   " & vbCrLf & "                                      "))
        indentHidden = __BuildControl__control15()
        parser.AddParsedSubObject(indentHidden)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                      "))
        dateHidden = __BuildControl__control16()
        parser.AddParsedSubObject(dateHidden)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                      "))
        descHidden = __BuildControl__control17()
        parser.AddParsedSubObject(descHidden)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(7638, 311, True))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control18(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </table>" & vbCrLf & "                    "))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlrptINTWiseSearch() As Repeater
        Dim resultRepeater As New Repeater()
        rptINTWiseSearch = resultRepeater
        resultRepeater.TemplateControl = Me
        resultRepeater.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control11))
        resultRepeater.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control12))
        resultRepeater.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control18))
        resultRepeater.ID = "rptINTWiseSearch"
        Return resultRepeater
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control10(ByVal __ctrl As Control)
        Dim resultRepeater As Repeater
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "             <div class=""spacerdiv""></div>" & vbCrLf & "             "))
        resultRepeater = __BuildControlrptINTWiseSearch()
        parser.AddParsedSubObject(resultRepeater)
        parser.AddParsedSubObject(New LiteralControl("           " & vbCrLf & "                          " & vbCrLf & "             "))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlUpdatePanel1() As UpdatePanel
        Dim panel As New UpdatePanel()
        UpdatePanel1 = panel
        panel.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control10))
        panel.ID = "UpdatePanel1"
        Return panel
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlINTSearchResultdiv() As HtmlGenericControl
        Dim resultFrame As New HtmlGenericControl("iframe")
        INTSearchResultdiv = resultFrame
        resultFrame.ID = "INTSearchResultdiv"
        CType(resultFrame, IAttributeAccessor).SetAttribute("style", "height: 85%; width: 100%;" & vbCrLf & "                                padding: 0px; border: none;")
        Dim parser As IParserAccessor = resultFrame
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                " & vbCrLf & "                                " & vbCrLf & "                                "))
        Return resultFrame
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlform1() As HtmlForm
        Dim form As New HtmlForm()
        form1 = form
        form.ID = "form1"
        Dim manager As ScriptManager
        Dim searchPanel, resultPanel As UpdatePanel
        Dim resultFrame As HtmlGenericControl
        Dim parser As IParserAccessor = form
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(7949, 630, True))
        manager = __BuildControlScriptManager1()
        parser.AddParsedSubObject(manager)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "             "))
        searchPanel = __BuildControlupdpnl2()
        parser.AddParsedSubObject(searchPanel)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(8579, 312, True))
        resultPanel = __BuildControlUpdatePanel1()
        parser.AddParsedSubObject(resultPanel)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(8891, 489, True))
        resultFrame = __BuildControlINTSearchResultdiv()
        parser.AddParsedSubObject(resultFrame)
        parser.AddParsedSubObject(New LiteralControl("             " & vbCrLf & "            </div>" & vbCrLf & vbCrLf & vbCrLf & vbCrLf & "            </div>                   " & vbCrLf & "            </div>           " & vbCrLf & "              " & vbCrLf & "      " & vbCrLf & "    </div>" & vbCrLf & "    "))
        Return form
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As pharmacystore_indentsearch_aspx)
        InitializeCulture()
        Dim head As HtmlHead
        Dim form As HtmlForm
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.0 Transitional//EN"" ""http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd"">" & vbCrLf & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbCrLf))
        head = __BuildControlHead1()
        parser.AddParsedSubObject(head)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<body>" & vbCrLf & "    "))
        form = __BuildControlform1()
        parser.AddParsedSubObject(form)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    " & vbCrLf & "    " & vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        Me.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
        Me.AddWrappedFileDependencies(__fileDependencies)
        Request.ValidateInput()
    End Sub

    <DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return 1434495637
    End Function

    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
