<%@ Page Language="VB" EnableTheming="true" AutoEventWireup="false" CodeFile="IpPackageBilling.aspx.vb" Inherits="IP_IpPackageBilling" title="Package Billing" Async="true" EnableEventValidation="false"%>
<%@ Import Namespace="CylazaFx40.Sysatro.CAS.Core" %>
<%@ OutputCache Location="None" %>
<!DOCTYPE html>
<html xmlns="http://www.w3.org/1999/xhtml">
<head id="Head1" runat="server">
     <meta name="viewport" content="width=device-width, initial-scale=1.0, maximum-scale=1.0, user-scalable=0">   
    <title>IP - Easy to Use Web EMR for your clinical requirements.</title>
    <link rel="shortcut icon" href="../Img/favicon.ico" />  
    <link href="../css/FDStyle.css" rel="stylesheet" type="text/css" />
      <link href="../css/EMRStyle.css" rel="stylesheet" type="text/css" />
      <link href="../css/EMRPatientRecord.css" rel="stylesheet" type="text/css" />
      <link href="../css/NSStyle.css" rel="stylesheet" type="text/css" />
    <link href="../CSS/jquery.datetimepicker.css" rel="stylesheet" type="text/css" />
    <link href="../jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css" rel="stylesheet" />   
     <link href="../CSS/EMRStyle.css" rel="stylesheet" type="text/css" />
    <link href="../CSS/EMRPatientRecord.css" rel="stylesheet" type="text/css" />    

    <script type="text/javascript">
        var wshell;
        if (Mode == 'Slave' || Mode == 'SLAVE' || Mode == 'slave') {
            $(document).ready(function () {
                $('#btnSave').attr('disabled', true);
                $('#<%=btSave.ClientID%>').hide();
            });
        }
        window.history.forward(0);

        $(window).load(function () {
            StatusDisplay(Pt_No);
           
        });

        $(document).ready(function () {
            $("#ImageSourceCap").hide();
            $("#txtIPPackageBillingDate").attr('readonly', true);
            if (Mode != 'Slave' && Mode != 'SLAVE' && Mode != 'slave') {
                $("#btnSave").click(function () {
                    if ($('#divPatientpackage').css('display') == 'block') {
                        var _ItemSlno = $("#txtItemSlno").val();
                        if (_ItemSlno == "") {
                            var PatientNo = '<%=HttpUtility.JavaScriptStringEncode(Request("Pt_No"))%>';                           
                            var flg = 0;
                            var _Tokenno, _PackageSlno, _DeccName, _Packamt, _Qty,_ChargePriceSlNo,_PackageAmtWithGst,_StagingChargePriceSlNo, _Date;
                            if ($('#tbPatientpackageItmes tr').length > 0) {
                                $("#tbPatientpackageItmes >tbody >tr").each(function () {
                                    var chkSelect = $(this).find('#divchkSelect').text();
                                    if (chkSelect == "True") {
                                        _Tokenno = $(this).find('#divIp_No').text();
                                        _Units = $(this).find('#divUnits').text();
                                        _PackageSlno = $(this).find('#divPackage_Slno').text();
                                        _DeccName = $(this).find('#divDecc_Name').text();
                                        _Packamt = $(this).find('#divAmount').text();
                                        _Qty = $(this).find('#divQty').text();
                                        _ChargePriceSlNo = $(this).find('#divChargePriceSlNo').text();
                                        _PackageAmtWithGst = $(this).find('#divPackageAmtWithGst').text();
                                        _StagingChargePriceSlNo = $(this).find('#divStagingChargePriceSlno').text();
                                        _Date = $(this).find('#divServDate').text();
                                    }
                                }); 
                                if (_Tokenno != "") {
                                    var ddlPayeType = $('#ddlPayeType option:selected').val();
                                    if (ddlPayeType == "CR") {
                                        if ($('#txtCompanyName').val() == "") {
                                            alert("Please Enter Company Name");
                                            $('#txtCompanyName').focus();
                                            return false;
                                        }
                                        else if ($('#txtPolicyNo').val() == "") {
                                            alert("Please Enter Policy Number");
                                            $('#txtPolicyNo').focus();
                                            return false;
                                        }
                                        else if ($('#txtAuthNo').val() == "") {
                                            alert("Please Enter Auth.Number");
                                            $('#txtAuthNo').focus();
                                            return false;
                                        }
                                        else { flg = 1; }
                                    }
                                    else { flg = 1; }                                                                         
                                    if (flg == 1) {
                                        if (confirm('Are you sure want to add this Tariff ')) { var RowCount = 1;
                                            var Result = AddPatientPackageitems($('#UMRNo').text(), $('#PatientName').text(), PatientNo, _Tokenno, _Packamt, _Units, _PackageSlno, _DeccName, _Qty, _ChargePriceSlNo, _PackageAmtWithGst, _StagingChargePriceSlNo, _Date);
                                            $('#txtItemSlno').val(_StagingChargePriceSlNo);
                                            $('#<%=btSave.ClientID%>').trigger("click");
                                            let userConfirmation = confirm("Your Package detail has added successfully");
                                            if (userConfirmation) {
                                                // The user clicked the "OK" button
                                                console.log("Alert closed by user");

                                            } else {
                                                // The user clicked the "Cancel" button
                                                console.log("Alert canceled by user");
                                            }


                                            $("#btnResetPackage").trigger("click");
                                        }
                                    }
                                    else { alert("Please select any tariff"); }
                                }
                                else { alert("Please select any tariff"); }
                            }
                            else { alert("Please select any tariff"); }
                        }
                        else {
                            alert("Please Reset and Add New Tariff");
                        }
                    }
                    else {
                        $('#<%=btSave.ClientID%>').trigger("click");
                    }
                });
            }
            else {
                $('#btnSave').attr('disabled', true);
                $('#<%=btSave.ClientID%>').hide();                
            }
        });
    </script>
