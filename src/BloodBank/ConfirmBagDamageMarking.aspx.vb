Imports System
Imports System.Linq
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports Cylaza.Sysatro.CAS.Core
Imports Cylaza.Sysatro.CAS.Domain
Imports System.Web.UI.WebControls.Calendar
Imports System.Data

Partial Public Class BloodBank_ConfirmBagDamageMarking
    Inherits System.Web.UI.Page

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Loads only on the first request, so postbacks keep the bag number and the user's
        ' entries.
        If Page.IsPostBack = False Then
            InitializeData()
        End If
    End Sub

    Public Sub InitializeData()

        Try

            ' A missing BagNo makes Trim throw; the catch logs and shows it, and Save is disabled.
            hidBagNo.Value = Request("BagNo").Trim()
            txtBagNo.Value = hidBagNo.Value.Trim()

            Dim bl As New BloodBankBLL
            Dim dtDetails As New DataTable

            dtDetails = bl.GetSelectedBagDetails(hidBagNo.Value.Trim(), Trim(Session("HoCode")))

            If dtDetails.Rows.Count > 0 Then

                txtBloodGroup.Value = dtDetails.Rows(0)("BloodGroupName")
                txtComponent.Value = dtDetails.Rows(0)("Component")
                ' Rounds to whole units; Math.Round uses banker's rounding, so 350.5 gives 350.
                txtBloodVolume.Value = Math.Round(Val(dtDetails.Rows(0)("BloodVolume")), 0)
                txtBaggedTime.Value = Format(dtDetails.Rows(0)("BaggedTime"), "dd/MM/yyyy hh:mm tt")
                txtExpiryTime.Value = Format(dtDetails.Rows(0)("ExpiryTime"), "dd/MM/yyyy hh:mm tt")

            End If

        Catch ex As Exception

            RunScript("ShowError('Error','" & HttpUtility.JavaScriptStringEncode(ex.Message) & "');", True)
            btnRegistration.Disabled = True
            Dim objGenFun As New GenFunction
            objGenFun.AddToLogFile("Method : " + System.Reflection.MethodBase.GetCurrentMethod().Name + " , Exception: " + ex.Message + " Exception Path : " + System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")

        End Try


    End Sub

    Private Sub RunScript(ByVal Script As String, Optional ByVal addScriptTag As Boolean = False)
        If addScriptTag Then
            ' The flag wraps the script in document.ready, not in a script tag;
            ' RegisterClientScriptBlock adds the tags itself.
            Script = "$(document).ready(function() {   " & Script & "});"
        End If
        ' The key combines the current second with a random number so that several scripts
        ' registered in the same postback get distinct keys; a repeated key would drop the later
        ' block.
        ScriptManager.RegisterClientScriptBlock(Me, Me.GetType(), DateTime.Now.ToString("yyyyMMddHHmmss") & Rnd(1500), Script, True)
    End Sub

    Protected Sub btnRegistration_ServerClick(sender As Object, e As EventArgs) Handles btnRegistration.ServerClick

        Try
            ' Returns True when something is missing; an exception inside the check returns False,
            ' and the save then goes ahead.
            If validateMandatoryData() Then
                Exit Sub
            End If

            Dim objMassBloodBagMarkingDtls As New BloodBankCrossMatchEntryDto
            Dim bl As New BloodBankBLL
            Dim dtDetails As New DataTable
            Dim objGenFun As New GenFunction
            Dim IsSaved As Boolean = False, SchDateTime As DateTime = Nothing, strBagMark As String = ""

            ' Only one code is stored: if more than one box is ticked, Damaged wins over Unuseful,
            ' which wins over Expired.
            If ChkDamaged.Checked = True Then
                strBagMark = "D"
            ElseIf chkUnuseful.Checked = True Then
                strBagMark = "U"
            ElseIf chkExpired.Checked = True Then
                strBagMark = "E"
            End If

            RunScript("$('#btnRegistration').attr('disabled', 'disabled');")

            If hidEditval.Value.Trim().Length > 0 Then
                IsSaved = bl.UpdateDamageUnusefulExpiredStatus(hidBagNo.Value.Trim().ToUpper(), strBagMark, txtRemarks.Value.Trim(), Trim(Session("HoCode")), "")
            Else
                IsSaved = bl.UpdateDamageUnusefulExpiredStatus(hidBagNo.Value.Trim().ToUpper(), strBagMark, txtRemarks.Value.Trim(), Trim(Session("HoCode")), "")
            End If

            If IsSaved Then
                RunScript("ShowSuccess();")
                RunScript("$('#btnRegClose').click();", True)
            Else
                RunScript("ShowError('Warning','Sorry, Unable to save...Something went wrong ');")
                RunScript("$('#btnRegistration').removeAttr('disabled');")
                Exit Sub
            End If


        Catch ex As Exception

            RunScript("ShowError('Error','" & HttpUtility.JavaScriptStringEncode(ex.Message) & "');")
            Dim objGenErr As New GenFunction
            objGenErr.AddToLogFile("Method : " + System.Reflection.MethodBase.GetCurrentMethod().Name + " , Exception: " + ex.Message + " Exception Path : " + System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")

        Finally
            ' Finally runs on every exit, including the early Exit Sub after failed validation and
            ' after a successful save, so the button is always re-enabled.
            RunScript("$('#btnRegistration').removeAttr('disabled');")
        End Try
    End Sub

    Public Function validateMandatoryData() As Boolean

        Try
            Dim bError As Boolean = False

            If (ChkDamaged.Checked = False And chkUnuseful.Checked = False And chkExpired.Checked = False) Then
                RunScript("ShowError('Warning','Bag Status Cannot Be Blank');")
                ChkDamaged.Focus()
                bError = True
                Return bError
            End If

            If txtRemarks.Value.Trim.Length <= 0 Then
                RunScript("ShowError('Warning','Reason Cannot Be Blank');")
                txtRemarks.Focus()
                bError = True
                Return bError
            End If

            Return bError


        Catch ex As Exception
            Dim objGenFun As New GenFunction
            objGenFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
            Return False

        End Try

    End Function

End Class
