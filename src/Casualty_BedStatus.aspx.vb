' Loads hospitals into a dropdown on first page load and shows the details of one bed on demand.
' The hospital list is filtered by the "HoCode" session value. The details button reads a bed
' number from a hidden field and binds the matching rows to a repeater. It then puts the row count
' in a text box and runs the client-side setPageNation script. Exceptions during page load are
' written to the log file, not shown.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.SqlTypes
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports Cylaza.Mediware.CAS.Domain
Imports System.Reflection.MethodBase

Public Class Casualty_BedStatus
    Inherits System.Web.UI.Page
    Implements System.Web.SessionState.IRequiresSessionState

    Protected WithEvents hidbedno As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hidbedname As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    ''' <summary>
    ''' Holds the bed number that bed_detailsBtn_Click passes to GetBeddetails.
    ''' </summary>
    Protected WithEvents bno_hidden As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents bed_detailsBtn As Global.System.Web.UI.WebControls.Button
    Protected WithEvents UpdatePanel2 As Global.System.Web.UI.UpdatePanel
    Protected WithEvents bedno As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents noofpat As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents UpdatePanel1 As Global.System.Web.UI.UpdatePanel
    Protected WithEvents rptBedDetails As Global.System.Web.UI.WebControls.Repeater
    Protected WithEvents UpdatePanel3 As Global.System.Web.UI.UpdatePanel
    Protected WithEvents DdlHospital As Global.System.Web.UI.WebControls.DropDownList
    Protected WithEvents DdlCounter As Global.System.Web.UI.WebControls.DropDownList
    Protected WithEvents hdhocod As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hdcounter As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hdblcode As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hdopdcode As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hdoutletname As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    ' Opens the bed-details table: the repeater's header renders it and its footer closes it.
    Protected ReadOnly Property LeftPanelControlContent() As String
        Get
            Return "<table id=""tblBedDetails"" style=""width: 100%;"">"
        End Get
    End Property

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try

            ' Binds only on the first request, so postbacks don't reload the hospital list.
            If Not IsPostBack Then


                LoadHospital(Session("HoCode"))

            End If

        Catch ex As Exception
            ' The page still renders after a logged failure, with the hospital dropdown left
            ' unbound.
            Dim objGFun As New GenFunction
            objGFun.AddToLogFile("Method : " & GetCurrentMethod.Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub
    ''' <summary>
    ''' Wraps the script in a jQuery ready handler when asked. The key joins a timestamp to the next
    ''' Rnd value, so blocks registered within the same second usually get distinct keys and are not
    ''' dropped as duplicates.
    ''' </summary>
    Private Sub RunScript(ByVal Script As String, Optional ByVal addScriptTag As Boolean = False)
        If addScriptTag Then
            Script = "$(document).ready(function() {   " & Script & "});"
        End If
        ScriptManager.RegisterClientScriptBlock(Me, Me.GetType, DateTime.Now.ToString("yyyyMMddHHmmss") & Rnd(1500), Script, True)
    End Sub
    Private Sub LoadHospital(ByVal Hocode As String)

        Dim objOpadvbl As New OPAdvanceBLL
        Dim dt As DataTable = objOpadvbl.GetHospital(Hocode)
        DdlHospital.DataSource = dt
        DdlHospital.DataTextField = "MHC_DESC"
        DdlHospital.DataValueField = "MH_CODE"
        DdlHospital.DataBind()
        ' Inserted after DataBind, because binding replaces the list items; the placeholder stays
        ' first with value "0".
        DdlHospital.Items.Insert(0, New ListItem("--Select--", "0"))

    End Sub
    Protected Sub bed_detailsBtn_Click(sender As Object, e As EventArgs) Handles bed_detailsBtn.Click
        Dim bno As String = bno_hidden.Value
        Dim objbedstatus As New CABedStatusBLL
        Dim dt As DataTable = objbedstatus.GetBeddetails(bno)
        ' Shows the row count as the number of patients, e.g. three rows put "3" in the box.
        noofpat.Value = dt.Rows.Count
        rptBedDetails.DataSource = dt
        rptBedDetails.DataBind()
        ' The fixed key means setPageNation is registered at most once per request, after the
        ' repeater has been rebound.
        ScriptManager.RegisterClientScriptBlock(Me, Me.GetType(), "getscript", "setPageNation()", True)
    End Sub
End Class
