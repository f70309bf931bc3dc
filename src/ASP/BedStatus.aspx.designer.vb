Option Explicit On


Namespace ASP

    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class casualty_bedstatus_aspx
        Inherits Global.Casualty_BedStatus

        Private Shared __initialized As Boolean

        Private Shared __stringResource As Object

        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/Casualty/BedStatus.aspx"
            If casualty_bedstatus_aspx.__initialized = False Then
                casualty_bedstatus_aspx.__stringResource = Me.ReadStringResource()
                Dim dependencies() As String
                dependencies = New String(7) {}
                dependencies(0) = "~/Casualty/BedStatus.aspx"
                dependencies(1) = "~/Casualty/CasualtyHome.master"
                dependencies(2) = "~/Casualty/CasualtyHome.master.vb"
                dependencies(3) = "~/UIComponents/Alerts.ascx"
                dependencies(4) = "~/UIComponents/Alerts.ascx.vb"
                dependencies(5) = "~/UIComponents/ToolBar.ascx"
                dependencies(6) = "~/UIComponents/ToolBar.ascx.vb"
                dependencies(7) = "~/Casualty/BedStatus.aspx.vb"
                casualty_bedstatus_aspx.__fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                casualty_bedstatus_aspx.__initialized = True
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
            Me.WriteUTF8ResourceString(__w, 250, 167, True)
            __w.Write(System.Web.HttpUtility.HtmlEncode(Session("CounterName")))
            Me.WriteUTF8ResourceString(__w, 446, 8, True)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhidbedno() As System.Web.UI.HtmlControls.HtmlInputHidden
            Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
            __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden()
            Me.hidbedno = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hidbedno"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhidbedname() As System.Web.UI.HtmlControls.HtmlInputHidden
            Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
            __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden()
            Me.hidbedname = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hidbedname"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbno_hidden() As System.Web.UI.HtmlControls.HtmlInputHidden
            Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
            __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden()
            Me.bno_hidden = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "bno_hidden"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbed_detailsBtn() As System.Web.UI.WebControls.Button
            Dim __ctrl As System.Web.UI.WebControls.Button
            __ctrl = New System.Web.UI.WebControls.Button()
            Me.bed_detailsBtn = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "bed_detailsBtn"
            __ctrl.CssClass = "hide"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(ByVal __ctrl As System.Web.UI.Control)
            Dim bedNoField, bedNameField, bedNoHiddenField As System.Web.UI.HtmlControls.HtmlInputHidden
            Dim detailsButton As System.Web.UI.WebControls.Button
            Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                "))
            bedNoField = Me.__BuildControlhidbedno()
            __parser.AddParsedSubObject(bedNoField)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                "))
            bedNameField = Me.__BuildControlhidbedname()
            __parser.AddParsedSubObject(bedNameField)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                "))
            bedNoHiddenField = Me.__BuildControlbno_hidden()
            __parser.AddParsedSubObject(bedNoHiddenField)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                "))
            detailsButton = Me.__BuildControlbed_detailsBtn()
            __parser.AddParsedSubObject(detailsButton)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As System.Web.UI.AsyncPostBackTrigger
            Dim __ctrl As System.Web.UI.AsyncPostBackTrigger
            __ctrl = New System.Web.UI.AsyncPostBackTrigger()
            __ctrl.ControlID = "bed_detailsBtn"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control3(ByVal __ctrl As System.Web.UI.UpdatePanelTriggerCollection)
            Dim trigger As System.Web.UI.AsyncPostBackTrigger = Me.__BuildControl__control4()
            __ctrl.Add(trigger)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlUpdatePanel2() As System.Web.UI.UpdatePanel
            Dim __ctrl As System.Web.UI.UpdatePanel
            __ctrl = New System.Web.UI.UpdatePanel()
            Me.UpdatePanel2 = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ContentTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control2))
            __ctrl.ID = "UpdatePanel2"
            Me.__BuildControl__control3(__ctrl.Triggers)
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbedno() As System.Web.UI.HtmlControls.HtmlInputText
            Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText
            __ctrl = New System.Web.UI.HtmlControls.HtmlInputText()
            Me.bedno = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
            CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
            CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "color: Red; margin-left: 2px; background-color: transparent;" & vbCrLf & "                                border: none")
            __ctrl.ID = "bedno"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlnoofpat() As System.Web.UI.HtmlControls.HtmlInputText
            Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText
            __ctrl = New System.Web.UI.HtmlControls.HtmlInputText()
            Me.noofpat = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
            CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
            CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "color: Red; margin-left: 2px; max-width: 15px;" & vbCrLf & "                                background-color: transparent; border: none")
            __ctrl.ID = "noofpat"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control5(ByVal __ctrl As System.Web.UI.Control)
            Dim bedNoText, patientCountText As System.Web.UI.HtmlControls.HtmlInputText
            Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                            <b style=""color: #0063C6; margin-left: 20px;"">BED No:</b>" & vbCrLf & "                            "))
            bedNoText = Me.__BuildControlbedno()
            __parser.AddParsedSubObject(bedNoText)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                            <b style=""color: #0063C6; margin-left: 20px;"">Total</b>" & vbCrLf & "                            "))
            patientCountText = Me.__BuildControlnoofpat()
            __parser.AddParsedSubObject(patientCountText)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("<b style=""color: #0063C6;"">Patients" & vbCrLf & "                                </b>" & vbCrLf & "                        "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlUpdatePanel1() As System.Web.UI.UpdatePanel
            Dim __ctrl As System.Web.UI.UpdatePanel
            __ctrl = New System.Web.UI.UpdatePanel()
            Me.UpdatePanel1 = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ContentTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control5))
            __ctrl.ID = "UpdatePanel1"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control7(ByVal __ctrl As System.Web.UI.Control)
            __ctrl.SetRenderMethodDelegate(New System.Web.UI.RenderMethod(AddressOf Me.__Render__control7))
        End Sub

        Private Sub __Render__control7(ByVal __w As System.Web.UI.HtmlTextWriter, ByVal parameterContainer As System.Web.UI.Control)
            Me.WriteUTF8ResourceString(__w, 2825, 41, True)
            __w.Write(LeftPanelControlContent)
            Me.WriteUTF8ResourceString(__w, 2894, 33, True)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control9() As System.Web.UI.DataBoundLiteralControl
            Dim __ctrl As System.Web.UI.DataBoundLiteralControl
            __ctrl = New System.Web.UI.DataBoundLiteralControl(12, 11)
            __ctrl.TemplateControl = Me
            __ctrl.SetStaticString(0, vbCrLf & "                                        <body>" & vbCrLf & "                                            <tr>" & vbCrLf & "                                                <td style=""width: 10%;"">" & vbCrLf & "                                                    Patient" & vbCrLf & "                                                </td>" & vbCrLf & "                                                <td style=""width: 10%;"">" & vbCrLf & "                                                    ")
            __ctrl.SetStaticString(1, vbCrLf & "                                                </td>" & vbCrLf & "                                            </tr>" & vbCrLf & "                                            <tr>" & vbCrLf & "                                                <td style=""width: 10%;"">" & vbCrLf & "                                                    Patient No" & vbCrLf & "                                                </td>" & vbCrLf & "                                                <td style=""width: 10%;"">" & vbCrLf & "                                                    ")
            __ctrl.SetStaticString(2, vbCrLf & "                                                </td>" & vbCrLf & "                                            </tr>" & vbCrLf & "                                            <tr>" & vbCrLf & "                                                <td style=""width: 10%;"">" & vbCrLf & "                                                    IP No" & vbCrLf & "                                                </td>" & vbCrLf & "                                                <td style=""width: 10%;"">" & vbCrLf & "                                                    ")
            __ctrl.SetStaticString(3, vbCrLf & "                                                </td>" & vbCrLf & "                                            </tr>" & vbCrLf & "                                            <tr>" & vbCrLf & "                                                <td style=""width: 10%;"">" & vbCrLf & "                                                    Occupied By" & vbCrLf & "                                                </td>" & vbCrLf & "                                                <td style=""width: 10%;"">" & vbCrLf & "                                                    ")
            __ctrl.SetStaticString(4, vbCrLf & "                                                </td>" & vbCrLf & "                                            </tr>" & vbCrLf & "                                            <tr>" & vbCrLf & "                                                <td style=""width: 10%;"">" & vbCrLf & "                                                    Scheme" & vbCrLf & "                                                </td>" & vbCrLf & "                                                <td style=""width: 10%;"">" & vbCrLf & "                                                    ")
            __ctrl.SetStaticString(5, vbCrLf & "                                                </td>" & vbCrLf & "                                            </tr>" & vbCrLf & "                                            <tr>" & vbCrLf & "                                                <td style=""width: 10%;"">" & vbCrLf & "                                                    Sex\Age" & vbCrLf & "                                                </td>" & vbCrLf & "                                                <td style=""width: 10%;"">" & vbCrLf & "                                                    ")
            __ctrl.SetStaticString(6, vbCrLf & "                                                    /" & vbCrLf & "                                                    ")
            __ctrl.SetStaticString(7, vbCrLf & "                                                </td>" & vbCrLf & "                                            </tr>" & vbCrLf & "                                            <tr>" & vbCrLf & "                                                <td style=""width: 10%;"">" & vbCrLf & "                                                    Address" & vbCrLf & "                                                </td>" & vbCrLf & "                                                <td style=""width: 10%;"">" & vbCrLf & "                                                    ")
            __ctrl.SetStaticString(8, vbCrLf & "                                                    ," & vbCrLf & "                                                    ")
            __ctrl.SetStaticString(9, vbCrLf & "                                                    ," & vbCrLf & "                                                    ")
            __ctrl.SetStaticString(10, vbCrLf & "                                                </td>" & vbCrLf & "                                            </tr>" & vbCrLf & "                                            <tr>" & vbCrLf & "                                                <td style=""width: 10%;"">" & vbCrLf & "                                                    Admit Date" & vbCrLf & "                                                </td>" & vbCrLf & "                                                <td style=""width: 10%;"">" & vbCrLf & "                                                    ")
            __ctrl.SetStaticString(11, vbCrLf & "                                                </td>" & vbCrLf & "                                            </tr>" & vbCrLf & "                                        </body>" & vbCrLf & "                                    ")
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control9
            Return __ctrl
        End Function

        Public Sub __DataBind__control9(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim Container As System.Web.UI.WebControls.RepeaterItem
            Dim target As System.Web.UI.DataBoundLiteralControl = CType(sender, System.Web.UI.DataBoundLiteralControl)
            Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
            target.SetDataBoundString(0, System.Convert.ToString(System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(Container.DataItem("PTC_PTNAME"), System.Globalization.CultureInfo.CurrentCulture)), System.Globalization.CultureInfo.CurrentCulture))
            target.SetDataBoundString(1, System.Convert.ToString(System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(Container.DataItem("PT_NO"), System.Globalization.CultureInfo.CurrentCulture)), System.Globalization.CultureInfo.CurrentCulture))
            target.SetDataBoundString(2, System.Convert.ToString(System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(Container.DataItem("IP_NO"), System.Globalization.CultureInfo.CurrentCulture)), System.Globalization.CultureInfo.CurrentCulture))
            target.SetDataBoundString(3, System.Convert.ToString(If(Not IsDBNull(Container.DataItem("OCCUPTYPE")), If(Container.DataItem("OCCUPTYPE") = "P", "Patient", "By Stander"), ""), System.Globalization.CultureInfo.CurrentCulture))
            target.SetDataBoundString(4, System.Convert.ToString(System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(Container.DataItem("SCC_DESC"), System.Globalization.CultureInfo.CurrentCulture)), System.Globalization.CultureInfo.CurrentCulture))
            target.SetDataBoundString(5, System.Convert.ToString(System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(Container.DataItem("PTC_SEX"), System.Globalization.CultureInfo.CurrentCulture)), System.Globalization.CultureInfo.CurrentCulture))
            target.SetDataBoundString(6, System.Convert.ToString(System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(Container.DataItem("AGE"), System.Globalization.CultureInfo.CurrentCulture)), System.Globalization.CultureInfo.CurrentCulture))
            target.SetDataBoundString(7, System.Convert.ToString(System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(Container.DataItem("PTC_LOADD1"), System.Globalization.CultureInfo.CurrentCulture)), System.Globalization.CultureInfo.CurrentCulture))
            target.SetDataBoundString(8, System.Convert.ToString(System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(Container.DataItem("PTC_LOADD2"), System.Globalization.CultureInfo.CurrentCulture)), System.Globalization.CultureInfo.CurrentCulture))
            target.SetDataBoundString(9, System.Convert.ToString(System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(Container.DataItem("PTC_LOADD3"), System.Globalization.CultureInfo.CurrentCulture)), System.Globalization.CultureInfo.CurrentCulture))
            target.SetDataBoundString(10, System.Convert.ToString(System.Web.UI.DataBinder.Eval(Container.DataItem, "IPD_DATE", "{0:dd/MM/yyyy}"), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control8(ByVal __ctrl As System.Web.UI.Control)
            Dim itemLiteral As System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control9()
            Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
            __parser.AddParsedSubObject(itemLiteral)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control10(ByVal __ctrl As System.Web.UI.Control)
            Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                        </table>" & vbCrLf & "                                    "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlrptBedDetails() As System.Web.UI.WebControls.Repeater
            Dim __ctrl As System.Web.UI.WebControls.Repeater
            __ctrl = New System.Web.UI.WebControls.Repeater()
            Me.rptBedDetails = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.HeaderTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control7))
            __ctrl.ItemTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control8))
            __ctrl.FooterTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control10))
            __ctrl.ID = "rptBedDetails"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control6(ByVal __ctrl As System.Web.UI.Control)
            Dim bedDetailsRepeater As System.Web.UI.WebControls.Repeater
            Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                <div class=""spacerdiv"">" & vbCrLf & "                                </div>" & vbCrLf & "                                "))
            bedDetailsRepeater = Me.__BuildControlrptBedDetails()
            __parser.AddParsedSubObject(bedDetailsRepeater)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                            "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlUpdatePanel3() As System.Web.UI.UpdatePanel
            Dim __ctrl As System.Web.UI.UpdatePanel
            __ctrl = New System.Web.UI.UpdatePanel()
            Me.UpdatePanel3 = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ContentTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control6))
            __ctrl.ID = "UpdatePanel3"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control12() As System.Web.UI.WebControls.ListItem
            Dim __ctrl As System.Web.UI.WebControls.ListItem
            __ctrl = New System.Web.UI.WebControls.ListItem()
            __ctrl.Text = "--Select--"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control11(ByVal __ctrl As System.Web.UI.WebControls.ListItemCollection)
            Dim selectItem As System.Web.UI.WebControls.ListItem = Me.__BuildControl__control12()
            __ctrl.Add(selectItem)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlDdlHospital() As System.Web.UI.WebControls.DropDownList
            Dim __ctrl As System.Web.UI.WebControls.DropDownList
            __ctrl = New System.Web.UI.WebControls.DropDownList()
            Me.DdlHospital = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "DdlHospital"
            CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "chooseCombo")
            __ctrl.Width = New System.Web.UI.WebControls.Unit(181.0R, System.Web.UI.WebControls.UnitType.Pixel)
            Me.__BuildControl__control11(__ctrl.Items)
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control14() As System.Web.UI.WebControls.ListItem
            Dim __ctrl As System.Web.UI.WebControls.ListItem
            __ctrl = New System.Web.UI.WebControls.ListItem()
            __ctrl.Text = "--Select--"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control13(ByVal __ctrl As System.Web.UI.WebControls.ListItemCollection)
            Dim selectItem As System.Web.UI.WebControls.ListItem = Me.__BuildControl__control14()
            __ctrl.Add(selectItem)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlDdlCounter() As System.Web.UI.WebControls.DropDownList
            Dim __ctrl As System.Web.UI.WebControls.DropDownList
            __ctrl = New System.Web.UI.WebControls.DropDownList()
            Me.DdlCounter = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "DdlCounter"
            CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "chooseCombo")
            __ctrl.Width = New System.Web.UI.WebControls.Unit(181.0R, System.Web.UI.WebControls.UnitType.Pixel)
            Me.__BuildControl__control13(__ctrl.Items)
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdhocod() As System.Web.UI.HtmlControls.HtmlInputHidden
            Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
            __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden()
            Me.hdhocod = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ID = "hdhocod"
            CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.Value = ""
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdcounter() As System.Web.UI.HtmlControls.HtmlInputHidden
            Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
            __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden()
            Me.hdcounter = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ID = "hdcounter"
            CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.Value = ""
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdblcode() As System.Web.UI.HtmlControls.HtmlInputHidden
            Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
            __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden()
            Me.hdblcode = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ID = "hdblcode"
            CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.Value = ""
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdopdcode() As System.Web.UI.HtmlControls.HtmlInputHidden
            Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
            __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden()
            Me.hdopdcode = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ID = "hdopdcode"
            CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.Value = ""
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdoutletname() As System.Web.UI.HtmlControls.HtmlInputHidden
            Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
            __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden()
            Me.hdoutletname = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ID = "hdoutletname"
            CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.Value = ""
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)
            Dim buttonPanel As System.Web.UI.UpdatePanel
            Dim outletNameField As System.Web.UI.HtmlControls.HtmlInputHidden
            Dim headerPanel, detailsPanel As System.Web.UI.UpdatePanel
            Dim hospitalList, counterList As System.Web.UI.WebControls.DropDownList
            Dim hospitalCodeField, counterField, billCodeField, opdCodeField As System.Web.UI.HtmlControls.HtmlInputHidden
            Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    <div id=""divLoadStatus"" class=""divLoadStatus"" style=""display: none;"">" & vbCrLf & "        Refreshing....</div>" & vbCrLf & "    <div id=""dvMain"" style=""width: 100%;"">" & vbCrLf & "        "))
            buttonPanel = Me.__BuildControlUpdatePanel2()
            __parser.AddParsedSubObject(buttonPanel)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(1267, 144, True))
            headerPanel = Me.__BuildControlUpdatePanel1()
            __parser.AddParsedSubObject(headerPanel)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </div>" & vbCrLf & "                <div class=""LGBorder"" style=""color: Black; width: 99.4%; margin-top: 5px; min-height: 280px;"">" & vbCrLf & "                    <div id=""DivBedDet"" style=""max-height: 215px; min-height: 215px;"">" & vbCrLf & "                        "))
            detailsPanel = Me.__BuildControlUpdatePanel3()
            __parser.AddParsedSubObject(detailsPanel)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(8869, 327, True))
            hospitalList = Me.__BuildControlDdlHospital()
            __parser.AddParsedSubObject(hospitalList)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td width=""20%"">" & vbCrLf & "                    Counter" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            counterList = Me.__BuildControlDdlCounter()
            __parser.AddParsedSubObject(counterList)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
            hospitalCodeField = Me.__BuildControlhdhocod()
            __parser.AddParsedSubObject(hospitalCodeField)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
            counterField = Me.__BuildControlhdcounter()
            __parser.AddParsedSubObject(counterField)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
            billCodeField = Me.__BuildControlhdblcode()
            __parser.AddParsedSubObject(billCodeField)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
            opdCodeField = Me.__BuildControlhdopdcode()
            __parser.AddParsedSubObject(opdCodeField)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
            outletNameField = Me.__BuildControlhdoutletname()
            __parser.AddParsedSubObject(outletNameField)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "        <table id=""tbloutlet"" width=""100%"">" & vbCrLf & "        </table>" & vbCrLf & "    </div>" & vbCrLf & "  " & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As casualty_bedstatus_aspx)
            __ctrl.Title = ""
            __ctrl.MasterPageFile = "~/Casualty/CasualtyHome.master"
            Me.InitializeCulture()
            Me.AddContentTemplate("Masterhead", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
            Me.AddContentTemplate("DoctorContentPlaceHolder", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
            Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(casualty_bedstatus_aspx.__stringResource, 0)
            Me.__BuildControlTree(Me)
            Me.AddWrappedFileDependencies(casualty_bedstatus_aspx.__fileDependencies)
            Me.Request.ValidateInput()
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return -701518436
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub

    End Class
End Namespace
