<%@ Page Language="VB" AutoEventWireup="false" CodeFile="RadiologyPendingList.aspx.vb" Inherits="Radiology_RadiologyPendingList" %>

<!DOCTYPE html PUBLIC "-//W3C//DTD XHTML 1.0 Transitional//EN" "http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd">
<html xmlns="http://www.w3.org/1999/xhtml">
<head runat="server">
    <title></title>
    <link rel="shortcut icon" href="../Img/favicon.ico" />
    <link href="../css/EMRStyle.css" rel="stylesheet" type="text/css" />
    <link href="../CSS/EMRPatientRecord.css" rel="stylesheet" type="text/css" />
    <link href="../css/NSStyle.css" rel="stylesheet" type="text/css" />
    <script src="../jqueryui/js/jquery.js" type="text/javascript"></script>
    <link href="../jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css" rel="stylesheet">
    <script type="text/javascript" src="../jqueryui/js/jquery.dataTables.js"></script>
    <script type="text/javascript" src="../jqueryui/js/date.js"></script>
    <link href="../css/basic.css" type="text/css" rel="stylesheet" media="screen">
    <link href="../CSS/bluestyle.css" type="text/css" rel="Stylesheet" />
    <link href="../CSS/StyleForms.css" type="text/css" rel="stylesheet" />
    <script src="../jqueryui/js/jquery-ui.js" type="text/javascript"></script>
    <script type="text/javascript">
        function ShowError(title, message) {
            $('<div></div>').text(message).dialog({ title: title, modal: true });
        }
        function NewCalFromDate(id, format) {
            $('#' + id).datepicker({ dateFormat: 'dd/mm/yy' }).datepicker('show');
        }
        function NewCalToDate(id, format) {
            NewCalFromDate(id, format);
        }
    </script>
