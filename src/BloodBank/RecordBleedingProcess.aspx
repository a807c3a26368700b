<%@ Page Language="VB" AutoEventWireup="false" CodeFile="RecordBleedingProcess.aspx.vb" Inherits="BloodBank_RecordBleedingProcess" %>

<!DOCTYPE html PUBLIC "-//W3C//DTD XHTML 1.0 Transitional//EN" "http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd">
<html xmlns="http://www.w3.org/1999/xhtml">
<head runat="server">
    <title>Blood Bank :: Bleeding Entry Selection</title>
    <link rel="shortcut icon" href="../Img/favicon.ico" />
    <link rel="stylesheet" type="text/css" href="../css/EMRStyle.css" />
    <link rel="stylesheet" type="text/css" href="../css/StatusMenuCss/StatusMenu.css" />
    <link rel="stylesheet" type="text/css" href="../CSS/EMRPatientRecord.css" />
    <link rel="stylesheet" href="../jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css" />
    <script language="javascript" type="text/javascript" src="../jqueryui/js/jquery-1.11.1.min.js"></script>

     <script language="javascript" type="text/javascript" src="../jqueryui/js/jquery.min.js"></script>

    <script language="javascript" type="text/javascript" src="../jqueryui/js/jquery.dataTables.min.js"></script>

    <script language="javascript" type="text/javascript">
        // Shows one tab: its header gets "active" and its contents "tab_contents_active".
        function showTab(header, contents) {
            $('#LiOne, #LiTwo').removeClass('active');
            $('#tab_5_contents, #tab_grid_contents').removeClass('tab_contents_active');
            $(header).addClass('active');
            $(contents).addClass('tab_contents_active');
        }

        // A click on a tab's header shows its tab. On load, the tab shown is the one that holds the
        // panel that the server left visible: the approved donors (PRLeftDiv), else the bleeded donors.
        function loadTabs() {
            $('#LiOne').click(function () { showTab('#LiOne', '#tab_5_contents'); });
            $('#LiTwo').click(function () { showTab('#LiTwo', '#tab_grid_contents'); });
            if ($('#PRLeftDiv').length > 0) {
                showTab('#LiOne', '#tab_5_contents');
            } else {
                showTab('#LiTwo', '#tab_grid_contents');
            }
        }

        function SetDatatableForAprovedDonors() {
            $('#tblScreenedDetails').DataTable();
        }

        function ShowError(title, message) {
            alert(title + '\n\n' + message);
        }

        // Opens the bleeding entry page (BleedingEntry.aspx, a page of the larger program) for one record.
        function LoadEditTargetPage(bleedingCode, screeningCode, donorId) {
            window.location.href = 'BleedingEntry.aspx?BleedingCode=' + encodeURIComponent(bleedingCode) +
                '&ScreeningCode=' + encodeURIComponent(screeningCode) + '&DonorID=' + encodeURIComponent(donorId);
        }
    </script>

    <style type="text/css">
        #tblScreenedDetails td
        {
            text-align: center;
            width: auto;
        }
    </style>
