Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class theatre_theaterreception_aspx
        Inherits Global.Theatre_TheaterReception
        Implements System.Web.SessionState.IRequiresSessionState

        Private Shared __initialized As Boolean

        Private Shared __stringResource As Object

        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/Theatre/TheaterReception.aspx"
            If Not __initialized Then
                Dim dependencies(7) As String
                dependencies(0) = "~/Theatre/TheaterReception.aspx"
                dependencies(1) = "~/Theatre/TheatreMaster.master"
                dependencies(2) = "~/Theatre/TheatreMaster.master.vb"
                dependencies(3) = "~/UIComponents/Alerts.ascx"
                dependencies(4) = "~/UIComponents/Alerts.ascx.vb"
                dependencies(5) = "~/UIComponents/ToolBar.ascx"
                dependencies(6) = "~/UIComponents/ToolBar.ascx.vb"
                dependencies(7) = "~/Theatre/TheaterReception.aspx.vb"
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
        Private Sub __BuildControlContent1(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    " & vbCrLf & "    <style type=""text/css"">" & vbCrLf & " " & vbCrLf & "        .Datacount" & vbCrLf & "        {" & vbCrLf & "            position: absolute;" & vbCrLf & "            width:17px;" & vbCrLf & "            height:16px;" & vbCrLf & "          color: LightYellow;" & vbCrLf & vbCrLf & "            text-align: center;" & vbCrLf & "                vertical-align: baseline;" & vbCrLf & "             display:none;" & vbCrLf & "            font-size: 10px;" & vbCrLf & "            padding-top: 1px;" & vbCrLf & "            margin-left: -17px;" & vbCrLf & "            margin-top: -11px;" & vbCrLf & "            background-color: Red;" & vbCrLf & "            -webkit-border-radius: 11px;" & vbCrLf & "            -moz-border-radius: 11px;" & vbCrLf & "            border-radius: 11px;" & vbCrLf & "        }" & vbCrLf & "        .NewButton" & vbCrLf & "        {" & vbCrLf & "            font-size: 11px;" & vbCrLf & "            " & vbCrLf & "        }" & vbCrLf & "        .divLoadStatus" & vbCrLf & "        {" & vbCrLf & "              width:61%; margin-top:-3%;" & vbCrLf & "        }" & vbCrLf & "        " & vbCrLf & "    </style>" & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            <div style=""width: 61%; margin-top: -3%;"" class=""divNormalMessage"">" & vbCrLf & "                Processing.. Please Wait..." & vbCrLf & "            </div>" & vbCrLf & "        "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlUpdateProgress1() As UpdateProgress
            Dim ctrl As UpdateProgress = New UpdateProgress()
            Me.UpdateProgress1 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ProgressTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control2))
            ctrl.ID = "UpdateProgress1"
            ctrl.AssociatedUpdatePanelID = "UpdHome"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlBtnLoadHome() As HtmlInputButton
            Dim ctrl As HtmlInputButton = New HtmlInputButton()
            Me.BtnLoadHome = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "button")
            ctrl.ID = "BtnLoadHome"
            ctrl.Value = "nordevo"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "display: none;")
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhidLabBackDays() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            Me.hidLabBackDays = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidLabBackDays"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnshow() As HtmlInputButton
            Dim ctrl As HtmlInputButton = New HtmlInputButton()
            Me.btnshow = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "button")
            ctrl.ID = "btnshow"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "display: none;")
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As ListItem
            Dim item As ListItem = New ListItem()
            item.Value = "PW"
            item.Text = "Patient ID "
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As ListItem
            Dim item As ListItem = New ListItem()
            item.Value = "IP"
            item.Text = "IP #"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlcmbWiseSelection() As HtmlSelect
            Dim ctrl As HtmlSelect = New HtmlSelect()
            Me.cmbWiseSelection = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "cmbWiseSelection"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "Search")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 12%;")
            Dim patientItem As ListItem = Me.__BuildControl__control4()
            Dim ipItem As ListItem
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(patientItem)
            ipItem = Me.__BuildControl__control5()
            parser.AddParsedSubObject(ipItem)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtID() As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            Me.txtID = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtID"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "Search")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 14%;")
            CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Patient ID")
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhidID() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            Me.hidID = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidID"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtPtName() As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            Me.txtPtName = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtPtName"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "Search")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 14%;")
            CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Patient Name")
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtSurgon() As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            Me.txtSurgon = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtSurgon"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "Search")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 14%;")
            CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Doctor")
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhiddocode() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            Me.hiddocode = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hiddocode"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlchkShowAll() As HtmlInputCheckBox
            Dim ctrl As HtmlInputCheckBox = New HtmlInputCheckBox()
            Me.chkShowAll = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "vertical-align: middle; margin-left: 3px;")
            ctrl.ID = "chkShowAll"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnSearch() As HtmlInputButton
            Dim ctrl As HtmlInputButton = New HtmlInputButton()
            Me.btnSearch = ctrl
            ctrl.TemplateControl = Me
            ctrl.Name = "btnSearch"
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "button")
            ctrl.ID = "btnSearch"
            ctrl.Value = "Search"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton  BtnStyle")
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlimgClear() As HtmlInputButton
            Dim ctrl As HtmlInputButton = New HtmlInputButton()
            Me.imgClear = ctrl
            ctrl.TemplateControl = Me
            ctrl.Name = "imgClear"
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "button")
            ctrl.ID = "imgClear"
            ctrl.Value = "Clear"
            CType(ctrl, IAttributeAccessor).SetAttribute("title", "Clear Search")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton  BtnStyle")
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control6(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                <table>" & vbCrLf & "                                    <tr>" & vbCrLf & "                                        <th>#</th>" & vbCrLf & "                                        <th>Type</th>" & vbCrLf & "                                        <th>Patient ID</th>" & vbCrLf & "                                        <th>Name</th>" & vbCrLf & "                                        <th>Doctor</th>" & vbCrLf & "                                        <th>Theatre</th>" & vbCrLf & "                                        <th></th>" & vbCrLf & "                                        <th>Status</th>" & vbCrLf & "                                        <th></th>" & vbCrLf & "                                        <th></th>" & vbCrLf & "                                    </tr>" & vbCrLf & "                            "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As DataBoundLiteralControl
            Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
            ctrl.TemplateControl = Me
            ctrl.SetStaticString(0, vbCrLf & "                                <tr>" & vbCrLf & "                                    <td class=""Showbookingmenu"">" & vbCrLf & "                                        ")
            ctrl.SetStaticString(1, vbCrLf & "                                        ")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control8
            Return ctrl
        End Function

        Public Sub __DataBind__control8(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, System.Convert.ToString(Container.ItemIndex + 1, System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control9() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            ctrl.ID = "hidSlno"
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control9
            Return ctrl
        End Function

        Public Sub __DataBinding__control9(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = System.Convert.ToString(Container.ItemIndex + 1, System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control10() As DataBoundLiteralControl
            Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(3, 2)
            ctrl.TemplateControl = Me
            ctrl.SetStaticString(0, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td class=""Showbookingmenu"">" & vbCrLf & "                                        ")
            ctrl.SetStaticString(1, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td class=""Showbookingmenu"">" & vbCrLf & "                                        ")
            ctrl.SetStaticString(2, vbCrLf & "                                        ")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control10
            Return ctrl
        End Function

        Public Sub __DataBind__control10(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, System.Convert.ToString(If(Container.DataItem("TYP") = "I", "<div class='IPstyle Legend'>IP</div>", "<div class='OP Legend'>OP</div>"), System.Globalization.CultureInfo.CurrentCulture))
            target.SetDataBoundString(1, System.Convert.ToString(System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(Container.DataItem("pt_no"))), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control11() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            ctrl.ID = "hidPtno"
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control11
            Return ctrl
        End Function

        Public Sub __DataBinding__control11(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = System.Convert.ToString(Container.DataItem("pt_no"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control12() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            ctrl.ID = "hidTBSLNO"
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control12
            Return ctrl
        End Function

        Public Sub __DataBinding__control12(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = System.Convert.ToString(Container.DataItem("tb_slno"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control13() As DataBoundLiteralControl
            Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(4, 3)
            ctrl.TemplateControl = Me
            ctrl.SetStaticString(0, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td class=""Showbookingmenu"" style=""max-width: 150px; text-overflow: ellipsis; overflow: hidden;" & vbCrLf & "                                        white-space: nowrap;"" title='")
            ctrl.SetStaticString(1, "'>" & vbCrLf & "                                        ")
            ctrl.SetStaticString(2, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td class=""Showbookingmenu"">" & vbCrLf & "                                        ")
            ctrl.SetStaticString(3, vbCrLf & "                                        ")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control13
            Return ctrl
        End Function

        Public Sub __DataBind__control13(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, System.Convert.ToString(System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(Container.DataItem("ptc_ptname"))), System.Globalization.CultureInfo.CurrentCulture))
            target.SetDataBoundString(1, System.Convert.ToString(System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(Container.DataItem("ptc_ptname"))), System.Globalization.CultureInfo.CurrentCulture))
            target.SetDataBoundString(2, System.Convert.ToString(System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(Container.DataItem("SHORTNAME"))), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control14() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            ctrl.ID = "hidIPNO"
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control14
            Return ctrl
        End Function

        Public Sub __DataBinding__control14(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = System.Convert.ToString(Container.DataItem("ip_no"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control15() As DropDownList
            Dim ctrl As DropDownList = New DropDownList()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "ddltheatre"
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", "width: 40%;")
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control16() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            ctrl.ID = "hidthcode"
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control16
            Return ctrl
        End Function

        Public Sub __DataBinding__control16(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = System.Convert.ToString(Container.DataItem("TH_CODE"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control17() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            ctrl.ID = "hidtdcdesc"
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control17
            Return ctrl
        End Function

        Public Sub __DataBinding__control17(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = System.Convert.ToString(Container.DataItem("TDC_DESC"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control18() As CheckBox
            Dim ctrl As CheckBox = New CheckBox()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", "margin-right: 18px;")
            ctrl.ID = "chkshortname"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control19() As DataBoundLiteralControl
            Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(11, 10)
            ctrl.TemplateControl = Me
            ctrl.SetStaticString(0, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td>" & vbCrLf & "                                        <div title=""Theatre not booked"" class=""Legend"" style='")
            ctrl.SetStaticString(1, "'>" & vbCrLf & "                                            NB" & vbCrLf & "                                        </div>" & vbCrLf & "                                        <img src='img/booked.png' alt='booked image' title='Theatre Booked' style='")
            ctrl.SetStaticString(2, "' />" & vbCrLf & "                                        <img src=""img/Arrived.png"" title=""Arrived"" style='")
            ctrl.SetStaticString(3, "' />" & vbCrLf & "                                        <img src=""img/preoperative.png"" title=""Pre OP"" style='")
            ctrl.SetStaticString(4, "' />" & vbCrLf & "                                        <img src=""img/Anesthesia.png"" title=""Anesthesia Started"" style='")
            ctrl.SetStaticString(5, "' />" & vbCrLf & "                                        <img src=""img/Surgery.png"" title=""Surgery Started"" style='")
            ctrl.SetStaticString(6, "' />" & vbCrLf & "                                        <img src=""img/SurgeryCompleted.png"" title=""Surgery End"" style='")
            ctrl.SetStaticString(7, "' />" & vbCrLf & "                                        <img src=""img/Postoperative.png"" title=""Post OP"" style='")
            ctrl.SetStaticString(8, "' />" & vbCrLf & "                                        <img src=""img/Anesthesia.png"" title=""Anesthesia End"" style='")
            ctrl.SetStaticString(9, "' />" & vbCrLf & "                                        <img src=""../img/visit.png"" title=""Out"" style='")
            ctrl.SetStaticString(10, "' />" & vbCrLf & "                                    </td>" & vbCrLf & "                                    <td>" & vbCrLf & "                                        ")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control19
            Return ctrl
        End Function

        Public Sub __DataBind__control19(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, System.Convert.ToString(If(IsDBNull(Container.DataItem("TB_SLNO")), "height: 16px; cursor: default;width:20px !imporatnt;background: #fd2828;font-weight: bold;", "display:none;"), System.Globalization.CultureInfo.CurrentCulture))
            target.SetDataBoundString(1, System.Convert.ToString(If(Not IsDBNull(Container.DataItem("TB_SLNO")) AndAlso IsDBNull(Container.DataItem("TDC_DESC")), "height: 16px; cursor: default;", "display:none;"), System.Globalization.CultureInfo.CurrentCulture))
            target.SetDataBoundString(2, System.Convert.ToString(If(Not IsDBNull(Container.DataItem("TDC_DESC")) AndAlso Container.DataItem("TDC_DESC") = "IN", "height: 16px; cursor: default;", "display:none;"), System.Globalization.CultureInfo.CurrentCulture))
            target.SetDataBoundString(3, System.Convert.ToString(If(Not IsDBNull(Container.DataItem("TDC_DESC")) AndAlso Container.DataItem("TDC_DESC") = "PREOP", "height: 16px; cursor: default;", "display:none;"), System.Globalization.CultureInfo.CurrentCulture))
            target.SetDataBoundString(4, System.Convert.ToString(If(Not IsDBNull(Container.DataItem("TDC_DESC")) AndAlso Container.DataItem("TDC_DESC") = "ANESTHESIASTART", "height: 16px; cursor: default;", "display:none;"), System.Globalization.CultureInfo.CurrentCulture))
            target.SetDataBoundString(5, System.Convert.ToString(If(Not IsDBNull(Container.DataItem("TDC_DESC")) AndAlso Container.DataItem("TDC_DESC") = "SURGERYSTART", "height: 16px; cursor: default;", "display:none;"), System.Globalization.CultureInfo.CurrentCulture))
            target.SetDataBoundString(6, System.Convert.ToString(If(Not IsDBNull(Container.DataItem("TDC_DESC")) AndAlso Container.DataItem("TDC_DESC") = "SURGERYEND", "height: 16px; cursor: default;", "display:none;"), System.Globalization.CultureInfo.CurrentCulture))
            target.SetDataBoundString(7, System.Convert.ToString(If(Not IsDBNull(Container.DataItem("TDC_DESC")) AndAlso Container.DataItem("TDC_DESC") = "POSTOP", "height: 16px; cursor: default;", "display:none;"), System.Globalization.CultureInfo.CurrentCulture))
            target.SetDataBoundString(8, System.Convert.ToString(If(Not IsDBNull(Container.DataItem("TDC_DESC")) AndAlso Container.DataItem("TDC_DESC") = "ANESTHESIAEND", "height: 16px; cursor: default;", "display:none;"), System.Globalization.CultureInfo.CurrentCulture))
            target.SetDataBoundString(9, System.Convert.ToString(If(Not IsDBNull(Container.DataItem("TDC_DESC")) AndAlso Container.DataItem("TDC_DESC") = "OUT", "height: 16px; cursor: default;", "display:none;"), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control20() As HtmlInputButton
            Dim ctrl As HtmlInputButton = New HtmlInputButton()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "button")
            ctrl.ID = "BtnArrive"
            ctrl.Value = "IN"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
            CType(ctrl, IAttributeAccessor).SetAttribute("onclick", "ConfirmApproval(this);")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control20
            Return ctrl
        End Function

        Public Sub __DataBinding__control20(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As HtmlInputButton = CType(sender, HtmlInputButton)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            CType(target, IAttributeAccessor).SetAttribute("style", System.Convert.ToString(If(Not IsDBNull(Container.DataItem("TDC_DESC")), "display:none;", "display:inline;"), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control21() As HtmlInputButton
            Dim ctrl As HtmlInputButton = New HtmlInputButton()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "button")
            ctrl.ID = "btnRevert"
            ctrl.Value = "Revert"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
            CType(ctrl, IAttributeAccessor).SetAttribute("onclick", "ConfirmRevert(this);")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control21
            Return ctrl
        End Function

        Public Sub __DataBinding__control21(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As HtmlInputButton = CType(sender, HtmlInputButton)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            CType(target, IAttributeAccessor).SetAttribute("style", System.Convert.ToString(If(Not IsDBNull(Container.DataItem("TDC_DESC")) AndAlso Container.DataItem("TDC_DESC").toupper = "IN" AndAlso Me.hdnRevertRight.Value = "Y", "display: inline;", "display:none;"), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control7(ByVal __ctrl As Control)
            Dim rowNumberLiteral As DataBoundLiteralControl = Me.__BuildControl__control8()
            Dim tdcDescHidden As HtmlInputHidden
            Dim shortNameCheck As CheckBox
            Dim statusLiteral As DataBoundLiteralControl
            Dim arriveButton, revertButton As HtmlInputButton
            Dim slnoHidden As HtmlInputHidden
            Dim typeLiteral As DataBoundLiteralControl
            Dim ptNoHidden, tbSlnoHidden As HtmlInputHidden
            Dim nameLiteral As DataBoundLiteralControl
            Dim ipNoHidden As HtmlInputHidden
            Dim theatreList As DropDownList
            Dim thCodeHidden As HtmlInputHidden
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(rowNumberLiteral)
            slnoHidden = Me.__BuildControl__control9()
            parser.AddParsedSubObject(slnoHidden)
            typeLiteral = Me.__BuildControl__control10()
            parser.AddParsedSubObject(typeLiteral)
            ptNoHidden = Me.__BuildControl__control11()
            parser.AddParsedSubObject(ptNoHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            tbSlnoHidden = Me.__BuildControl__control12()
            parser.AddParsedSubObject(tbSlnoHidden)
            nameLiteral = Me.__BuildControl__control13()
            parser.AddParsedSubObject(nameLiteral)
            ipNoHidden = Me.__BuildControl__control14()
            parser.AddParsedSubObject(ipNoHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td>" & vbCrLf & "                                        "))
            theatreList = Me.__BuildControl__control15()
            parser.AddParsedSubObject(theatreList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            thCodeHidden = Me.__BuildControl__control16()
            parser.AddParsedSubObject(thCodeHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            tdcDescHidden = Me.__BuildControl__control17()
            parser.AddParsedSubObject(tdcDescHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td>" & vbCrLf & "                                        "))
            shortNameCheck = Me.__BuildControl__control18()
            parser.AddParsedSubObject(shortNameCheck)
            statusLiteral = Me.__BuildControl__control19()
            parser.AddParsedSubObject(statusLiteral)
            arriveButton = Me.__BuildControl__control20()
            parser.AddParsedSubObject(arriveButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        " & vbCrLf & "                                    </td>" & vbCrLf & "                                    <td>" & vbCrLf & "                                        "))
            revertButton = Me.__BuildControl__control21()
            parser.AddParsedSubObject(revertButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        " & vbCrLf & "                                    </td>" & vbCrLf & "                                </tr>" & vbCrLf & "                            "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control22(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </table>" & vbCrLf & "                            "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlrptBookingList() As Repeater
            Dim ctrl As Repeater = New Repeater()
            Me.rptBookingList = ctrl
            ctrl.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control6))
            ctrl.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control7))
            ctrl.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control22))
            ctrl.ID = "rptBookingList"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtRevertReason() As HtmlTextArea
            Dim ctrl As HtmlTextArea = New HtmlTextArea()
            Me.txtRevertReason = ctrl
            ctrl.ID = "txtRevertReason"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "Mandatory")
            CType(ctrl, IAttributeAccessor).SetAttribute("maxlength", "500")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 97%;" & vbCrLf & "                                    margin-top: 1%;")
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnRevertRemarks() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            Me.hdnRevertRemarks = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnRevertRemarks"
            ctrl.Value = ""
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlDivRevert() As HtmlGenericControl
            Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
            Me.DivRevert = ctrl
            ctrl.ID = "DivRevert"
            CType(ctrl, IAttributeAccessor).SetAttribute("title", "Confirmation")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "display: none;")
            Dim reasonText As HtmlTextArea
            Dim remarksHidden As HtmlInputHidden
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            <div>" & vbCrLf & "                                <lable id=""lblreverthead"">Reason</lable>" & vbCrLf & "                                "))
            reasonText = Me.__BuildControltxtRevertReason()
            parser.AddParsedSubObject(reasonText)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            remarksHidden = Me.__BuildControlhdnRevertRemarks()
            parser.AddParsedSubObject(remarksHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </div>" & vbCrLf & "                        "))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnRevertRight() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            Me.hdnRevertRight = ctrl
            ctrl.ID = "hdnRevertRight"
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlDivRepeater() As HtmlGenericControl
            Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
            Me.DivRepeater = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "DivRepeater"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 100%; padding-top: 1px;")
            Dim bookingRepeater As Repeater
            Dim revertDiv As HtmlGenericControl
            Dim revertRightHidden As HtmlInputHidden
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            bookingRepeater = Me.__BuildControlrptBookingList()
            parser.AddParsedSubObject(bookingRepeater)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            revertDiv = Me.__BuildControlDivRevert()
            parser.AddParsedSubObject(revertDiv)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            revertRightHidden = Me.__BuildControlhdnRevertRight()
            parser.AddParsedSubObject(revertRightHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlSpnVip() As HtmlGenericControl
            Dim ctrl As HtmlGenericControl = New HtmlGenericControl("span")
            Me.SpnVip = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "SpnVip"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "Datacount")
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("10"))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlSpnVVip() As HtmlGenericControl
            Dim ctrl As HtmlGenericControl = New HtmlGenericControl("span")
            Me.SpnVVip = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "SpnVVip"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "Datacount")
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("10"))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlSpnOp() As HtmlGenericControl
            Dim ctrl As HtmlGenericControl = New HtmlGenericControl("span")
            Me.SpnOp = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "SpnOp"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "margin-top: -19px; margin-left: 8px;")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "Datacount")
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("10"))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlSpnIp() As HtmlGenericControl
            Dim ctrl As HtmlGenericControl = New HtmlGenericControl("span")
            Me.SpnIp = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "SpnIp"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "Datacount")
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("10"))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlimgEmergency() As HtmlImage
            Dim ctrl As HtmlImage = New HtmlImage()
            Me.imgEmergency = ctrl
            ctrl.TemplateControl = Me
            ctrl.Alt = ""
            ctrl.Src = "../Img/Emergency.png"
            CType(ctrl, IAttributeAccessor).SetAttribute("title", "Emergency")
            ctrl.ID = "imgEmergency"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "float: left; cursor: default;")
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlSpnEmerg() As HtmlGenericControl
            Dim ctrl As HtmlGenericControl = New HtmlGenericControl("span")
            Me.SpnEmerg = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "SpnEmerg"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "Datacount")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "margin-left: -5px; margin-top: -11px;" & vbCrLf & "                        cursor: default;")
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("10"))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhidFRMdt() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            Me.hidFRMdt = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "hidFRMdt"
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.Value = ""
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhidTOdt() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            Me.hidTOdt = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "hidTOdt"
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.Value = ""
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhidfilter() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            Me.hidfilter = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "hidfilter"
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.Value = ""
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnRefreshs() As HtmlInputButton
            Dim ctrl As HtmlInputButton = New HtmlInputButton()
            Me.btnRefreshs = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "button")
            ctrl.ID = "btnRefreshs"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "display: none;")
            ctrl.Value = "Refresh"
            ctrl.ClientIDMode = ClientIDMode.Static
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control3(ByVal __ctrl As Control)
            Dim loadHomeButton As HtmlInputButton
            Dim showAllCheck As HtmlInputCheckBox
            Dim searchButton, clearButton As HtmlInputButton
            Dim repeaterDiv, vipSpan, vvipSpan, opSpan, ipSpan As HtmlGenericControl
            Dim emergencyImage As HtmlImage
            Dim emergencySpan As HtmlGenericControl
            Dim labBackDaysHidden, fromDateHidden, toDateHidden, filterHidden As HtmlInputHidden
            Dim refreshButton, showButton As HtmlInputButton
            Dim wiseSelection As HtmlSelect
            Dim idText As HtmlInputText
            Dim idHidden As HtmlInputHidden
            Dim patientNameText, surgeonText As HtmlInputText
            Dim doctorCodeHidden As HtmlInputHidden
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            <div id=""divLoadStatus"" class=""divLoadStatus"" style=""display: none;"">" & vbCrLf & "                Refreshing...." & vbCrLf & "            </div>" & vbCrLf & "            "))
            loadHomeButton = Me.__BuildControlBtnLoadHome()
            parser.AddParsedSubObject(loadHomeButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
            labBackDaysHidden = Me.__BuildControlhidLabBackDays()
            parser.AddParsedSubObject(labBackDaysHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
            showButton = Me.__BuildControlbtnshow()
            parser.AddParsedSubObject(showButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            <div class=""groupbox topFix"">" & vbCrLf & "                <fieldset style=""margin-top: -13px; background: #000"">" & vbCrLf & "                    <legend style=""background-color: #6dd8ea; border-radius: 0px; box-shadow: 0px 0px 3px #6dd8ea;" & vbCrLf & "                        font-size: inherit; font-weight: bold; width: unset"">Search </legend>" & vbCrLf & "                </fieldset>" & vbCrLf & "                <div class=""Row"" style=""padding-top: 2%; cursor: default; margin-bottom: 7px"">" & vbCrLf & "                        "))
            wiseSelection = Me.__BuildControlcmbWiseSelection()
            parser.AddParsedSubObject(wiseSelection)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            idText = Me.__BuildControltxtID()
            parser.AddParsedSubObject(idText)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            idHidden = Me.__BuildControlhidID()
            parser.AddParsedSubObject(idHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            patientNameText = Me.__BuildControltxtPtName()
            parser.AddParsedSubObject(patientNameText)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            surgeonText = Me.__BuildControltxtSurgon()
            parser.AddParsedSubObject(surgeonText)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            doctorCodeHidden = Me.__BuildControlhiddocode()
            parser.AddParsedSubObject(doctorCodeHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            showAllCheck = Me.__BuildControlchkShowAll()
            parser.AddParsedSubObject(showAllCheck)
            parser.AddParsedSubObject(New LiteralControl("<label for=""chkShowAll"" style=""vertical-align: middle; margin-left: 3px;"">Show" & vbCrLf & "                                All Patient</label>" & vbCrLf & "                        "))
            searchButton = Me.__BuildControlbtnSearch()
            parser.AddParsedSubObject(searchButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            clearButton = Me.__BuildControlimgClear()
            parser.AddParsedSubObject(clearButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </div>" & vbCrLf & "                </div>" & vbCrLf & "                <div id=""DivContent"" style=""position: relative; float: left; width: 100%;"">" & vbCrLf & "                    "))
            repeaterDiv = Me.__BuildControlDivRepeater()
            parser.AddParsedSubObject(repeaterDiv)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            vipSpan = Me.__BuildControlSpnVip()
            parser.AddParsedSubObject(vipSpan)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </div>" & vbCrLf & "                <div style=""cursor: default;"" id=""DivVvip"" class=""vvipStyle Legend LGShadow"">" & vbCrLf & "                    VVIP"))
            vvipSpan = Me.__BuildControlSpnVVip()
            parser.AddParsedSubObject(vvipSpan)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </div>" & vbCrLf & "                <div style=""cursor: default;"" id=""DivOP"" class=""OP Legend LGShadow"">" & vbCrLf & "                    OP"))
            opSpan = Me.__BuildControlSpnOp()
            parser.AddParsedSubObject(opSpan)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </div>" & vbCrLf & "                <div style=""cursor: default;"" id=""DivIP"" class=""IP Legend LGShadow"">" & vbCrLf & "                    IP"))
            ipSpan = Me.__BuildControlSpnIp()
            parser.AddParsedSubObject(ipSpan)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </div>" & vbCrLf & "                <div id=""DivEmrgency"" style=""padding-top: 4px; cursor: default;"">" & vbCrLf & "                    "))
            emergencyImage = Me.__BuildControlimgEmergency()
            parser.AddParsedSubObject(emergencyImage)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            emergencySpan = Me.__BuildControlSpnEmerg()
            parser.AddParsedSubObject(emergencySpan)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </div>" & vbCrLf & "            "))
            fromDateHidden = Me.__BuildControlhidFRMdt()
            parser.AddParsedSubObject(fromDateHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
            toDateHidden = Me.__BuildControlhidTOdt()
            parser.AddParsedSubObject(toDateHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
            filterHidden = Me.__BuildControlhidfilter()
            parser.AddParsedSubObject(filterHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
            refreshButton = Me.__BuildControlbtnRefreshs()
            parser.AddParsedSubObject(refreshButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlUpdHome() As UpdatePanel
            Dim ctrl As UpdatePanel = New UpdatePanel()
            Me.UpdHome = ctrl
            ctrl.TemplateControl = Me
            ctrl.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control3))
            ctrl.ID = "UpdHome"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(ByVal __ctrl As Control)
            Dim progress As UpdateProgress
            Dim homePanel As UpdatePanel
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            progress = Me.__BuildControlUpdateProgress1()
            parser.AddParsedSubObject(progress)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            homePanel = Me.__BuildControlUpdHome()
            parser.AddParsedSubObject(homePanel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <script type=""text/javascript"" src=""TheaterReception.js""></script>" & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As theatre_theaterreception_aspx)
            __ctrl.Title = ""
            __ctrl.MasterPageFile = "~/Theatre/TheatreMaster.master"
            Me.InitializeCulture()
            Me.AddContentTemplate("head", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
            Me.AddContentTemplate("ContentPlaceHolder1", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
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
            Return -129813185
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