</head>
<body>
    <form id="Form1" class="MainDiv" runat="server" autocomplete="off">    
       <asp:ScriptManager ID="ScriptManger1" runat="server"></asp:ScriptManager>  
        <div class="TitleDisplay" id="titile" runat="server">
        Package Billing Details
        <div id="DivRightCloseButton11">
            <img src="../Img/whiteclose.png" id="btnDialogClose" style="margin-left: -3px;" title="Close">
        </div>
    </div>
    <asp:UpdateProgress ID="UpdateProgess1" runat="server">   
        <ProgressTemplate>
            <div class="divLoadStatus">
                Processing.. Please Wait...</div>
        </ProgressTemplate>
    </asp:UpdateProgress>
    <input type="hidden" name="hdnMaxView" id="hdnMaxView" runat ="server"/>
   <fieldset >
              <div class="ipPatientdt">
                <div>
                     <input type="text" id="txtPatientID" name ="txtPatientID" runat="server" autofocus class="Mandatory txtwrite" placeholder="PatientID" style="width: 45%; font-size: 14px; font-weight: bold; margin-top: 4px;" tabindex="1" autocomplete="off" maxlength="10" />                     
                    <asp:Button ID="btnPatientSearch" runat ="server" Style="display: none;"/>
                </div>          
            </div>               
            <div class="ipPatientdt"> 
          <input type="text" style="width: 18%"  class="txtreadonly" id="txtSalutation" runat="server" readonly="readonly" autocomplete="off"/>
                  <input type="text" style="width: 77%" class="txtreadonly" readonly="readonly" id="txtName" runat="server" autocomplete="off" />              
            </div>
       
         </fieldset> 
     <div class="ipPatientdt">
                <input type="text" style="width: 95%" class="txtreadonly" id="txtAddress1" runat="server" readonly="readonly" autocomplete="off" />              
            </div>      
        <div class="ipPatientdt">        
        <input type="text" style="width: 95%" class="txtreadonly"  id="txtAddress2" runat="server" readonly="readonly" autocomplete="off"/>      
            </div>      
           <div class="ipPatientdt">
            <input type="text" style="width: 95%" class="txtreadonly"  id="txtAddress3" runat="server" readonly="readonly" autocomplete="off"/>
            </div>     
          <div class="ipPatientdt">
            <input type="text" style="width: 95%" class="txtreadonly"  id="txtAddress4" runat="server" readonly="readonly" autocomplete="off"/>
            </div>
         <div class="ipPatientdt">
 <input type="text" style="width: 93%" class="txtreadonly" id="txtAge" runat="server" readonly="readonly" autocomplete="off"/>
        </div>        
         <div class="ipPatientdt">
