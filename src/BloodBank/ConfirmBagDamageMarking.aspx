<%@ Page Language="VB" AutoEventWireup="false" CodeFile="ConfirmBagDamageMarking.aspx.vb" Inherits="BloodBank_ConfirmBagDamageMarking" %>

<!DOCTYPE html PUBLIC "-//W3C//DTD XHTML 1.0 Transitional//EN" "http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd">
<html xmlns="http://www.w3.org/1999/xhtml">
<head id="Head1" runat="server">
    <title>Blood Bank :: Cross Match Details Entry Form</title>
    <link rel="shortcut icon" href="../Img/favicon.ico" />
    <link href="../css/EMRStyle.css" rel="stylesheet" type="text/css" />
    <link href="../css/StatusMenuCss/StatusMenu.css" rel="stylesheet" type="text/css" />
    <link href="../CSS/EMRPatientRecord.css" rel="stylesheet" type="text/css" />
    <link href="../jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css" rel="stylesheet" />
    <style type="text/css">
        .trclass
        {
            text-align: left;
        }
        
        .trclass1
        {
            text-align: center;
        }
        .ui-autocomplete-category {
        font-weight: bold;
        padding: .2em .4em;
        margin: .8em 0 .2em;
        line-height: 1.5;
        background-image: -webkit-gradient(linear, left top, left bottom, color-stop(0, rgb(180, 199, 219)), color-stop(0.5, rgb(180, 199, 219)), color-stop(0.51, rgb(180, 199, 219)), color-stop(1, rgb(180, 199, 219)));
background-image: -ms-linear-gradient(top, rgb(180, 199, 219) 0%, rgb(180, 199, 219) 50%, rgb(180, 199, 219) 51%, rgb(180, 199, 219) 100%);
background-image: -moz-linear-gradient(top, rgb(180, 199, 219) 0%, rgb(180, 199, 219) 50%, rgb(180, 199, 219) 51%, rgb(180, 199, 219) 100%);
background-image: -o-linear-gradient(top, rgb(180, 199, 219) 0%, rgb(180, 199, 219) 50%, rgb(180, 199, 219) 51%, rgb(180, 199, 219) 100%);
background-image: -webkit-linear-gradient(top, rgb(180, 199, 219) 0%, rgb(180, 199, 219) 50%, rgb(180, 199, 219) 51%, rgb(180, 199, 219) 100%);
background-image: linear-gradient(top, rgb(180, 199, 219) 0%, rgb(180, 199, 219) 50%, rgb(180, 199, 219) 51%, rgb(180, 199, 219) 100%);
}
  #ui-datepicker-div
  {
      z-index:10033 !important;
  }
  </style>
     
    <script src="../jquery/Jquery-latest.js" type="text/javascript"></script>
    <script src="../js/BloodBank.js" type="text/javascript"></script>

    <script src="../jquery/select2.min.js" type="text/javascript"></script>
   
  <script type="text/javascript">
      window.onerror = function (msg, url, line) {
          alert("Error: " + msg + "\nurl: " + url + "\nline: #" + line);
          var iframeElem = '<iframe src="../ErrorLogFile/SaveErrorLogFile.aspx?PageName=' + url + '&ErrorLine=' + line + '&ErrorMessage=' + msg + '&Type=JS" style="display: none"></iframe>';
          document.body.insertAdjacentHTML('beforeend', iframeElem)
          var suppressErrorAlert = true;
          return suppressErrorAlert;
      }


      var No_Of_Count = 0;
      $(document).ready(function () {
          document.oncontextmenu = function () { return false; }

          $("#txtBloodGroup").keypress(function (e) {

              var keyCode = e.keyCode || e.which;
              if (keyCode == 13) {
                  e.which = 9; 
              }

          });

          $("#txtComponent").keypress(function (e) {

              var keyCode = e.keyCode || e.which;

              if (keyCode == 13) {
                  e.which = 9;
                 
              }


          });

          $("#txtBaggedTime").keypress(function (e) {

              var keyCode = e.keyCode || e.which;

              if (keyCode == 13) {
                  e.which = 9;

              }


          });

          $("#txtExpiryTime").keypress(function (e) {

              var keyCode = e.keyCode || e.which;

              if (keyCode == 13) {
                  e.which = 9;

              }


          });

          $("#ChkDamaged").keypress(function (e) {

              var keyCode = e.keyCode || e.which;

              if (keyCode == 13) {
                  e.which = 9;

              }


          });

          $("#chkUnuseful").keypress(function (e) {

              var keyCode = e.keyCode || e.which;

              if (keyCode == 13) {
                  e.which = 9;

              }


          });


          $("#chkExpired").keypress(function (e) {

              var keyCode = e.keyCode || e.which;

              if (keyCode == 13) {
                  e.which = 9;

              }


          });

          $("#txtRemarks").keypress(function (e) {

              var keyCode = e.keyCode || e.which;

              if (keyCode == 13) {
                  e.which = 9;

              }


          });

          $("#btnRegistration").keypress(function (e) {

              var keyCode = e.keyCode || e.which;

              if (keyCode == 13) {
                  e.which = 9;

              }


          });


          $("#btnRegClear").keypress(function (e) {

              var keyCode = e.keyCode || e.which;

              if (keyCode == 13) {
                  e.which = 9;

              }


          });

          $("#btnPatientCheck").keypress(function (e) {

              var keyCode = e.keyCode || e.which;

              if (keyCode == 13) {
                  e.which = 9;

              }


          });


          $("input[type='text']").each(function () {

              var attr = $(this).attr("readonly");

              if (typeof attr == 'undefined' || attr == false) {

                  this.style["font-family"] = 'Verdana';
                  this.style["font-size"] = 'inherit';
              }
          });

          $("input[type='text'],select").focus(function () {
              this.style.background = "#FF9900";
          }).blur(function () {
              this.style.background = "";
          });

          $('#txtBloodGroup,#txtComponent,#txtBloodVolume,#txtBaggedTime,#txtExpiryTime').each(function () {
              $(this).bind("cut copy paste", function (e) {
                  e.preventDefault();
              });
          });
          $('#txtBloodGroup').uppercase();

          $('#txtComponent').uppercase();

          $('#txtRemarks').uppercase();
      });


  </script>
  <script type="text/javascript">

      document.oncontextmenu = function () { return false; }

      var editVal = '<%= HttpUtility.JavaScriptStringEncode(Request("EditVal")) %>';

      $(function () {

          $('#chkExpired').change(function () {
              document.getElementById('chkUnuseful').checked = false;
              document.getElementById('ChkDamaged').checked = false;

              if (this.checked) {
                  document.getElementById('chkExpired').checked = true;
                  if (editVal != '') {
                      document.getElementById('chkUnuseful').disabled = true;
                      document.getElementById('chkUnuseful').checked = false;
                  }
                  else {
                      document.getElementById('chkUnuseful').disabled = false;
                      document.getElementById('chkUnuseful').checked = false;
                  }
                  document.getElementById('ChkDamaged').disabled = true;
                  document.getElementById('ChkDamaged').checked = false;
              }
              else if (!this.checked) {
                  document.getElementById('chkExpired').checked = false;
                  document.getElementById('ChkDamaged').disabled = false;
                  document.getElementById('chkUnuseful').disabled = false;
              }
          });

          $('#chkUnuseful').change(function () {
              document.getElementById('chkExpired').checked = false;
              document.getElementById('ChkDamaged').checked = false;

              if (this.checked) {
                  document.getElementById('chkUnuseful').checked = true;
                  if (editVal != '') {
                      document.getElementById('chkExpired').disabled = true;
                      document.getElementById('chkExpired').checked = false;
                  }
                  else {
                      document.getElementById('chkExpired').disabled = false;
                      document.getElementById('chkExpired').checked = false;
                  }
                  document.getElementById('ChkDamaged').disabled = true;
                  document.getElementById('ChkDamaged').checked = false;
              }
              else if (!this.checked) {
                  document.getElementById('chkUnuseful').checked = false;
                  document.getElementById('ChkDamaged').disabled = false;
                  document.getElementById('chkExpired').disabled = false;
              }

          });

          $('#ChkDamaged').change(function () {
              document.getElementById('chkUnuseful').checked = false;
              document.getElementById('chkExpired').checked = false;

              if (this.checked) {
                  document.getElementById('ChkDamaged').checked = true;

                  document.getElementById('chkUnuseful').disabled = true;
                  document.getElementById('chkExpired').disabled = true;
              }
              else if (!this.checked) {
                  document.getElementById('ChkDamaged').checked = false;
                  document.getElementById('chkUnuseful').disabled = false;
                  document.getElementById('chkExpired').disabled = false;
              }

          });


      });

  

    </script>