</head>
<body>
    <div id="divPatientTitle" class="TitleDisplay" runat="server">
        Bleeding Process - Selection
    </div>
    <form id="form1" runat="server">
    <asp:ScriptManager runat="server" ID="ScriptManager1">
    </asp:ScriptManager>
        <div>
            <div>
                <asp:UpdatePanel runat="server" ID="UPDpanel" style="width: 100%; height : 100%; box-sizing: border-box; ">
                    <ContentTemplate>
                        <ul class="tabs">
                            <li id="LiOne" class="active">Approved donors</li>
                            <li id="LiTwo">Bleeded donors</li>
                        </ul>
                        <div id="tab_5_contents" class="tab_contents tab_contents_active">
                        <div id="PRTitleDiv" class="TitleDisplay">Donors approved for bleeding</div>
                        <div id="PRLeftDiv" runat="server">
                            <div id="DIVRPT">
                            <asp:Repeater ID="rptScreenedDetailsApproved"  runat="server">
                                <HeaderTemplate>
                                                        <table id="tblScreenedDetails" style="" width="100%" border="0" cellspacing="0"
                                                            cellpadding="5" align="center" class="TableData FS11 TableDataHover">
                                                            <thead>
                                                            <tr align="center" class="TableHead">
                                                                <th style="padding: 5px;width: 2%; text-align: center" >Sl#
                                                                </th>
                                                                <th style="padding: 5px; width: 6%;" align="center" >Donor ID
                                                                </th>
                                                                <th style="padding: 5px; width: 7%;" align="center" >Screening Code
                                                                </th>
                                                                <th style="padding: 5px; width: 8%;" align="left" >Donor Type
                                                                </th>

                                                                <th style="padding: 5px; width: 8%; display: none;" align="left" >Donor Name
                                                                </th>
                                                                <th style="padding: 5px; width: 6%;" align="center" >Blood Group
                                                                </th>
                                                                <th align="center" style='<%# Iif (Request("Mode") = "N","Display:none","padding: 5px; width: 8%;")%>'>Blood Volume Collected
                                                                </th>
                                                                <th style="padding: 5px; width: 8%;" align="center" >Haemoglobin
                                                                </th>
                                                                <th style="padding: 5px; width: 8%; white-space: normal;" align="left">Back/Front types
                                                                </th>
                                                                <th style="padding: 5px; width: 8%;" align="left" >Diagnosis
                                                                </th>
                                                                <th style="padding: 5px; width: 8%;" align="left" >Physical Examination
                                                                </th>
                                                                <th style="padding: 5px; width: 8%;" align="left" >Lab Technician
                                                                </th>
                                                                <th style="padding: 5px; width: 8%;" align="left">Recommendation
                                                                </th>
                                                                <th align="left" style="padding: 5px; white-space : normal;" >Status
                                                                </th>
                                                            </tr>
                                                                </thead>
                                                    </HeaderTemplate>
                                                    <ItemTemplate>
                                                        <tr class="TableData" id=' <%#Server.HtmlEncode("SelectedDonorRow" & Convert.ToString(Container.DataItem("ScreeningCode")))%>' style="height: 30px; cursor: pointer;">
                                                            <td style="width: 2%; padding: 5px;" align="center">
                                                                <%#Server.HtmlEncode(Convert.ToString(Container.DataItem("SLNO")))%>
                                                                <input type="hidden" runat="server" id='hidSLno' value='<%#(Container.DataItem("SLNO"))%>' />
                                                            </td>
                                                            <td style="width: 6%; padding: 5px;" align="center">
                                                                <%# Server.HtmlEncode(Convert.ToString(Container.DataItem("DonorID"))) %>
                                                                <input type="hidden" runat="server" id='hidDonorId' value='<%#(Container.DataItem("DonorID"))%>' />
                                                            </td>
                                                            <td style="width: 7%; padding: 5px;" align="center">
                                                                <%#Server.HtmlEncode(Convert.ToString(Container.DataItem("ScreeningCode")))%>
                                                                <input type="hidden" runat="server" id='hidScreeningCode' value='<%#(Container.DataItem("ScreeningCode"))%>' />
                                                            </td>
                                                            <td style="width: 8%; padding: 5px;" align="left">
                                                                <%# Server.HtmlEncode(Convert.ToString(Container.DataItem("DonorType"))) %>
                                                            </td>

                                                            <td style="width: 8%; padding: 5px; display: none;" align="left">
                                                                <%# Server.HtmlEncode(Convert.ToString(Container.DataItem("DonorName"))) %>
                                                            </td>
                                                            <td style="width: 6%; padding: 5px;" align="center">
                                                                <%#Server.HtmlEncode(Convert.ToString(Container.DataItem("BloodGroup")))%>
                                                            </td>
                                                            <td align="center" style='<%# Iif (Request("Mode") = "N","Display:none","width: 8%; padding: 5px; padding-right: 2%;")%>'>
                                                                <%# Math.Round(Container.DataItem("MaxBloodDrawn"))%>
                                                            </td>
                                                            <td style="width: 8%; padding: 5px; padding-right: 2%;" align="center">
                                                                <%# Math.Round(Container.DataItem("Hemo"), 0)%>
                                                            </td>
                                                            <td style="width: 8%; padding: 5px; white-space: normal;" align="left">
                                                                <%# Server.HtmlEncode(Convert.ToString(Container.DataItem("BFtypes")))%>
                                                            </td>
                                                            <td style="width: 8%; padding: 5px;" align="left">
                                                                <%#  Server.HtmlEncode(Convert.ToString(Container.DataItem("Diagonise")))%>
                                                            </td>
                                                            <td style="width: 8%; padding: 5px;" align="left">
                                                            <span class="PhyRemarks">
                                                                <%# Server.HtmlEncode(Convert.ToString(Container.DataItem("Bsc_Examremarks")))%>
                                                </span>       
                                                            </td>
                                                            <td style="width: 8%; padding: 5px;" align="left">
                                                                <%#Server.HtmlEncode(Convert.ToString(Container.DataItem("LabTechnician")))%>
                                                            </td>
                                                            <td style="width: 10%; padding: 5px;" align="left">
                                                                <%# Server.HtmlEncode(Convert.ToString(Container.DataItem("BleedingRecommendation")))%>
                                                            </td>
                                                            <td style="width: 8%; padding: 5px; white-space: normal" align="left">
                                                                <label id="LBLstatus" runat="server" style="color: Green;">
                                                                    <%#"Approved by " & Server.HtmlEncode(Convert.ToString(Container.DataItem("DOC_NAME")))%>,<%#Server.HtmlEncode(Convert.ToString(Container.DataItem("DPC_DESC")))%></label></td>
                                                        </tr>
                                                    </ItemTemplate>
                                                    <FooterTemplate>
                                                        </table>
                                                    </FooterTemplate>
                                                </asp:Repeater>
                            </div>
                            <div id="mesge">
                                                <asp:Label runat="server" ID="LBLnodataApproved" Text="No Donors added for Bleeding" Style="font-weight: bold;"
                                                    ForeColor="Red">
                                                </asp:Label>
                            </div>
                        </div>
                        </div>
                        <div id="tab_grid_contents" class="tab_contents">
                        <div id="DIV2" class="disply">
                        <table>
                                                        <tr id="TDsearchControls" runat="server">
                                                            <td align="left" style="">
                                                            <input type="text" id="txtDonorTypeSearch" runat="server" style="margin-left: 3px; width: 90%;" maxlength="30" tabindex="17"
                                                                    placeholder="Donor type" />
                                                            </td>
                                                            <td>
                                                            <input type="text" id="txtDonorIDSearch" runat="server" style="margin-left: 3px; width: 90%;" maxlength="30" tabindex="17"
                                                                    placeholder="Donor ID" />
                                                            </td>
                                                            <td>
                                                            <input type="text" id="txtDonorNameSearch" runat="server" style="margin-left: 3px; width: 90%; display: none;"
                                                                    maxlength="30" tabindex="17" placeholder="Donor Name" />
                                                            </td>
                                                            <td>
                                                            <input type="text" id="txtBloodGroupSearch" runat="server" style="margin-left: 3px; width: 90%;" maxlength="30"
                                                                    tabindex="17" placeholder="Blood Group" />
                                                            </td>
                                                            <td>
                                                            <input type="text" id="txtBleedingRefernceCodeSearch" runat="server" style="margin-left: 3px; width: 90%;"
                                                                    maxlength="30" tabindex="17" placeholder="Bleeding Code" />
                                                            </td>
                                                            <td>
                                                            <input type="text" id="txtWholeBloodBagNoSearch" runat="server" style="margin-left: 3px; width: 90%;"
                                                                    maxlength="30" tabindex="17" placeholder="Whole Blood Bag #" />
                                                            </td>
                                                            <td>
                                                            <input type="text" id="txtBloodVolumeInBagSearch" runat="server" style="margin-left: 3px; width: 90%;"
                                                                    maxlength="30" tabindex="17" placeholder="Blood Volume(ML)" />
                                                            </td>
                                                            <td>
                                                            <input type="text" id="txtBleedingApprovedDoctorSearch" runat="server" style="margin-left: 3px; width: 90%;"
                                                                    maxlength="30" tabindex="17" placeholder="Approved Doctor" />
                                                            </td>
                                                            <td>
                                                            <input type="text" id="txtLabTechnicanSearch" runat="server" style="margin-left: 3px; width: 90%;"
                                                                    maxlength="30" tabindex="17" placeholder="Lab Technican" />
                                                            </td>
                                                            <td>
                                                            <asp:Button ID="btnSearch" runat="server" CssClass="NewButton" Style="cursor: pointer; margin-top: -3px;" TabIndex="21" Text="Search" />
                                                        </td>
                                                            <td>
                                                            <asp:Button ID="btnClose" runat="server" CssClass="NewButton" Style="cursor: pointer; margin-top: -3px;" TabIndex="22" Text="Clear" />
                                                            <input type="hidden" runat="server" style="size: 10; width: 36px;" name="TxtInit" id="TxtInit" />
                                                        </td>
                                                        </tr>
                                                    </table>

                        <asp:GridView ID="grdCampDetails" runat="server" BorderStyle="None"
                            CellSpacing="0" CellPadding="4" AllowPaging="True" AutoGenerateColumns="False"
                            CssClass=" CommonTable dataTable" PageSize="14" GridLines="None" Width="100%">
                            <RowStyle CssClass="grdItemStyle" />
                            <HeaderStyle CssClass="grdHeader" />
                            <PagerSettings FirstPageText="First" LastPageText="Last" Mode="NumericFirstLast"
                                NextPageText="Next" PreviousPageText="Prev." />
                            <PagerStyle CssClass="pgr" />
                            <Columns>
                                <asp:BoundField DataField="BleedingRefernceCode" HeaderText="Bleeding Code" HeaderStyle-HorizontalAlign="Center">
                                </asp:BoundField>
                                <asp:BoundField DataField="BleededDate" HeaderText="Bleeded Date" HeaderStyle-HorizontalAlign="Left"
                                    DataFormatString="{0:dd/MM/yyyy}">
                                </asp:BoundField>
                                <asp:BoundField DataField="ScreeningReferenceCode" HeaderText="Screening Reference Code" HeaderStyle-HorizontalAlign="Center">
                                </asp:BoundField>
                                <asp:BoundField DataField="ScreenedDate" HeaderText="Screened Date" HeaderStyle-HorizontalAlign="Left"
                                    DataFormatString="{0:dd/MM/yyyy}">
                                </asp:BoundField>
                                <asp:BoundField DataField="DonorID" HeaderText="Donor ID" HeaderStyle-HorizontalAlign="Left">
                                </asp:BoundField>
                                <asp:BoundField DataField="DonorName" HeaderText="Donor Name" HeaderStyle-HorizontalAlign="Left" Visible="False">
                                </asp:BoundField>
                                <asp:BoundField DataField="DonorType" HeaderText="DonorType" HeaderStyle-HorizontalAlign="Left">
                                </asp:BoundField>
                                <asp:BoundField DataField="Gender" HeaderText="Gender" HeaderStyle-HorizontalAlign="Left">
                                </asp:BoundField>
                                <asp:BoundField DataField="BloodGroup" HeaderText="Blood Group" HeaderStyle-HorizontalAlign="Left">
                                </asp:BoundField>
                                <asp:BoundField DataField="WholeBloodBagNo" HeaderText="Whole Blood Bag #" HeaderStyle-HorizontalAlign="Left">
                                </asp:BoundField>
                                <asp:BoundField DataField="BloodVolumeInBag" HeaderText="Blood Volume(ML)"
                                    HeaderStyle-HorizontalAlign="Left"  DataFormatString="{0:######}">
                                </asp:BoundField>
                                <asp:BoundField DataField="BleedingApprovedDoctor" HeaderText="Approved Doctor" HeaderStyle-HorizontalAlign="Left">
                                </asp:BoundField>
                                 <asp:BoundField DataField="Department" HeaderText="Department" HeaderStyle-HorizontalAlign="Left">
                                </asp:BoundField>
                                
                                <asp:BoundField DataField="LabTechnician" HeaderText="Lab Technician" HeaderStyle-HorizontalAlign="Left">
                                </asp:BoundField>
                                <asp:TemplateField>
                                    <ItemTemplate>
                                                                <asp:ImageButton runat="server" ID="imgEdit" ImageUrl="../img/Edit.png"
                                            Width="16px" ToolTip="Edit" Height="16px" Style="border: none;" CommandName="EditItem"
                                            CommandArgument='<%# DataBinder.Eval(Container,"DataItem.BleedingRefernceCode")%>'>
                                        </asp:ImageButton>
                                                            </ItemTemplate>
                                    <HeaderStyle Width="24px" />
                                    <ItemStyle HorizontalAlign="Right" />
                                </asp:TemplateField>
                            </Columns>

                        </asp:GridView>
                        </div>
                        </div>
                        <div style="width: 100%; height: 30px;">
                            <input type="button" id="btnRegistration" runat="server" class="NewButton" style="height: 35px; width: 50px;" value="Save" />
                            <input type="button" id="btnViewBleededDetails" runat="server" class="NewButton" title="Click to view bleeded donors"
                                style="height: 35px; width: 129px;" value="View Bleeded details" />
                            <input type="button" id="btnAddNew" runat="server" class="NewButton" title="Click to add bleeding details"
                                style="height: 35px; width: 142px;" value="Add bleeding details" visible="false" />
                            <input type="button" id="btnRegClose" runat="server" class="NewButton" accesskey="O" title="Click to close"
                                style="height: 35px; width: 90px;" value="Close [Alt+O]" />
                        </div>

                             <input type="hidden" id="hidHeight" runat="server" />
                             <input type="hidden" id="hidMode" runat="server" />
                    </ContentTemplate>
                </asp:UpdatePanel>
            </div>
        </div>
    <input type="submit" id="btnCloseImgUpload" class="NewButton" runat="server" value="Back"
            style="display: none; right: 3%; position: absolute; margin-top: 6px" />
    <iframe id="divPhotoCapture" style="padding: 0px 0px 0px 0px; display: none;"></iframe>
    </form>
</body>
</html>
