<%@ Page Title="" Language="VB" MasterPageFile="~/Theatre/TheatreMaster.master"
    AutoEventWireup="false" CodeFile="TheaterReception.aspx.vb" Inherits="Theatre_TheaterReception"
    %>

<asp:Content runat="server" ID="Content1" ContentPlaceHolderID="head">
    
    <style type="text/css">
 
        .Datacount
        {
            position: absolute;
            width:17px;
            height:16px;
          color: LightYellow;

            text-align: center;
                vertical-align: baseline;
             display:none;
            font-size: 10px;
            padding-top: 1px;
            margin-left: -17px;
            margin-top: -11px;
            background-color: Red;
            -webkit-border-radius: 11px;
            -moz-border-radius: 11px;
            border-radius: 11px;
        }
        .NewButton
        {
            font-size: 11px;
            
        }
        .divLoadStatus
        {
              width:61%; margin-top:-3%;
        }
        
    </style>
</asp:Content>
<asp:Content runat="server" ID="Content2" ContentPlaceHolderID="ContentPlaceHolder1">
    <asp:UpdateProgress runat="server" ID="UpdateProgress1" AssociatedUpdatePanelID="UpdHome">
        <ProgressTemplate>
            <div style="width: 61%; margin-top: -3%;" class="divNormalMessage">
                Processing.. Please Wait...
            </div>
        </ProgressTemplate>
    </asp:UpdateProgress>
    <asp:UpdatePanel runat="server" ID="UpdHome">
        <ContentTemplate>
            <div id="divLoadStatus" class="divLoadStatus" style="display: none;">
                Refreshing....
            </div>
            <input type="button" id="BtnLoadHome" runat="server" value="nordevo" class="NewButton" style="display: none;" />
            <input type="hidden" id="hidLabBackDays" runat="server" />
            <input type="button" id="btnshow" runat="server" style="display: none;" />
            <div class="groupbox topFix">
                <fieldset style="margin-top: -13px; background: #000">
                    <legend style="background-color: #6dd8ea; border-radius: 0px; box-shadow: 0px 0px 3px #6dd8ea;
                        font-size: inherit; font-weight: bold; width: unset">Search </legend>
                </fieldset>
                <div class="Row" style="padding-top: 2%; cursor: default; margin-bottom: 7px">
                        <select id="cmbWiseSelection" runat="server" class="Search" style="width: 12%;">
                            <option value="PW">Patient ID </option>
                            <option value="IP">IP #</option>
                        </select>
                        <input type="text" id="txtID" runat="server" class="Search" style="width: 14%;" placeholder="Patient ID" />
                        <input type="hidden" id="hidID" runat="server" />
                        <input type="text" id="txtPtName" runat="server" class="Search" style="width: 14%;" placeholder="Patient Name" />
                        <input type="text" id="txtSurgon" runat="server" class="Search" style="width: 14%;" placeholder="Doctor" />
                        <input type="hidden" id="hiddocode" runat="server" />
                        <input type="checkbox" style="vertical-align: middle; margin-left: 3px;" id="chkShowAll" runat="server" /><label for="chkShowAll" style="vertical-align: middle; margin-left: 3px;">Show
                                All Patient</label>
                        <input name="btnSearch" type="button" id="btnSearch" runat="server" value="Search" class="NewButton  BtnStyle" />
                        <input name="imgClear" type="button" id="imgClear" runat="server" value="Clear" title="Clear Search" class="NewButton  BtnStyle" />
                    </div>
                </div>
                <div id="DivContent" style="position: relative; float: left; width: 100%;">
                    <div id="DivRepeater" runat="server" style="width: 100%; padding-top: 1px;">
                        <asp:Repeater ID="rptBookingList" runat="server">
                            <HeaderTemplate>
                                <table>
                                    <tr>
                                        <th>#</th>
                                        <th>Type</th>
                                        <th>Patient ID</th>
                                        <th>Name</th>
                                        <th>Doctor</th>
                                        <th>Theatre</th>
                                        <th></th>
                                        <th>Status</th>
                                        <th></th>
                                        <th></th>
                                    </tr>
                            </HeaderTemplate>
                            <ItemTemplate>
                                <tr>
                                    <td class="Showbookingmenu">
                                        <%# Container.ItemIndex + 1 %>
                                        <input id="hidSlno" type="hidden" runat="server" value='<%# Container.ItemIndex + 1 %>' />
                                    </td>
                                    <td class="Showbookingmenu">
                                        <%# If(Container.DataItem("TYP") = "I", "<div class='IPstyle Legend'>IP</div>", "<div class='OP Legend'>OP</div>") %>
                                    </td>
                                    <td class="Showbookingmenu">
                                        <%# HttpUtility.HtmlEncode(Convert.ToString(Container.DataItem("pt_no"))) %>
                                        <input id="hidPtno" type="hidden" runat="server" value='<%# Container.DataItem("pt_no") %>' />
                                        <input id="hidTBSLNO" type="hidden" runat="server" value='<%# Container.DataItem("tb_slno") %>' />
                                    </td>
                                    <td class="Showbookingmenu" style="max-width: 150px; text-overflow: ellipsis; overflow: hidden;
                                        white-space: nowrap;" title='<%# HttpUtility.HtmlEncode(Convert.ToString(Container.DataItem("ptc_ptname"))) %>'>
                                        <%# HttpUtility.HtmlEncode(Convert.ToString(Container.DataItem("ptc_ptname"))) %>
                                    </td>
                                    <td class="Showbookingmenu">
                                        <%# HttpUtility.HtmlEncode(Convert.ToString(Container.DataItem("SHORTNAME"))) %>
                                        <input id="hidIPNO" type="hidden" runat="server" value='<%# Container.DataItem("ip_no") %>' />
                                    </td>
                                    <td>
                                        <asp:DropDownList runat="server" ID="ddltheatre" Style="width: 40%;">
                                        </asp:DropDownList>
                                        <input id="hidthcode" type="hidden" runat="server" value='<%# Container.DataItem("TH_CODE") %>' />
                                        <input id="hidtdcdesc" type="hidden" runat="server" value='<%# Container.DataItem("TDC_DESC") %>' />
                                    </td>
                                    <td>
                                        <asp:CheckBox runat="server" Style="margin-right: 18px;" ID="chkshortname" />
                                    </td>
                                    <td>
                                        <div title="Theatre not booked" class="Legend" style='<%# If(IsDBNull(Container.DataItem("TB_SLNO")), "height: 16px; cursor: default;width:20px !imporatnt;background: #fd2828;font-weight: bold;", "display:none;") %>'>
                                            NB
                                        </div>
                                        <img src='img/booked.png' alt='booked image' title='Theatre Booked' style='<%# If(Not IsDBNull(Container.DataItem("TB_SLNO")) AndAlso IsDBNull(Container.DataItem("TDC_DESC")), "height: 16px; cursor: default;", "display:none;") %>' />
                                        <img src="img/Arrived.png" title="Arrived" style='<%# If(Not IsDBNull(Container.DataItem("TDC_DESC")) AndAlso Container.DataItem("TDC_DESC") = "IN", "height: 16px; cursor: default;", "display:none;") %>' />
                                        <img src="img/preoperative.png" title="Pre OP" style='<%# If(Not IsDBNull(Container.DataItem("TDC_DESC")) AndAlso Container.DataItem("TDC_DESC") = "PREOP", "height: 16px; cursor: default;", "display:none;") %>' />
                                        <img src="img/Anesthesia.png" title="Anesthesia Started" style='<%# If(Not IsDBNull(Container.DataItem("TDC_DESC")) AndAlso Container.DataItem("TDC_DESC") = "ANESTHESIASTART", "height: 16px; cursor: default;", "display:none;") %>' />
                                        <img src="img/Surgery.png" title="Surgery Started" style='<%# If(Not IsDBNull(Container.DataItem("TDC_DESC")) AndAlso Container.DataItem("TDC_DESC") = "SURGERYSTART", "height: 16px; cursor: default;", "display:none;") %>' />
                                        <img src="img/SurgeryCompleted.png" title="Surgery End" style='<%# If(Not IsDBNull(Container.DataItem("TDC_DESC")) AndAlso Container.DataItem("TDC_DESC") = "SURGERYEND", "height: 16px; cursor: default;", "display:none;") %>' />
                                        <img src="img/Postoperative.png" title="Post OP" style='<%# If(Not IsDBNull(Container.DataItem("TDC_DESC")) AndAlso Container.DataItem("TDC_DESC") = "POSTOP", "height: 16px; cursor: default;", "display:none;") %>' />
                                        <img src="img/Anesthesia.png" title="Anesthesia End" style='<%# If(Not IsDBNull(Container.DataItem("TDC_DESC")) AndAlso Container.DataItem("TDC_DESC") = "ANESTHESIAEND", "height: 16px; cursor: default;", "display:none;") %>' />
                                        <img src="../img/visit.png" title="Out" style='<%# If(Not IsDBNull(Container.DataItem("TDC_DESC")) AndAlso Container.DataItem("TDC_DESC") = "OUT", "height: 16px; cursor: default;", "display:none;") %>' />
                                    </td>
                                    <td>
                                        <input type="button" id="BtnArrive" runat="server" value="IN" class="NewButton" style='<%# If(Not IsDBNull(Container.DataItem("TDC_DESC")), "display:none;", "display:inline;") %>'
                                            onclick="ConfirmApproval(this);" />
                                        
                                    </td>
                                    <td>
                                        <input type="button" id="btnRevert" runat="server" value="Revert" class="NewButton"
                                            style='<%# If(Not IsDBNull(Container.DataItem("TDC_DESC")) AndAlso Container.DataItem("TDC_DESC").toupper = "IN" AndAlso hdnRevertRight.Value = "Y", "display: inline;", "display:none;") %>'
                                            onclick="ConfirmRevert(this);" />
                                        
                                    </td>
                                </tr>
                            </ItemTemplate>
                            <FooterTemplate>
                                </table>
                            </FooterTemplate>
                        </asp:Repeater>
                        <div id="DivRevert" runat="server" title="Confirmation" style="display: none;">
                            <div>
                                <lable id="lblreverthead">Reason</lable>
                                <textarea id="txtRevertReason" runat="server" class="Mandatory" maxlength="500" style="width: 97%;
                                    margin-top: 1%;"></textarea>
                                <input type="hidden" id="hdnRevertRemarks" runat="server" value="" />
                            </div>
                        </div>
                        <input id="hdnRevertRight" type="hidden" runat="server" />
                    </div>
                    <span id="SpnVip" runat="server" style="" class="Datacount">10</span>
                </div>
                <div style="cursor: default;" id="DivVvip" class="vvipStyle Legend LGShadow">
                    VVIP<span id="SpnVVip" runat="server" style="" class="Datacount">10</span>
                </div>
                <div style="cursor: default;" id="DivOP" class="OP Legend LGShadow">
                    OP<span id="SpnOp" runat="server" style="margin-top: -19px; margin-left: 8px;" class="Datacount">10</span>
                </div>
                <div style="cursor: default;" id="DivIP" class="IP Legend LGShadow">
                    IP<span id="SpnIp" runat="server" style="" class="Datacount">10</span>
                </div>
                <div id="DivEmrgency" style="padding-top: 4px; cursor: default;">
                    <img alt="" src="../Img/Emergency.png" title="Emergency" id="imgEmergency" runat="server" style="float: left; cursor: default;" />
                    <span id="SpnEmerg" runat="server" class="Datacount" style="margin-left: -5px; margin-top: -11px;
                        cursor: default;">10</span>
                </div>
            <input id="hidFRMdt" type="hidden" runat="server" value="" />
            <input id="hidTOdt" type="hidden" runat="server" value="" />
            <input id="hidfilter" type="hidden" runat="server" value="" />
            <input type="button" id="btnRefreshs" runat="server" style="display: none;" value="Refresh" ClientIDMode="Static" />
        </ContentTemplate>
    </asp:UpdatePanel>
    <script type="text/javascript" src="TheaterReception.js"></script>
</asp:Content>