</head>
<body>
    <div id="divPatientTitle" class="TitleDisplay" runat="server">
        Mark Component/Wholeblood Bag As Damage / Unuseful / Expiry
    </div>
    <form id="Form1" runat="server">
    <asp:ScriptManager ID="ScriptManager1" runat="server">
    </asp:ScriptManager>
    <!-----Main Registration Divion Started--------->
    <div id="PRegistrationDiv" class="InnTable" style="width: 100%; height: 200px;">
        <asp:UpdatePanel ID="UPDpanel" runat="server">
            <ContentTemplate>
                <table style="height: 20px">
                    <tr style="font-family: Verdana; font-size: 11px">
                        <td>
                            <asp:UpdatePanel ID="UpdPanel2" runat="server">
                                <ContentTemplate>
                                    <div style="width: 72px; float: left">
                                        <img id="imgPhoto" class="LGShadow LGBorder" style="padding: 4px; border-color: rgb(168, 168, 168); height: 70px;" runat="server" src="../Img/nophoto.png" />
                                            </div>
                                        </ContentTemplate>
                                <Triggers>
                                    <asp:AsyncPostBackTrigger ControlID="btnCloseImgUpload" EventName="ServerClick" />
                                </Triggers>
                            </asp:UpdatePanel>
                        </td>
                        <td>
                            Bag No
                        </td>
                        <td class="style4">
                            <input type="text" runat="server" id="txtBagNo" autocomplete="off" maxlength="100"
                                placeholder="Bag No" style="width: 95%;color:Navy;" disabled="disabled" class="NewText Mandatory" />
                                                            <asp:HiddenField ID="hidBagNo" runat="server" />
                        </td>
                        <td>
                            Blood Group
                        </td>
                        <td class="style4">
                            <input type="text" runat="server" id="txtBloodGroup" autocomplete="off" maxlength="100"
                                placeholder="Blood Group" style="width: 90%;color:Navy;" disabled="disabled" class="NewText Mandatory" />
                        </td>
                        <td>
                            Component
                        </td>
                        <td>
                            <input type="text" runat="server" id="txtComponent" autocomplete="off" maxlength="100"
                                placeholder="Blood Group" style="width: 95%;color:Navy;" disabled="disabled" class="NewText Mandatory" />
                        </td>
                        <td>
                            Blood Volume
                        </td>
                        <td>
                            <input type="text" runat="server" id="txtBloodVolume" autocomplete="off" maxlength="100"
                                placeholder="Blood Volume" style="width: 95%;color:Navy;" class="NewText Mandatory" disabled="disabled" />
                        </td>
                        <td>
                            Bagged Time
                        </td>
                        <td>
                            <input type="text" runat="server" id="txtBaggedTime" autocomplete="off" maxlength="100"
                                placeholder="Bagged Time" style="width: 90%;color:Navy;" class="NewText Mandatory" disabled="disabled" />
                        </td>
                        <td>
                            Expiry Time
                        </td>
                        <td>
                            <input type="text" runat="server" id="txtExpiryTime" autocomplete="off" maxlength="100"
                                placeholder="Expiry Time" style="width: 95%;color:Navy;" class="NewText Mandatory" disabled="disabled" />
                        </td>
                        <td>
                            <asp:CheckBox runat="server" ID="ChkDamaged" Text="&nbsp;Physically Damaged&nbsp;"
                                Style="" />
                                                                    </td>
                                                                    <td>
                                                                        <asp:CheckBox runat="server" ID="chkUnuseful" Text="&nbsp;Unuseful&nbsp;" Style="margin-left:10px;" />
                                                                    </td>
                                                                    <td>
                                                                        <asp:CheckBox runat="server" ID="chkExpired" Text="&nbsp;Expired&nbsp;" Style="margin-left:10px;" />
                        </td>
                        <td>
                            <textarea runat="server" id="txtRemarks" name="txtRemarks" maxlength="250" class="NewText"
                                style="width: 100%" autocomplete="off" placeholder="Remarks" cols="20" rows="4"></textarea>
                        </td>
                    </tr>
                </table>
                <div>
                    <input type="submit" id="btnRegistration" value="Save" style="height: 35px; width: 50px;"
                        class="NewButton" runat="server" />
                    <input type="submit" runat="server" id="btnRegClear" class="NewButton" value="Clear"
                        style="height: 35px; width: 50px;" />
                    <input type="submit" id="btnRegClose" class="NewButton" value="Close" style="height: 35px; width: 50px;" runat="server" />
                    <input type="button" style="visibility: hidden;" value="button" runat="server" id="btnPatientCheck" />
                    <input type="hidden" runat="server" id="hidEditval" value="" />
                </div>
            </ContentTemplate>
        </asp:UpdatePanel>
    </div>
    <input type="submit" id="btnCloseImgUpload" style="display: none; right: 3%; position: absolute; margin-top: 6px" class="NewButton" runat="server" value="Back" />
    <iframe id="divPhotoCapture" style="padding: 0px 0px 0px 0px; display: none;"></iframe>
    <!--- End of PRegistrationDiv ----->
    </form>
</body>
</html>
