' Code-behind for a blood bank page with two lists: a repeater of screened donors fetched with
' status "A", and a paged grid of bleeded donor records with a search panel. Page_Load reads the
' Mode query value into hidMode, and every grid binding later reads that field to show or hide
' column 10. The button handlers switch between the entry panel (PRLeftDiv) and the grid view, and
' most of them call InitializeContents to rebind both lists. All client-side effects go through
' RunScript, which registers jQuery snippets for the next render. Exceptions in most handlers are
' written to the log through GenFunction and are not rethrown.
Imports System.IO
Imports Cylaza.Mediware.CAS.Domain
Imports System.Web.UI.WebControls
Imports System.Reflection
Imports System.Web
Imports System.Web.UI


Partial Class BloodBank_RecordBleedingProcess
    Inherits System.Web.UI.Page

#Region "PageLoad"
    ''' <summary>
    ''' Mode is "N" only when the query string carries exactly "N"; a missing or different value
    ''' becomes "O", which keeps grid column 10 visible.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If IsNothing(Request("Mode")) = False And Request("Mode") = "N" Then
            hidMode.Value = Request("Mode")
        Else
            hidMode.Value = "O"
        End If
        ' The repeater is bound here only on the first request; on postbacks only
        ' InitializeContents rebinds it.
        If Not Page.IsPostBack Then
            InitializeRPTcontainerApproved()
        End If
        If rptScreenedDetailsApproved.Items.Count > 0 Then
            RunScript(" $('#btnRegistration').css('visibility', 'hidden');", True)
        Else
            RunScript(" $('#btnRegistration').css('visibility', 'hidden');", True)
        End If
        ' Registered scripts last for one response only, so loadTabs is registered again on every
        ' request, postbacks included.
        RunScript("loadTabs();", True)
    End Sub
#End Region

#Region "REPEATER CONTAINER FOR APPROVED DATAS"
    ''' <summary>
    ''' Fetches screened donors with status argument "A" and the session's HoCode, leaving the other
    ''' filters blank, and binds them to the repeater.
    ''' </summary>
    Sub InitializeRPTcontainerApproved()
        Try
            Dim objBloodBLL As New BloodBankBLL
            Dim Dt As DataTable = objBloodBLL.GetScreenedInfo("", "", "", "", "", "", "", "A", Trim(Session("HoCode")))
            If Dt.Rows.Count > 0 Then
                ' SetOrdinal(0) makes SLNO the table's first column, and the loop numbers rows
                ' from 1, so three rows get 1, 2 and 3.
                Dt.Columns.Add("SLNO").SetOrdinal(0)
                For I As Integer = 0 To Dt.Rows.Count - 1
                    Dt.Rows(I).Item("SLNO") = I + 1
                Next
                Me.rptScreenedDetailsApproved.DataSource = Dt
                Me.rptScreenedDetailsApproved.DataBind()
                ' The client table script runs only when rows exist, so it is never applied to an
                ' empty repeater.
                RunScript("SetDatatableForAprovedDonors();", True)
                RunScript("$('#mesge').hide();", True)
                RunScript("$('#DIVRPT').show();", True)
                LBLnodataApproved.Visible = False
            Else
                ' Binding to Nothing clears any items left from an earlier binding before the
                ' no-data message is shown.
                Me.rptScreenedDetailsApproved.DataSource = Nothing
                Me.rptScreenedDetailsApproved.DataBind()
                RunScript("$('#mesge').show();", True)
                RunScript("$('#DIVRPT').hide();", True)
                LBLnodataApproved.Visible = True
            End If
        Catch ex As Exception
            Dim objGenFun As New GenFunction
            objGenFun.AddToLogFile("Method : " & MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub
#End Region

#Region "Initialize Contents"
    ''' <summary>
    ''' Rebinds the repeater and then the grid with every search argument blank, so text in the
    ''' search boxes does not filter this binding.
    ''' </summary>
    Sub InitializeContents()
        Try
            InitializeRPTcontainerApproved()
            Dim objBloodBLL As New BloodBankBLL
            Dim i As Integer = 0

            ' Val yields 0 for blank or non-numeric text, so the markup's page size stays unless
            ' hidHeight holds more than 1; for example, "12" gives 12 rows per page.
            If Val(hidHeight.Value) > 1 Then
                Me.grdCampDetails.PageSize = CInt(Val(hidHeight.Value))
            End If
            Me.grdCampDetails.DataSource = objBloodBLL.GetBleededDonorsDetails(False, "", "", "", "", "", "", "", "", "", Trim(Session("HoCode")))
            Me.grdCampDetails.DataBind()
            ' The header cell is set inside the row loop, so when the grid binds no rows, column
            ' 10's header keeps its previous visibility.
            For i = 0 To Me.grdCampDetails.Rows.Count - 1
                If hidMode.Value <> "N" Then
                    Me.grdCampDetails.Rows(i).Cells.Item(10).Visible = True
                    Me.grdCampDetails.HeaderRow.Cells.Item(10).Visible = True
                Else
                    Me.grdCampDetails.Rows(i).Cells.Item(10).Visible = False
                    Me.grdCampDetails.HeaderRow.Cells.Item(10).Visible = False
                End If
            Next
            ' The tabtoshow query value picks the active tab; any value other than "second" or
            ' "first" leaves the tabs as loadTabs sets them.
            If Request("tabtoshow") = "second" Then
                RunScript("$('#LiOne').removeClass('active');$('#LiTwo').addClass('active');", True)
                RunScript("$('#tab_5_contents').removeClass('tab_contents_active');$('#tab_grid_contents').addClass('tab_contents_active');", True)
            ElseIf Request("tabtoshow") = "first" Then
                RunScript("$('#LiTwo').removeClass('active');$('#LiOne').addClass('active');", True)
                RunScript("$('#tab_grid_contents').removeClass('tab_contents_active');$('#tab_5_contents').addClass('tab_contents_active');", True)
            End If

        Catch ex As Exception
            Dim objGenFun As New GenFunction
            objGenFun.AddToLogFile("Method : " & MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub
#End Region

#Region "Button View BLEEDED Details BUTTON click"
    ''' <summary>
    ''' Switches to the grid view: it rebinds first, then hides the entry panel, removes 'disply'
    ''' from DIV2, and shows only the Add New button.
    ''' </summary>
    Protected Sub btnViewBleededDetails_ServerClick(ByVal sender As Object, ByVal e As EventArgs) Handles btnViewBleededDetails.ServerClick
        Dim objGenFunction As New GenFunction
        Try
            InitializeContents()
            PRLeftDiv.Visible = False
            RunScript("$('#DIV2').removeClass('disply');", True)
            btnAddNew.Visible = True
            btnViewBleededDetails.Visible = False
            btnRegistration.Visible = False
        Catch ex As Exception
            objGenFunction.AddToLogFile("Method : " & MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub
#End Region

#Region "Button ADD NEW BUTTON click"
    ''' <summary>
    ''' Reverses the grid view: it shows the entry panel, hides DIV2 by adding 'disply', and
    ''' restores the View and Registration buttons before rebinding.
    ''' </summary>
    Protected Sub btnAddNew_ServerClick(ByVal sender As Object, ByVal e As EventArgs) Handles btnAddNew.ServerClick
        Try
            PRLeftDiv.Visible = True
            RunScript("$('#DIV2').addClass('disply');", True)
            btnAddNew.Visible = False
            btnViewBleededDetails.Visible = True
            btnRegistration.Visible = True
            InitializeContents()
        Catch ex As Exception
        End Try
    End Sub
#End Region


#Region "Run Script"
    ''' <summary>
    ''' PURPOSE:    To inject client script into page
    ''' ARGUMENTS:  Script - Script to inject, e.g. "HidePopups();"
    '''     Return value : None
    ''' </summary>
    Private Sub RunScript(ByVal Script As String, Optional ByVal addScriptTag As Boolean = False)
        ' Wrapping the script in jQuery's ready handler delays it until the DOM is loaded, so the
        ' selectors can find their elements.
        If addScriptTag = True Then
            Script = "$(document).ready(function() {   " & Script & "});"
        End If
        ' Duplicate type and key pairs are ignored by RegisterClientScriptBlock. A
        ' second-resolution timestamp plus Rnd output gives each call in one request its own key,
        ' so every snippet is emitted. The final True adds the script tags.
        ScriptManager.RegisterClientScriptBlock(Me, Me.GetType(), Date.Now.ToString("yyyyMMddHHmmss") & Rnd(1500), Script, True)
    End Sub