<input type="text" style="width: 93%" class="txtreadonly" id="txtDocAdmitted" runat="server" readonly="readonly" autocomplete="off"/>
        </div>
        <div class="ipPatientdt">
 <input type="text" style="width: 93%" class="txtreadonly" id="txtIpno" runat="server" readonly="readonly" autocomplete="off"/>
        </div>  
         <input type="hidden" id="hidIpno" runat="server" />
         <input type="hidden" id="hidInsslno" runat="server" />
         <input type="hidden" id="hidCopaybased" runat="server" />
         <input type="hidden" id="hidTotAmount" runat="server" />
         <input type="hidden" id="hidReason" runat="server" />
         <input type="hidden" id="hidDeccount" runat="server" />
         <div class="ipPatientdt">
<input type="text" style="width: 93%" class="txtreadonly" id="txtAdmissionDate" runat="server" readonly="readonly" autocomplete="off"/>
        </div>
          <div class="ipPatientdt">
<input type="text" style="width: 93%" class="txtreadonly" id="txtBed" runat="server" readonly="readonly" autocomplete="off"/>
        </div>
       <div class="ipPatientdt">
<input type="text" style="width: 93%" class="txtreadonly" id="txtRoomCategory" runat="server" readonly="readonly" autocomplete="off"/>
        </div>
  
        </form>
  
<script src="../Scripts/jquery-3.2.1.js" type="text/javascript"></script> 
        <script src="../Scripts/CheckBrowser.js" type="text/javascript"></script> 
     <script>
         if (isMobile.any()) {
             document.write('<script type="text/javascript" src="../Scripts/jquery.mobile-1.4.5.min.js"><' + '/script>');
         }
         else {
             document.write('<script type="text/javascript" src="../Scripts/jquery-3.2.1.js"><' + '/script>');
         }
</script>
    <script type="text/javascript"> var Mode = "<%=strMode %>"; var Pt_No = "<%=strPatientNo %>";</script>
    <script src="../Scripts/bootstrap.js" type="text/javascript"></script>
    <script src="../Scripts/fullscreen.js" type="text/javascript"></script>
    <script src="../Scripts/momentDate.js" type="text/javascript"></script>
    <script src="../Scripts/jquery.datetimepicker.js" type="text/javascript"></script>
     <script type="text/javascript" src="../Scripts/moment.min.js"></script>
     <script type="text/javascript" src="../Scripts/tempusdominus.js"></script>
      <script src="../Scripts/Operationsneurosurgery.js"></script> 
      <script src="../Scripts/DirectIP.js"></script>
        <script type="text/javascript" src="../Scripts/JQCommon.modified.js?v=31_12_2022"></script> 
        <script type="text/javascript" src="../Scripts/EMRPatientRecord1.modified.js?v=31_12_2022"></script>
    <script type="text/javascript" src="../Scripts/Create-bootstrap_tab_link.modified.js?v=31-12-2022"></script>    
    <script src="../Scripts/IpPackageBilling.js"></script> 
    <script type="text/javascript" src="../Scripts/EMRItempanel.modified.js?v=31-12-2022"></script>
    <script type="text/javascript" src="../Scripts/EMRCommonjs.modified.js?v=31_12_2022"></script>
     <script src="../Scripts/bootstrap-multiselect.js"></script>
</body>
</html>
