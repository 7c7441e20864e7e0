Option Explicit On

Namespace ASP

    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class pharmacystore_expiryitem_aspx
        Inherits Global.PharmacyStore_ExpiryItem

        Private Shared __initialized As Boolean

        Private Shared __stringResource As Object

        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/PharmacyStore/ExpiryItem.aspx"
            If Not __initialized Then
                __stringResource = Me.ReadStringResource()
                Dim dependencies(7) As String
                dependencies(0) = "~/PharmacyStore/ExpiryItem.aspx"
                dependencies(1) = "~/PharmacyStore/PharmacyStore.master"
                dependencies(2) = "~/PharmacyStore/PharmacyStore.master.vb"
                dependencies(3) = "~/UIComponents/Alerts.ascx"
                dependencies(4) = "~/UIComponents/Alerts.ascx.vb"
                dependencies(5) = "~/UIComponents/ToolBar.ascx"
                dependencies(6) = "~/UIComponents/ToolBar.ascx.vb"
                dependencies(7) = "~/PharmacyStore/ExpiryItem.aspx.vb"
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

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
            __ctrl.SetRenderMethodDelegate(New System.Web.UI.RenderMethod(AddressOf Me.__RenderContent1))
        End Sub

        Private Sub __RenderContent1(ByVal __w As System.Web.UI.HtmlTextWriter, ByVal parameterContainer As System.Web.UI.Control)
            Me.WriteUTF8ResourceString(__w, 0, 8591, False)
            __w.Write(System.DateTime.Today.ToString("dd MMM yyyy"))
            Me.WriteUTF8ResourceString(__w, 8591, 10562, True)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtSelectedDate() As System.Web.UI.HtmlControls.HtmlInputHidden
            Dim control As New System.Web.UI.HtmlControls.HtmlInputHidden()
            Me.txtSelectedDate = control
            control.TemplateControl = Me
            control.ID = "txtSelectedDate"
            CType(control, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlSpan1() As System.Web.UI.HtmlControls.HtmlGenericControl
            Dim control As New System.Web.UI.HtmlControls.HtmlGenericControl("span")
            Me.Span1 = control
            control.TemplateControl = Me
            control.ID = "Span1"
            CType(control, System.Web.UI.IAttributeAccessor).SetAttribute("class", "UserName")
            CType(control, System.Web.UI.IAttributeAccessor).SetAttribute("style", "cursor: default; margin-left: 10px; padding-right: 25px;")
            Dim parser As System.Web.UI.IParserAccessor = control
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("Days"))
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtdays() As System.Web.UI.HtmlControls.HtmlInputText
            Dim control As New System.Web.UI.HtmlControls.HtmlInputText()
            Me.txtdays = control
            control.TemplateControl = Me
            CType(control, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
            control.ID = "txtdays"
            control.Name = "txtdays"
            CType(control, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 70px; margin-left: 5px;")
            CType(control, System.Web.UI.IAttributeAccessor).SetAttribute("tabindex", "1")
            CType(control, System.Web.UI.IAttributeAccessor).SetAttribute("onfocus", "this.select();")
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlSpan2() As System.Web.UI.HtmlControls.HtmlGenericControl
            Dim control As New System.Web.UI.HtmlControls.HtmlGenericControl("span")
            Me.Span2 = control
            control.TemplateControl = Me
            control.ID = "Span2"
            CType(control, System.Web.UI.IAttributeAccessor).SetAttribute("class", "UserName")
            CType(control, System.Web.UI.IAttributeAccessor).SetAttribute("style", "cursor: default; margin-left: 10px; padding-right: 25px;")
            Dim parser As System.Web.UI.IParserAccessor = control
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("Type"))
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As System.Web.UI.WebControls.ListItem
            Dim item As New System.Web.UI.WebControls.ListItem()
            item.Value = "A"
            item.Text = "All Stores"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As System.Web.UI.WebControls.ListItem
            Dim item As New System.Web.UI.WebControls.ListItem()
            item.Value = "C"
            item.Text = "Combined"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As System.Web.UI.WebControls.ListItem
            Dim item As New System.Web.UI.WebControls.ListItem()
            item.Value = "R"
            item.Text = "Current Store"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control3(ByVal __ctrl As System.Web.UI.WebControls.ListItemCollection)
            Dim allStores As System.Web.UI.WebControls.ListItem = Me.__BuildControl__control4()
            __ctrl.Add(allStores)
            Dim combined As System.Web.UI.WebControls.ListItem = Me.__BuildControl__control5()
            __ctrl.Add(combined)
            Dim currentStore As System.Web.UI.WebControls.ListItem = Me.__BuildControl__control6()
            __ctrl.Add(currentStore)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlddltype() As System.Web.UI.WebControls.DropDownList
            Dim control As New System.Web.UI.WebControls.DropDownList()
            Me.ddltype = control
            control.TemplateControl = Me
            control.ApplyStyleSheetSkin(Me)
            control.ID = "ddltype"
            CType(control, System.Web.UI.IAttributeAccessor).SetAttribute("name", "ddltype")
            control.CssClass = "chooseCombo"
            CType(control, System.Web.UI.IAttributeAccessor).SetAttribute("Style", "width: 107px;")
            control.TabIndex = 2S
            Me.__BuildControl__control3(control.Items)
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnShow() As System.Web.UI.HtmlControls.HtmlInputButton
            Dim control As New System.Web.UI.HtmlControls.HtmlInputButton()
            Me.btnShow = control
            control.TemplateControl = Me
            control.ID = "btnShow"
            CType(control, System.Web.UI.IAttributeAccessor).SetAttribute("class", "NewButton")
            CType(control, System.Web.UI.IAttributeAccessor).SetAttribute("title", "Click to show items")
            CType(control, System.Web.UI.IAttributeAccessor).SetAttribute("tabindex", "3")
            CType(control, System.Web.UI.IAttributeAccessor).SetAttribute("accesskey", "H")
            CType(control, System.Web.UI.IAttributeAccessor).SetAttribute("style", " margin-left: 6px; width: 85px; height: 26px;")
            CType(control, System.Web.UI.IAttributeAccessor).SetAttribute("type", "button")
            control.Value = "Show [Alt+H]"
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(ByVal __ctrl As System.Web.UI.Control)
            Dim daysLabel As System.Web.UI.HtmlControls.HtmlGenericControl
            Dim daysText As System.Web.UI.HtmlControls.HtmlInputText
            Dim typeLabel As System.Web.UI.HtmlControls.HtmlGenericControl
            Dim typeList As System.Web.UI.WebControls.DropDownList
            Dim showButton As System.Web.UI.HtmlControls.HtmlInputButton
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            <div id=""DivSerach"" style=""position: absolute;margin-left: 274px;margin-top: -28px;width: auto;"" >" & vbCrLf & "                "))
            daysLabel = Me.__BuildControlSpan1()
            parser.AddParsedSubObject(daysLabel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                "))
            daysText = Me.__BuildControltxtdays()
            parser.AddParsedSubObject(daysText)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                "))
            typeLabel = Me.__BuildControlSpan2()
            parser.AddParsedSubObject(typeLabel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                "))
            typeList = Me.__BuildControlddltype()
            parser.AddParsedSubObject(typeList)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                "))
            showButton = Me.__BuildControlbtnShow()
            parser.AddParsedSubObject(showButton)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            </div>" & vbCrLf & "        "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlUpdatepanel1() As System.Web.UI.UpdatePanel
            Dim control As New System.Web.UI.UpdatePanel()
            Me.Updatepanel1 = control
            control.TemplateControl = Me
            control.ContentTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control2))
            control.ID = "Updatepanel1"
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control8(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(19153, 1430, True))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control10() As System.Web.UI.DataBoundLiteralControl
            Dim control As New System.Web.UI.DataBoundLiteralControl(11, 10)
            control.TemplateControl = Me
            control.SetStaticString(0, vbCrLf & "                        <tr>" & vbCrLf & "                            <td style=""width: 5px""></td>" & vbCrLf & "                            <td>" & vbCrLf & "                                " & vbCrLf & "                                          " & vbCrLf & "                            </td>" & vbCrLf & "                            <td style=""width: 5px""></td>" & vbCrLf & "                            <td>")
            control.SetStaticString(1, "</td>" & vbCrLf & "                            <td style=""width: 5px""></td>" & vbCrLf & "                            <td style=""width: 20%;"">" & vbCrLf & "                                <p class=""columnStyle"">")
            control.SetStaticString(2, " </p>" & vbCrLf & "                            </td>" & vbCrLf & "                            <td style=""width: 5px""></td>" & vbCrLf & "                            <td>")
            control.SetStaticString(3, "</td>" & vbCrLf & "                            <td style=""width: 5px; text-align: right;""></td>" & vbCrLf & "                            <td>")
            control.SetStaticString(4, "</td>" & vbCrLf & "                            <td style=""width: 5px""></td>" & vbCrLf & "                            <td>")
            control.SetStaticString(5, "</td>" & vbCrLf & "                            <td style='width: 5px'></td>" & vbCrLf & "                            <td>")
            control.SetStaticString(6, "</td>" & vbCrLf & "                            <td>")
            control.SetStaticString(7, "</td>" & vbCrLf & "                            <td>")
            control.SetStaticString(8, "</td>" & vbCrLf & "                            <td>")
            control.SetStaticString(9, "</td>" & vbCrLf & "                            <td>")
            control.SetStaticString(10, "</td>" & vbCrLf & vbCrLf & "                            " & vbCrLf & "                        </tr>" & vbCrLf & "                    ")
            AddHandler control.DataBinding, AddressOf Me.__DataBind__control10
            Return control
        End Function

        Public Sub __DataBind__control10(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim Container As System.Web.UI.WebControls.RepeaterItem
            Dim target As System.Web.UI.DataBoundLiteralControl = CType(sender, System.Web.UI.DataBoundLiteralControl)
            Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
            target.SetDataBoundString(0, System.Convert.ToString(Container.DataItem("MCC_ALIAS"), System.Globalization.CultureInfo.CurrentCulture))
            target.SetDataBoundString(1, System.Convert.ToString(Container.DataItem("ITC_DESC"), System.Globalization.CultureInfo.CurrentCulture))
            target.SetDataBoundString(2, System.Convert.ToString(Container.DataItem("MFC_DESC"), System.Globalization.CultureInfo.CurrentCulture))
            target.SetDataBoundString(3, System.Convert.ToString(Container.DataItem("ITC_BATCHNO"), System.Globalization.CultureInfo.CurrentCulture))
            target.SetDataBoundString(4, System.Convert.ToString(Container.DataItem("ITD_EXPDATE"), System.Globalization.CultureInfo.CurrentCulture))
            target.SetDataBoundString(5, System.Convert.ToString(Container.DataItem("ITN_QTY"), System.Globalization.CultureInfo.CurrentCulture))
            target.SetDataBoundString(6, System.Convert.ToString(Container.DataItem("ITC_PURTYPE"), System.Globalization.CultureInfo.CurrentCulture))
            target.SetDataBoundString(7, System.Convert.ToString(Container.DataItem("ITN_PRATE"), System.Globalization.CultureInfo.CurrentCulture))
            target.SetDataBoundString(8, System.Convert.ToString(Container.DataItem("AMOUNT"), System.Globalization.CultureInfo.CurrentCulture))
            target.SetDataBoundString(9, System.Convert.ToString(Container.DataItem("PSC_DESC"), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control9(ByVal __ctrl As System.Web.UI.Control)
            Dim row As System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control10()
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(row)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control11(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                        </table>" & vbCrLf & "                    "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlrptClaimResults() As System.Web.UI.WebControls.Repeater
            Dim control As New System.Web.UI.WebControls.Repeater()
            Me.rptClaimResults = control
            control.TemplateControl = Me
            control.HeaderTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control8))
            control.ItemTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control9))
            control.FooterTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control11))
            control.ID = "rptClaimResults"
            control.Visible = True
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlDivNoContent() As System.Web.UI.HtmlControls.HtmlGenericControl
            Dim control As New System.Web.UI.HtmlControls.HtmlGenericControl("div")
            Me.DivNoContent = control
            control.TemplateControl = Me
            control.ID = "DivNoContent"
            CType(control, System.Web.UI.IAttributeAccessor).SetAttribute("style", "height: 190px; top: -302px; left: 0px;")
            Dim parser As System.Web.UI.IParserAccessor = control
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                "))
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control7(ByVal __ctrl As System.Web.UI.Control)
            Dim results As System.Web.UI.WebControls.Repeater
            Dim noContent As System.Web.UI.HtmlControls.HtmlGenericControl
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            <div id=""DivContentClaims"" style=""height: 400px; margin-top: 30px; background-position: center; background-repeat: no-repeat; width: 83%;"">" & vbCrLf & "                "))
            results = Me.__BuildControlrptClaimResults()
            parser.AddParsedSubObject(results)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "                "))
            noContent = Me.__BuildControlDivNoContent()
            parser.AddParsedSubObject(noContent)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            </div>" & vbCrLf & "        "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlUpdatePanel2() As System.Web.UI.UpdatePanel
            Dim control As New System.Web.UI.UpdatePanel()
            Me.UpdatePanel2 = control
            control.TemplateControl = Me
            control.ContentTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control7))
            control.ID = "UpdatePanel2"
            control.Visible = False
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlDivContent() As System.Web.UI.HtmlControls.HtmlGenericControl
            Dim control As New System.Web.UI.HtmlControls.HtmlGenericControl("div")
            Me.DivContent = control
            control.TemplateControl = Me
            control.ID = "DivContent"
            Dim parser As System.Web.UI.IParserAccessor = control
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            "))
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control12(ByVal __ctrl As System.Web.UI.Control)
            Dim content As System.Web.UI.HtmlControls.HtmlGenericControl
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            "))
            content = Me.__BuildControlDivContent()
            parser.AddParsedSubObject(content)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "        "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlUpdatepanel3() As System.Web.UI.UpdatePanel
            Dim control As New System.Web.UI.UpdatePanel()
            Me.Updatepanel3 = control
            control.TemplateControl = Me
            control.ContentTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control12))
            control.ID = "Updatepanel3"
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)
            Dim selectedDate As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControltxtSelectedDate()
            Dim searchPanel, claimsPanel, contentPanel As System.Web.UI.UpdatePanel
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(selectedDate)
            searchPanel = Me.__BuildControlUpdatepanel1()
            parser.AddParsedSubObject(searchPanel)
            claimsPanel = Me.__BuildControlUpdatePanel2()
            parser.AddParsedSubObject(claimsPanel)
            contentPanel = Me.__BuildControlUpdatepanel3()
            parser.AddParsedSubObject(contentPanel)
            __ctrl.SetRenderMethodDelegate(New System.Web.UI.RenderMethod(AddressOf Me.__RenderContent2))
        End Sub

        Private Sub __RenderContent2(ByVal __w As System.Web.UI.HtmlTextWriter, ByVal parameterContainer As System.Web.UI.Control)
            Me.WriteUTF8ResourceString(__w, 20583, 881, True)
            parameterContainer.Controls(0).RenderControl(__w)
            __w.Write(vbCrLf & "        <input id=""txtServerDate"" type=""hidden"" value='")
            __w.Write(System.DateTime.Today.ToString("dd/MM/yyyy"))
            Me.WriteUTF8ResourceString(__w, 21464, 381, True)
            parameterContainer.Controls(1).RenderControl(__w)
            __w.Write(vbCrLf & "    ")
            parameterContainer.Controls(2).RenderControl(__w)
            __w.Write(vbCrLf & "    ")
            parameterContainer.Controls(3).RenderControl(__w)
            __w.Write(vbCrLf)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As pharmacystore_expiryitem_aspx)
            __ctrl.Title = ""
            __ctrl.MasterPageFile = "~/PharmacyStore/PharmacyStore.master"
            __ctrl.EnableEventValidation = False
            Me.InitializeCulture()
            Me.AddContentTemplate("Masterhead", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
            Me.AddContentTemplate("DoctorContentPlaceHolder", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(__stringResource, 0)
            Me.__BuildControlTree(Me)
            Me.AddWrappedFileDependencies(__fileDependencies)
            Me.Request.ValidateInput()
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return 455430993
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