#End Region

#Region "grdCampDetails Page Index Changing"
    ''' <summary>
    ''' The new PageIndex is set before the rebind so the grid shows that page. This query passes
    ''' the search boxes' values, as btnSearch does, so a search's filter stays on every page.
    ''' </summary>
    Protected Sub grdCampDetails_PageIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs) Handles grdCampDetails.PageIndexChanging
        Try
            Me.grdCampDetails.PageIndex = e.NewPageIndex
            Dim objBloodBLL As New BloodBankBLL
            Dim i As Integer = 0
            ' Keeps the grid layout the View Details button sets, since paging is only reachable
            ' from the grid view.
            PRLeftDiv.Visible = False
            RunScript("$('#DIV2').removeClass('disply');", True)
            btnAddNew.Visible = True
            btnViewBleededDetails.Visible = False
            btnRegistration.Visible = False
            If Val(hidHeight.Value) > 1 Then
                Me.grdCampDetails.PageSize = CInt(Val(hidHeight.Value))
            End If
            Me.grdCampDetails.DataSource = objBloodBLL.GetBleededDonorsDetails(False, txtDonorTypeSearch.Value, txtDonorIDSearch.Value, txtDonorNameSearch.Value, txtBloodGroupSearch.Value, txtBleedingRefernceCodeSearch.Value, txtWholeBloodBagNoSearch.Value, txtBloodVolumeInBagSearch.Value, txtBleedingApprovedDoctorSearch.Value, txtLabTechnicanSearch.Value, Trim(Session("HoCode")))
            Me.grdCampDetails.DataBind()
            For i = 0 To Me.grdCampDetails.Rows.Count - 1
                If hidMode.Value <> "N" Then
                    Me.grdCampDetails.Rows(i).Cells.Item(10).Visible = True
                    Me.grdCampDetails.HeaderRow.Cells.Item(10).Visible = True
                Else
                    Me.grdCampDetails.Rows(i).Cells.Item(10).Visible = False
                    Me.grdCampDetails.HeaderRow.Cells.Item(10).Visible = False
                End If
            Next
        Catch ex As Exception
            Dim objGenFun As New GenFunction
            objGenFun.AddToLogFile("Method : " & MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub
#End Region

#Region "grdCampDetails_RowCommand"
    ''' <summary>
    ''' Handles only EditItem commands whose argument gives a positive Val; for example, "25" gives
    ''' 25, while "0" or non-numeric text gives 0 and does nothing.
    ''' </summary>
    Protected Sub grdCampDetails_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles grdCampDetails.RowCommand
        Try
            If e.CommandName = "EditItem" Then
                If Val(e.CommandArgument) > 0 Then
                    ' The clicked control's NamingContainer is its GridViewRow, which supplies the
                    ' text of cells 2 and 4 for the edit call.
                    Dim SelectedRow As GridViewRow = CType(CType(e.CommandSource, Control).NamingContainer, GridViewRow)
                    ' JavaScriptStringEncode escapes quotes and control characters so the cell
                    ' text can sit inside the single-quoted JavaScript literals.
                    RunScript("LoadEditTargetPage('" & Val(e.CommandArgument) & "', '" & HttpUtility.JavaScriptStringEncode(SelectedRow.Cells(2).Text.Trim) & "', '" & HttpUtility.JavaScriptStringEncode(SelectedRow.Cells(4).Text.Trim) & "')", True)
                    RunScript("$('#LiOne').removeClass('active');$('#LiTwo').addClass('active');", True)
                    RunScript("$('#tab_5_contents').removeClass('tab_contents_active');$('#tab_grid_contents').addClass('tab_contents_active');", True)
                End If
            End If
        Catch ex As Exception
            Dim objGenFun As New GenFunction
            objGenFun.AddToLogFile("Method : " & MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub
#End Region

#Region "SEARCH DATA"
    ''' <summary>
    ''' Runs a filtered query from the search boxes. Empty boxes leave their argument as "", and the
    ''' query also takes the session's HoCode.
    ''' </summary>
    Protected Sub btnSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Dim DonorType As String = "", SDonorID As String = "", SDonorName As String = "",
            SSearchBloodGroup As String = "", SSearchBloodRefernceCode As String = "",
            sWholeBloodBagNo As String = "", BloodVolumeInBag As String = "", BleedingApprovedDoctor As String = "", LabTechnician As String = ""
        PRLeftDiv.Visible = False
        RunScript("$('#DIV2').removeClass('disply')", True)
        RunScript("$('#PRTitleDiv').addClass('disply');", True)
        btnAddNew.Visible = True
        btnViewBleededDetails.Visible = False
        btnRegistration.Visible = False
        If txtDonorTypeSearch.Value.Length > 0 Then DonorType = txtDonorTypeSearch.Value
        If txtDonorIDSearch.Value.Length > 0 Then SDonorID = txtDonorIDSearch.Value
        If txtDonorNameSearch.Value.Length > 0 Then SDonorName = txtDonorNameSearch.Value
        If txtBloodGroupSearch.Value.Length > 0 Then SSearchBloodGroup = txtBloodGroupSearch.Value
        If txtBleedingRefernceCodeSearch.Value.Length > 0 Then SSearchBloodRefernceCode = txtBleedingRefernceCodeSearch.Value
        If txtWholeBloodBagNoSearch.Value.Length > 0 Then sWholeBloodBagNo = txtWholeBloodBagNoSearch.Value
        If txtBloodVolumeInBagSearch.Value.Length > 0 Then BloodVolumeInBag = txtBloodVolumeInBagSearch.Value
        If txtBleedingApprovedDoctorSearch.Value.Length > 0 Then BleedingApprovedDoctor = txtBleedingApprovedDoctorSearch.Value
        If txtLabTechnicanSearch.Value.Length > 0 Then LabTechnician = txtLabTechnicanSearch.Value
        Dim objBloodBLL As New BloodBankBLL
        Dim i As Integer = 0
        Me.grdCampDetails.DataSource = objBloodBLL.GetBleededDonorsDetails(False, DonorType, SDonorID, SDonorName, SSearchBloodGroup, SSearchBloodRefernceCode, sWholeBloodBagNo, BloodVolumeInBag, BleedingApprovedDoctor, LabTechnician, Trim(Session("HoCode")))
        Me.grdCampDetails.DataBind()

        For i = 0 To Me.grdCampDetails.Rows.Count - 1
            If hidMode.Value <> "N" Then
                Me.grdCampDetails.Rows(i).Cells.Item(10).Visible = True
                Me.grdCampDetails.HeaderRow.Cells.Item(10).Visible = True
            Else
                Me.grdCampDetails.Rows(i).Cells.Item(10).Visible = False
                Me.grdCampDetails.HeaderRow.Cells.Item(10).Visible = False
            End If
        Next
        ' Rows.Count covers only the rows bound on the current page, so the warning appears when
        ' that page is empty.
        If Me.grdCampDetails.Rows.Count <= 0 Then
            ' This script is not wrapped in the ready handler, so ShowError runs where the block
            ' is emitted in the page.
            RunScript("ShowError('Warning','No data exists ');", False)
        End If
        RunScript("$('#LiOne').removeClass('active');$('#LiTwo').addClass('active');", True)
        RunScript("$('#tab_5_contents').removeClass('tab_contents_active');$('#tab_grid_contents').addClass('tab_contents_active');", True)
    End Sub
#End Region

#Region "SEARCH CLOSE DATA"
    ''' <summary>
    ''' Clears every search box before rebinding. PageIndexChanging reads these boxes, so later
    ''' paging then returns unfiltered results as well.
    ''' </summary>
    Protected Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        txtDonorTypeSearch.Value = ""
        txtDonorIDSearch.Value = ""
        txtDonorNameSearch.Value = ""
        txtBloodGroupSearch.Value = ""
        txtBleedingRefernceCodeSearch.Value = ""
        txtWholeBloodBagNoSearch.Value = ""
        txtBloodVolumeInBagSearch.Value = ""
        txtBleedingApprovedDoctorSearch.Value = ""
        txtLabTechnicanSearch.Value = ""
        PRLeftDiv.Visible = False
        RunScript("$('#DIV2').removeClass('disply')", True)
        btnAddNew.Visible = True
        ' InitializeContents rebinds without filters, and the following scripts make the grid tab
        ' active again.
        InitializeContents()
        RunScript("$('#LiOne').removeClass('active');$('#LiTwo').addClass('active');", True)
        RunScript("$('#tab_5_contents').removeClass('tab_contents_active');$('#tab_grid_contents').addClass('tab_contents_active');", True)
    End Sub
#End Region

End Class