</head>
<body onload="">
    <form id="form1" runat="server">
    <asp:ScriptManager ID="scripmanager1" runat="server">
    </asp:ScriptManager>
    <asp:UpdateProgress ID="divLoadMessage" runat="server">
        <ProgressTemplate>
            <div class="divNormalMessage">
                Processing.. Please Wait...</div>
        </ProgressTemplate>
    </asp:UpdateProgress>

      <asp:UpdatePanel ID="UpdParameter" runat="server" style="margin-top: 0px !important;">
        <ContentTemplate>
            <div id="divViewAddScheduler" style="margin-top: 2px; width: 99%; overflow: auto;">
                <div class="divAddScheduleListContainer" style="margin-top: 0px;" id="">
                    <div class="divAddScheduleDropdownSearchContainer">
                        <div>
                            <table class="Searchtable">
                              
                                <tr>
                                    <td>
                                        From Date
                                    </td>
                                   
                                    <td>
                                        <input id="txtFromDate" type="text" runat="server" onclick="javascript: NewCalFromDate('txtFromDate', 'ddmmyyyy')" />
                            </td>
                            <td>
                                
                                To Date
                            </td>
                            <td>
                                <input id="txtToDate" type="text" runat="server" onclick="javascript: NewCalToDate('txtToDate', 'ddmmyyyy')" />
                            </td>
                            <td>
                                <input id="btnSearch" type="button" value="View" class="NewButton" runat="server" style="width: 100%; margin-top: 1px;" />
                                    </td>
                                  
                                </tr>
                            </table>
                        </div>
                    </div>
                 
                    <asp:Repeater ID="rptPendingList" runat="server">
                        <HeaderTemplate>
                            <div id="divConsolidateDoctorList" class="divAddScheduleTableCont">
                                <table style="width: 100%;">
                        </HeaderTemplate>
                        <ItemTemplate>
                                <tr>
                                    <td style="width: 2%;">
                                        <%# Container.DataItem("SlNo")%>
                                    </td>
                                    <td style="width: 5%;">
                                        <%# New GenFunction().GetDateString(Container.DataItem("DT"), "dd/MM/yyyy")%>
                                        
                                        <input type="hidden" id="hdnDT1" runat="server" value='<%# dateCondition(Container.DataItem("DT"), True)%>' />
                                        <input type="hidden" id="hdnDT2" runat="server" value='<%# dateCondition(Container.DataItem("DT"), False)%>' />
                                    </td>
                                    <td style="width: 5%;">
                                        <%# HttpUtility.HtmlEncode(Container.DataItem("PT_NO"))%>
                                        <input type="hidden" id="hdnPTNo" runat="server" value='<%# Container.DataItem("PT_NO")%>' />
                                        <input type="hidden" id="hdnIPNO" runat="server" value='<%# Container.DataItem("IP_NO")%>' />
                                    </td>
                                    <td title="<%# HttpUtility.HtmlEncode(Container.DataItem("PTC_PTNAME"))%>" style="width: 12%;">
                                        <%# IIf(IsDBNull(Container.DataItem("PTC_PATIENTIMAGENAME")), "<img src='../img/nophoto.png'  style='width:20px;vertical-align: bottom;' />", "<img src='" & HttpUtility.HtmlEncode(Container.DataItem("PtImgPAth")) & "/PatientPhoto/" & HttpUtility.HtmlEncode(Container.DataItem("PTC_PATIENTIMAGENAME")) & "' style='width:20px;vertical-align: bottom;'/>")%>
                                        <%# HttpUtility.HtmlEncode(Replace(Eval("SAC_ALIAS") + "." + Eval("PTC_PTNAME"), "..", "."))%>
                                        
                                        <input type="hidden" id="hdnPatientName" runat="server" value='<%# Container.DataItem("PTC_PTNAME")%>' />
                                        <input type="hidden" id="hidSACode" runat="server" value='<%# Container.DataItem("SA_CODE")%>' />
                                    </td>
                                    <td style="width: 5%;">
                                        <%# New GenFunction().GetDateString(Container.DataItem("PTD_DOB"), "dd/MM/yyyy")%>
                                        
                                        <input type="hidden" id="hdnDOB" runat="server" value='<%# dateCondition(Container.DataItem("PTD_DOB"), True)%>' />
                                    </td>
                                    <td style="width: 8%;">
                                        <%# HttpUtility.HtmlEncode(Container.DataItem("PTN_YEARAGE"))%>
                                        /
                                        <%# HttpUtility.HtmlEncode(Container.DataItem("GENDER"))%>
                                        <input type="hidden" id="hdnGender" runat="server" value='<%# Container.DataItem("GENDER")%>' />
                                    </td>
                                    <td title="<%# HttpUtility.HtmlEncode(Container.DataItem("PTC_MOBILE"))%>" style="width: 5%;">
                                        <%# HttpUtility.HtmlEncode(TrimString(Container.DataItem("PTC_MOBILE"), 10))%>
                                        <input type="hidden" id="hdnMobile" runat="server" value='<%# Container.DataItem("PTC_MOBILE")%>' />
                                    </td>
                                    <td title=" <%# HttpUtility.HtmlEncode(Container.DataItem("PTC_EMAIL"))%>" style="width: 5%;">
                                        <%# HttpUtility.HtmlEncode(TrimString(Container.DataItem("PTC_EMAIL"), 15))%>
                                        <input type="hidden" id="hdnEmail" runat="server" value='<%# Container.DataItem("PTC_EMAIL")%>' />
                                    </td>
                                    <td style="width: 8%;" title="<%# HttpUtility.HtmlEncode(Container.DataItem("PTC_LOADD1") + IIf(IsDBNull(Container.DataItem("PTC_LOADD2")), "", ", " + Container.DataItem("PTC_LOADD2")))%>">
                                        <%# HttpUtility.HtmlEncode(TrimString(Container.DataItem("PTC_LOADD1") + IIf(IsDBNull(Container.DataItem("PTC_LOADD2")), "", ", " + Container.DataItem("PTC_LOADD2")), 25))%>
                                        <input type="hidden" id="hdnAddress" runat="server" value='<%# Container.DataItem("PTC_LOADD1") + IIf(IsDBNull(Container.DataItem("PTC_LOADD2")), "", ", " + Container.DataItem("PTC_LOADD2"))%>' />
                                    </td>
                                    <td style="width: 5%;">
                                        <%# IIf(Container.DataItem("IP_NO").ToString.Trim <> "", "IP", "OP")%>
                                    </td>
                                    <td style="width: 10%;">
                                        <%# HttpUtility.HtmlEncode(Container.DataItem("DOC_NAME"))%>
                                        <input type="hidden" id="hdnDocCode" runat="server" value='<%# Container.DataItem("DO_CODE")%>' />
                                    </td>
                                    <td style="width: 10%;">
                                        <%# HttpUtility.HtmlEncode(Container.DataItem("REQUESTFROM"))%>
                                    </td>
                                    <td style="width: 20%;">
                                        <span class="BillItemDesc">
                                            <%# HttpUtility.HtmlEncode(Container.DataItem("PDC_DESC"))%>
                                        </span>
                                        <input type="hidden" id="hdnPDCode" runat="server" value='<%# Container.DataItem("PD_CODE")%>' />
                                        <input type="hidden" id="hidPriority" runat="server" value='<%# Container.DataItem("PROCEDURE_PRIORITY")%>' />
                                        <input type="hidden" id="hdnPDDesc" runat="server" value='<%# Container.DataItem("PDC_DESC")%>' />
                                    </td>
                                    <td title='<%# HttpUtility.HtmlEncode(Container.DataItem("REMARKS"))%>' style="width: 10%;">
                                        <%# If(IsDBNull(Container.DataItem("REMARKS")) Or Container.DataItem("REMARKS").ToString.Trim.Length = 0, "", HttpUtility.HtmlEncode(TrimData(Container.DataItem("REMARKS"))))%>
                                        <input type="hidden" id="hdnRemarks" runat="server" value='<%# Container.DataItem("REMARKS")%>' />
                                        <div class="divAddScheduleDoctorCheck Blue">
                                            <input type="hidden" id="hdnKeySlno" runat="server" value='<%# Container.DataItem("KEY_SLNO")%>' />
                                            <input type="hidden" id="hidInsIndication" runat="server" value='<%# Container.DataItem("INSCHK")%>' />
                                        </div>
                                    </td>
                                    <td style="width: 5%;">
                                        <input type="hidden" id="Hidden1" runat="server" value='<%# Container.DataItem("PROCEDURE_PRIORITY")%>' />
                                        <%# IIf(Container.DataItem("PROCEDURE_PRIORITY") = "H", "<img src='../img/Priority03.png'  style='width:20px;vertical-align: bottom;'  title='High Priority' />", "")%>
                                    </td>
                                </tr>
                            </ItemTemplate>
                        <FooterTemplate>
                                </table>
                            </FooterTemplate>
                    </asp:Repeater>
                    </div>
                </div>
            </div>
        </ContentTemplate>
    </asp:UpdatePanel>
    </form>
</body>
</html>
