Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports System.Data.SqlClient
Imports Cylaza.Mediware.CAS.Domain
Imports Cylaza.Mediware.CAS.Core
Imports Cylaza.Mediware


Partial Public Class OP_OPChartRequisition
    Inherits System.Web.UI.Page
    ''' <summary>
    ''' Shared helper that every handler uses for session checks, client-side script injection, date
    ''' parsing and exception logging.
    ''' </summary>
    Private _genFn As New GenFunction


    ''' <summary>
    ''' Runs on every request. The first load seeds the form, and later postbacks only re-evaluate
    ''' rights. The date is formatted with the invariant culture so the dd/MM/yyyy text does not
    ''' depend on the server locale. An empty item grid is bound so the repeater renders its footer,
    ''' which is where rows are typed.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            ' CheckSession runs before any Session value is read. If UserName or HoCode is absent,
            ' calling ToString on Nothing raises NullReferenceException, which the Catch below
            ' only logs.
            _genFn.CheckSession()
            If Page.IsPostBack = False Then
                txtMsgDate.Value = Date.Now.ToString("dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture)
                txtuser.Value = Session("UserName").ToString().Trim
                Dim mhCode As String = Session("HoCode").ToString()
                hfmhcode.Value = mhCode
                lblWarningMessage.Text = ""
                ' The item repeater holds no server-side table between requests. Each command
                ' rebuilds its rows from the posted controls, so this first bind only establishes
                ' the empty layout.
                DefaultFillRepater()
            End If
            ' Called on every load, including postbacks, so the save button's enabled state
            ' follows the user's Add right before any event handler runs.
            EditDelRights()
        Catch ex As Exception
            _genFn.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub

    ''' <summary>
    ''' Binds a zero-row table with the same seven columns that RptAddItems_ItemCommand builds. The
    ''' repeater still creates its header and footer templates, so the footer entry fields exist
    ''' even before any item is added.
    ''' </summary>
    Private Sub DefaultFillRepater()

        Dim dt As New DataTable

        dt.Columns.Add("Sl")
        dt.Columns.Add("PID")
        dt.Columns.Add("PName")
        dt.Columns.Add("Remarks")
        dt.Columns.Add("Saved")
        dt.Columns.Add("Removed")
        dt.Columns.Add("VSl")

        RptAddItems.DataSource = dt
        RptAddItems.DataBind()

    End Sub

    ''' <summary>
    ''' Binds an empty three-column table to the chart-out repeater, which clears any earlier result
    ''' before btnchart_ServerClick binds fresh data.
    ''' </summary>
    Private Sub FillRepater()
        Dim ChartoutDetails As New DataTable

        ChartoutDetails.Columns.Add("takenby")
        ChartoutDetails.Columns.Add("ouc_desc")
        ChartoutDetails.Columns.Add("chd_out")

        rptChartoutDet.DataSource = ChartoutDetails
        rptChartoutDet.DataBind()
    End Sub

    ''' <summary>
    ''' Looks up chart-out records for the patient ID held in hfPatientID, binds them, and then asks
    ''' the browser to run setchartoutlist. Both branches bind the same table, so an empty result
    ''' simply shows an empty list.
    ''' </summary>
    Protected Sub btnchart_ServerClick(sender As Object, e As EventArgs) Handles btnchart.ServerClick
        Try
            FillRepater()
            Dim strPatientID As String = hfPatientID.Value
            Dim dtChartOut As New DataTable
            dtChartOut = New OutPatientBLL().CheckChartOut(strPatientID)
            If dtChartOut.Rows.Count > 0 Then
                rptChartoutDet.DataSource = dtChartOut
                rptChartoutDet.DataBind()
            Else
                rptChartoutDet.DataSource = dtChartOut
                rptChartoutDet.DataBind()
            End If
            _genFn.RunScript(Me, "setchartoutlist();", True)
        Catch ex As Exception
            _genFn.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub

    ''' <summary>
    ''' Handles the four footer and row commands of the item grid. The footer row, reached as the
    ''' last child of the repeater's Controls collection, works as the entry form. hdnMode "E" means
    ''' the footer currently holds a row loaded by EditRow, and any other value means the footer
    ''' holds a new entry. Every branch ends by renumbering visible serials and re-applying rights.
    ''' </summary>
    Protected Sub RptAddItems_ItemCommand(source As Object, e As RepeaterCommandEventArgs) Handles RptAddItems.ItemCommand
        Try
            Dim dtItems As New DataTable
            Dim drRow As DataRow
            Dim _SlNo As Integer = 0
            Dim _IsInEdit As Integer = 0
            Dim _VSlNo As Integer = 0

            dtItems.Columns.Add("Sl")
            dtItems.Columns.Add("PID")
            dtItems.Columns.Add("PName")
            dtItems.Columns.Add("Remarks")
            dtItems.Columns.Add("Saved")
            dtItems.Columns.Add("Removed")
            dtItems.Columns.Add("VSl")

            Dim i As Integer = 0

            Select Case e.CommandName
                Case "AddRow"


                    ' The footer is always the last control in the repeater. Controls(0) inside it
                    ' is the template container that FindControl searches.
                    Dim ctr As Control = RptAddItems.Controls(RptAddItems.Controls.Count - 1).Controls(0)

                    If CType(ctr.FindControl("txtfooterPid"), HtmlInputText).Value = "" Then
                        _genFn.RunScript(Me, "ShowError('Warning','Patient ID cannot be blank');", False)
                        CType(ctr.FindControl("txtfooterPid"), HtmlInputText).Focus()
                        Exit Sub
                    End If
                    ctr = Nothing


                    ' Rebuilds the current rows from the posted row controls. In edit mode each
                    ' row keeps its original serial from slnohidden, so the row being edited can
                    ' be found by that serial below. Otherwise, serials are renumbered 1..n. VSl
                    ' counts only rows whose hidRemoved is not "1". For example, flags "0","1","0"
                    ' give VSl 1,1,2.
                    With RptAddItems
                        dtItems.Clear()
                        For i = 0 To RptAddItems.Items.Count - 1
                            drRow = dtItems.NewRow()
                            _SlNo = _SlNo + 1
                            If hdnMode.Value = "E" Then
                                drRow("Sl") = CType(RptAddItems.Items(i).FindControl("slnohidden"), HtmlInputHidden).Value
                            Else
                                drRow("Sl") = _SlNo
                            End If

                            If CType(.Items(i).FindControl("hidRemoved"), HtmlInputHidden).Value <> "1" Then
                                _VSlNo = _VSlNo + 1
                            End If
                            drRow("VSl") = _VSlNo
                            drRow("PID") = CType(.Items(i).FindControl("txtPid"), HtmlInputText).Value
                            drRow("PName") = CType(.Items(i).FindControl("TxtPName"), HtmlInputText).Value
                            drRow("Remarks") = CType(.Items(i).FindControl("txtRemarks"), HtmlInputText).Value

                            dtItems.Rows.Add(drRow)
                        Next

                    End With
                    Dim ctrFoot As Control = RptAddItems.Controls(RptAddItems.Controls.Count - 1).Controls(0)

                    Dim Pid As String = (CType(ctrFoot.FindControl("txtfooterPid"), HtmlInputText).Value.Trim())
                    ' The duplicate-PID check is skipped in edit mode, where the footer PID
                    ' belongs to the row being edited and would always match itself. Outside edit
                    ' mode, adding a PID already in the list is refused.
                    If hdnMode.Value.Trim() <> "E" And dtItems.Select("PID='" & Pid & "' ").Count > 0 Then
                        _genFn.RunScript(Me, "ShowError('Warning','Patient duplicate ');", False)
                        CType(ctrFoot.FindControl("txtfooterPid"), HtmlInputText).Focus()
                        Exit Sub
                    End If

                    ' A new row gets the next serial, so with three existing rows it gets Sl 4. In
                    ' edit mode, if a rebuilt row carries the footer's serial, that existing row
                    ' object is reused instead. The mode is then reset to "0" and _IsInEdit is set
                    ' so the row is not added a second time.
                    drRow = dtItems.NewRow()

                    drRow("Sl") = _SlNo + 1
                    If dtItems.Select("Sl='" & CType(ctrFoot.FindControl("footerslno"), HtmlInputHidden).Value & "'").Count <> 0 And hdnMode.Value = "E" Then
                        hdnMode.Value = "0"
                        _IsInEdit = 1
                        drRow = dtItems.Select("Sl='" & CType(ctrFoot.FindControl("footerslno"), HtmlInputHidden).Value & "'").FirstOrDefault()
                    Else
                        drRow("Sl") = _SlNo + 1
                    End If


                    drRow("PID") = CType(ctrFoot.FindControl("txtfooterPid"), HtmlInputText).Value
                    drRow("PName") = CType(ctrFoot.FindControl("txtfooterPName"), HtmlInputText).Value
                    drRow("Remarks") = CType(ctrFoot.FindControl("txtfooterRemarks"), HtmlInputText).Value

                    ' An edited row keeps the Saved and Removed flags that EditRow copied into the
                    ' footer's hidden fields. A new row is appended and starts with both flags set
                    ' to 0.
                    If _IsInEdit = 1 Then
                        drRow("Saved") = CType(ctrFoot.FindControl("HidSaved"), HtmlInputHidden).Value
                        drRow("Removed") = CType(ctrFoot.FindControl("hidRemoved"), HtmlInputHidden).Value
                    Else
                        dtItems.Rows.Add(drRow)
                        drRow("Saved") = 0
                        drRow("Removed") = 0
                    End If
                    ' Continues the running visible count for the footer row. With two visible
                    ' rows, _VSlNo is 2 and a new row gets VSl 3. A footer row flagged as removed
                    ' instead lowers the count by one.
                    If CType(ctrFoot.FindControl("hidRemoved"), HtmlInputHidden).Value <> "1" Then
                        _VSlNo = _VSlNo + 1
                    Else
                        _VSlNo = _VSlNo - 1
                    End If
                    drRow("VSl") = _VSlNo


                    ctrFoot = Nothing
                    ' The rebuilt table becomes the new repeater source, and the save button is
                    ' enabled. EditDelRights at the end of this handler can disable it again if
                    ' the user lacks the Add right.
                    dtItems.AcceptChanges()
                    RptAddItems.DataSource = dtItems
                    RptAddItems.DataBind()
                    btnSave.Disabled = False

                    RptAddItems.Controls(RptAddItems.Controls.Count - 1).Controls(0).FindControl("txtfooterPid").Focus()
                ' Sets edit mode and finds the row whose hidden serial equals the command
                ' argument. Its PID, name, remarks and both hidden flags are copied into the
                ' footer. The PID box is disabled so that only the name and remarks are edited,
                ' and focus moves to remarks.
                Case "EditRow"
                    hdnMode.Value = "E"
                    With RptAddItems
                        dtItems.Clear()
                        For SelIndex = 0 To RptAddItems.Items.Count - 1
                            If e.CommandArgument = CType(.Items(SelIndex).FindControl("slnohidden"), HtmlInputHidden).Value Then
                                Dim ctrFooter As Control = RptAddItems.Controls(RptAddItems.Controls.Count - 1).Controls(0)
                                CType(ctrFooter.FindControl("footerslno"), HtmlInputHidden).Value = CType(RptAddItems.Items(SelIndex).FindControl("slnohidden"), HtmlInputHidden).Value
                                CType(ctrFooter.FindControl("txtfooterPid"), HtmlInputText).Value = CType(RptAddItems.Items(SelIndex).FindControl("txtPid"), HtmlInputText).Value
                                CType(ctrFooter.FindControl("txtfooterPid"), HtmlInputText).Disabled = True
                                CType(ctrFooter.FindControl("txtfooterPName"), HtmlInputText).Value = CType(RptAddItems.Items(SelIndex).FindControl("TxtPName"), HtmlInputText).Value
                                CType(ctrFooter.FindControl("txtfooterRemarks"), HtmlInputText).Value = CType(RptAddItems.Items(SelIndex).FindControl("txtRemarks"), HtmlInputText).Value
                                CType(ctrFooter.FindControl("HidSaved"), HtmlInputHidden).Value = CType(RptAddItems.Items(SelIndex).FindControl("HidSaved"), HtmlInputHidden).Value
                                CType(ctrFooter.FindControl("hidRemoved"), HtmlInputHidden).Value = CType(RptAddItems.Items(SelIndex).FindControl("hidRemoved"), HtmlInputHidden).Value
                                ctrFooter = Nothing
                            End If
                        Next
                    End With
                    RptAddItems.Controls(RptAddItems.Controls.Count - 1).Controls(0).FindControl("txtfooterRemarks").Focus()

                ' Rebuilds the list without the row whose serial equals the command argument. The
                ' remaining rows are renumbered 1..n in their current order, and Saved, Removed
                ' and VSl are written as empty strings.
                Case "DeleteRow"
                    Dim dtItem As DataTable
                    dtItem = New DataTable
                    dtItem.Columns.Add("Sl")
                    dtItem.Columns.Add("PID")
                    dtItem.Columns.Add("PName")
                    dtItem.Columns.Add("Remarks")
                    dtItem.Columns.Add("Saved")
                    dtItem.Columns.Add("Removed")
                    dtItem.Columns.Add("VSl")

                    Dim IntSlno As Integer = 0
                    Dim blnvaliditm As Boolean = True
                    For iLoop = 0 To RptAddItems.Items.Count - 1
                        If CType(RptAddItems.Items(iLoop).FindControl("slnohidden"), HtmlInputHidden).Value <> e.CommandArgument.ToString() Then
                            Dim txtPid As String = CType(RptAddItems.Items(iLoop).FindControl("txtPid"), HtmlInputText).Value.Trim()
                            Dim txtPName As String = CType(RptAddItems.Items(iLoop).FindControl("TxtPName"), HtmlInputText).Value.Trim()
                            Dim txtRemarks As String = CType(RptAddItems.Items(iLoop).FindControl("txtRemarks"), HtmlInputText).Value.Trim()

                            IntSlno = IntSlno + 1

                            dtItem.Rows.Add(IntSlno, txtPid, txtPName, txtRemarks, "", "", "")
                        End If
                    Next

                    ' When the last row is deleted, the empty seven-column structure is bound
                    ' again through DefaultFillRepater so the footer still renders for new entry.
                    If dtItem.Rows.Count > 0 Then
                        RptAddItems.DataSource = dtItem
                        RptAddItems.DataBind()
                    Else
                        RptAddItems.DataSource = Nothing
                        RptAddItems.DataBind()
                        DefaultFillRepater()
                    End If
                    hdnMode.Value = "0"
                    RptAddItems.Controls(RptAddItems.Controls.Count - 1).Controls(0).FindControl("txtfooterPid").Focus()

                ' Empties the footer fields, re-enables the PID box and leaves edit mode without
                ' touching the existing rows.
                Case "ClearTxt"
                    Dim ctrFooterClr As Control = RptAddItems.Controls(RptAddItems.Controls.Count - 1).Controls(0)
                    CType(ctrFooterClr.FindControl("txtfooterPid"), HtmlInputText).Value = ""
                    CType(ctrFooterClr.FindControl("txtfooterPid"), HtmlInputText).Disabled = False
                    hdnMode.Value = "0"
                    CType(ctrFooterClr.FindControl("txtfooterPName"), HtmlInputText).Value = ""
                    CType(ctrFooterClr.FindControl("txtfooterRemarks"), HtmlInputText).Value = ""
                    ctrFooterClr = Nothing
                    RptAddItems.Controls(RptAddItems.Controls.Count - 1).Controls(0).FindControl("txtfooterPid").Focus()
            End Select
            ' Runs after every command, so the visible serial boxes match the current row order.
            repeaterSlnoSet()

            EditDelRights()

        Catch ex As Exception
            _genFn.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
            _genFn.RunScript(Me, "ShowError('Error','Failed to Add/Edit items ');", True)
        End Try
    End Sub

    ''' <summary>
    ''' Writes 1..n into txtSlno, counting only rows whose hidRemoved is not "1". Rows flagged as
    ''' removed keep their existing value. For example, flags "0","1","0" give 1, unchanged, 2.
    ''' </summary>
    Private Sub repeaterSlnoSet()
        Dim intSerials As Integer = 0
        For i = 0 To RptAddItems.Items.Count - 1
            If CType(RptAddItems.Items(i).FindControl("hidRemoved"), HtmlInputHidden).Value <> "1" Then
                intSerials = intSerials + 1
                CType(RptAddItems.Items(i).FindControl("txtSlno"), HtmlInputText).Value = intSerials
            End If
        Next
    End Sub

    ''' <summary>
    ''' Fills the footer patient name from the typed ID. It then warns if chart-out records exist
    ''' for that patient.
    ''' </summary>
    Protected Sub btnPtFill_ServerClick(sender As Object, e As EventArgs) Handles btnPtFill.ServerClick
        ' split value(repeater focused control) to get 1st is row count n 2nd is control id of a row             
        Dim _PatientBLL As New PatientBLL()
        Dim _dtPatient As New DataTable()
        Try
            _genFn.CheckSession()
            Dim ctrFoot As Control = RptAddItems.Controls(RptAddItems.Controls.Count - 1).Controls(0)

            If CType(ctrFoot.FindControl("txtfooterPid"), HtmlInputText).Value.Trim().Length = 0 Then
                _genFn.RunScript(Me, "ShowError('Warning','Please enter patient id')", True)
                Exit Sub
            End If

            ' The typed ID is normalised through PatientNumberConvert and written back into the
            ' footer, so the lookup, the chart-out check and any later AddRow all use the same
            ' form.
            Dim strPatientID As String = _PatientBLL.PatientNumberConvert(CType(ctrFoot.FindControl("txtfooterPid"), HtmlInputText).Value.Trim)
            CType(ctrFoot.FindControl("txtfooterPid"), HtmlInputText).Value = strPatientID
            _dtPatient = New OPAdvanceBLL().GetPatientInfo(strPatientID, Session("HoCode").ToString().Trim())
            ' When no patient row comes back, the footer is cleared, which also resets the message
            ' date, and a warning is shown. Processing still continues to the chart-out check.
            If Not IsNothing(_dtPatient) AndAlso _dtPatient.Rows.Count > 0 Then
                CType(ctrFoot.FindControl("txtfooterPName"), HtmlInputText).Value = _dtPatient.Rows(0)("PTC_PTNAME").ToString().Trim()
            Else
                clear()
                _genFn.RunScript(Me, "ShowError('Warning','No patient details found')", True)
            End If

            ' Any row returned by CheckChartOut produces the chart-room warning. The footer values
            ' are left in place, so the user can still add the row.
            Dim chkoutDet As New DataTable()
            chkoutDet = New OutPatientBLL().CheckChartOut(strPatientID)
            If chkoutDet.Rows.Count > 0 Then
                _genFn.RunScript(Me, "ShowError('Warning','Record is not available in chart room')", True)
                Exit Sub
            End If
            ctrFoot = Nothing

        Catch ex As Exception
            _genFn.RunScript(Me, "ShowError('Error','Something wrong happens')", True)
            _genFn.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub

    Private Sub clear()
        Dim ctrFoot As Control = RptAddItems.Controls(RptAddItems.Controls.Count - 1).Controls(0)
        CType(ctrFoot.FindControl("txtfooterPid"), HtmlInputText).Value = ""
        CType(ctrFoot.FindControl("txtfooterPName"), HtmlInputText).Value = ""
        CType(ctrFoot.FindControl("txtfooterRemarks"), HtmlInputText).Value = ""
        ctrFoot = Nothing
        txtMsgDate.Value = Date.Now.ToString("dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture)

    End Sub

    ''' <summary>
    ''' Saves every repeater row as one chart request. The button is disabled first and re-enabled
    ''' only when the save call reports failure. Validation order matters: date, then outlet, then
    ''' row count. Each failed check exits after focusing the offending field.
    ''' </summary>
    Protected Sub btnSave_ServerClick(sender As Object, e As EventArgs) Handles btnSave.ServerClick
        btnSave.Disabled = True
        Dim saveStatus As Boolean
        Dim lstChartRequest As New List(Of ChartRequestDto)
        Dim _OutPatientBLL As New OutPatientBLL()
        Dim dtCurDate As DateTime

        Try
            _genFn.CheckSession()

            ' ConvertToDate reports success through its Boolean result. Only a dd/MM/yyyy value
            ' passes.
            If Not _genFn.ConvertToDate(txtMsgDate.Value.Trim(), dtCurDate, "dd/MM/yyyy") Then
                _genFn.RunScript(Me, "ShowError('Error','Invalid date')", True)
                txtMsgDate.Focus()
                Exit Sub
            End If

            If txtOutlet.Value.Trim().Length <= 0 Then
                _genFn.RunScript(Me, "ShowError('Warning','Please select any outlet')", True)
                txtOutlet.Focus()
                Exit Sub
            End If

            If RptAddItems.Items.Count > 0 Then
                ' Every row currently in the repeater becomes a request. hidRemoved is not
                ' consulted here.
                For ichIssItms = 0 To RptAddItems.Items.Count - 1

                    Dim _ChartRequestDto As New ChartRequestDto()
                    ' Each request's date is the entered message date combined with the current
                    ' time of day in 12-hour form with AM/PM. This produces text like the date
                    ' followed by 02:15:07 PM, parsed back with the matching format string.
                    _genFn.ConvertToDate(txtMsgDate.Value.Trim() & " " & TimeOfDay.ToString("hh:mm:ss tt", System.Globalization.CultureInfo.InvariantCulture), _ChartRequestDto.RRD_DATE, "dd/MM/yyyy hh:mm:ss tt")
                    ' The outlet check above tests the visible txtOutlet text, while the code
                    ' stored comes from hidOutCode.
                    _ChartRequestDto.OU_CODE = hidOutCode.Value
                    _ChartRequestDto.RRC_MHCODE = Session("HoCode").ToString().Trim
                    _ChartRequestDto.US_CODE = Session("UserCode").ToString().Trim
                    _ChartRequestDto.RRC_REQBY = Session("UserName").ToString().Trim
                    ' Every new request is created with chart-out status 'N'.
                    _ChartRequestDto.RRC_CHATOUTSTATUS = "N"c

                    _ChartRequestDto.PT_NO = CType(RptAddItems.Items(ichIssItms).FindControl("txtPid"), HtmlInputText).Value.Trim()
                    _ChartRequestDto.RRC_DESC = CType(RptAddItems.Items(ichIssItms).FindControl("txtRemarks"), HtmlInputText).Value.Trim()

                    lstChartRequest.Add(_ChartRequestDto)


                Next

                ' All requests go to SaveChartRequest in a single call, and saveStatus stays False
                ' if the list is empty.
                If lstChartRequest.Count > 0 Then
                    saveStatus = _OutPatientBLL.SaveChartRequest(lstChartRequest)
                End If

                ' On success the footer, grid, mode and outlet are all reset so the page is ready
                ' for a new requisition.
                If saveStatus Then
                    _genFn.RunScript(Me, "ShowError('Info','Data saved successfully')", True)
                    clear()
                    RptAddItems.DataSource = Nothing
                    RptAddItems.DataBind()
                    DefaultFillRepater()
                    hdnMode.Value = "0"
                    txtOutlet.Value = ""
                    txtOutlet.Focus()
                Else
                    _genFn.RunScript(Me, "ShowError('Error','Failed to save...');", False)
                    btnSave.Disabled = False
                End If

            Else
                ' With no rows, the save button is kept disabled and the delete button is hidden.
                _genFn.RunScript(Me, "ShowError('Warning','No item found for save...');", False)
                btnSave.Disabled = True
                btnDel.Visible = False
                Exit Sub
            End If


        Catch ex As Exception
            _genFn.RunScript(Me, "ShowError('Error','Something wrong happens during saving')", True)
            _genFn.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try


    End Sub

    ''' <summary>
    ''' Loads the user's rights for the module named in the "Module" query value, the CHARTREQUEST
    ''' key and the session HoCode. Only the Add flag is used, and it decides whether the save
    ''' button is enabled. Because this also runs at the end of each grid command, it overrides the
    ''' enabling done in AddRow.
    ''' </summary>
    Private Sub EditDelRights()

        Dim _UserrightsDto As New UserRightsDto
        Dim objUserProfileDAL As New CAS.SqlDataLayer.UserProfileDAL
        Dim StrModuleCode As String = Request("Module")
        _UserrightsDto = objUserProfileDAL.GetUserRightsByUniqueid(Session("UserCode"), StrModuleCode, _
                               "CHARTREQUEST", Session("HoCode"))
        If _UserrightsDto.Add = True Then
            btnSave.Disabled = False
        Else
            btnSave.Disabled = True
        End If

    End Sub
End Class
