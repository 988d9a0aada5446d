' Manages the mapping between OP token rooms, OP counters and clinics. It lists the current
' mappings for the session's HoCode in a repeater and opens an entry panel to add or edit a
' mapping. Save and delete requests go to the BLL with the "OP" type. Hidden fields (hdnRoomSlNo,
' hdnTmnSlNo, hdnHoCode) carry the selected room, the mapping serial and the clinic code between
' postbacks, so the Edit or Delete row command must run before the matching save or delete
' handler. A shared web method serves the room-search dropdown as an HTML list, with the typed
' text highlighted.
Imports Cylaza.Mediware.CAS.Domain
Imports Cylaza.Mediware.CAS.Core
Imports System.Web
Imports System.Web.UI.HtmlControls
Imports System.Web.Services
Imports System.Text.RegularExpressions
Imports System.Text

Partial Class TV_TVOPTokenCallMapping
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Page-level helpers for the session check, logging and client-script injection. They are
    ''' created again for each request along with the page instance.
    ''' </summary>
    Dim _GenFun As New GenFunction
    Dim _TVDisplaySystemBLL As New TVDisplaySystemBLL

    ''' <summary>
    ''' The session check runs on every request, postbacks included. Only the first load resets the
    ''' form and binds the grid. Any exception is logged and swallowed, so the page still renders.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            _GenFun.CheckTVSession()
            If Not IsPostBack Then
                hdnRoomID.Value = ""
                Call ClearAll()
                FillRepeater()
            End If
        Catch ex As Exception
            _GenFun.AddToLogFile("Method : " + System.Reflection.MethodBase.GetCurrentMethod().Name + " , Exception: " + ex.Message + " Exception Path : " + Web.HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub
    ''' <summary>
    ''' Loads every mapping for the session clinic, since the room and serial filters are empty. An
    ''' empty result binds Nothing so stale rows disappear, and shows the no-content and add panels.
    ''' Binding the DataTable uses its DefaultView, so the TRN_SLNO descending sort set on the view
    ''' applies to the rendered rows. SetDatatable() then runs on the client only when rows exist.
    ''' </summary>
    Sub FillRepeater()
        Try
            Dim _Dt As DataTable = _TVDisplaySystemBLL.GetOpTokenRoomMapping(Session("HoCode"), "", "")
            If _Dt.Rows.Count <= 0 Then
                DivView.Visible = True
                divAdd.Visible = True
                DivNoContent.Visible = True
                RptView.DataSource = Nothing
                RptView.DataBind()
            Else
                DivView.Visible = True
                DivNoContent.Visible = False
                Dim view As DataView = _Dt.DefaultView
                view.Sort = "TRN_SLNO Desc"
                RptView.DataSource = _Dt
                RptView.DataBind()
                Call _GenFun.RunScript(Me, "SetDatatable();", True)
            End If
        Catch ex As Exception
            Dim _GenFun As New GenFunction
            _GenFun.AddToLogFile("Method : " + System.Reflection.MethodBase.GetCurrentMethod().Name + " , Exception: " + ex.Message + " Exception Path : " + Web.HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub
    ''' <summary>
    ''' Fills the clinic dropdown. When the first hospital record is not central, all hospitals are
    ''' bound and the list is locked. Otherwise the user's groups are bound and the session clinic
    ''' is preselected, and the list is locked when exactly one group comes back.
    ''' </summary>
    Private Sub FillClinic()
        Dim _HosBLL As New HospitalBLL
        Dim _Hos As New HospitalDto
        Dim _HosCri As New Criteria
        _Hos = _HosBLL.Retrieve(_HosCri).ElementAtOrDefault(0)
        If _Hos.CentralHospital = False Then
            ddlClinic.Enabled = False
            Dim _ItemDT As DataTable
            _ItemDT = _HosBLL.RetrieveAsDt
            ddlClinic.DataSource = _ItemDT
            ddlClinic.DataValueField = "HospitalCode"
            ddlClinic.DataTextField = "HospitalName"
            ddlClinic.DataBind()
        Else
            Dim _ItemDT As DataTable = New UserProfileBLL().GetUserGroups(Session("UserCode"))
            If Not IsNothing(_ItemDT) Then
                ddlClinic.Enabled = True
                ddlClinic.DataSource = _ItemDT
                ddlClinic.DataValueField = "MH_CODE"
                ddlClinic.DataTextField = "MHC_DESC"
                ddlClinic.DataBind()
                If Not IsNothing(Session("HoCode")) Then
                    ddlClinic.SelectedValue = Session("HoCode").ToString.Trim
                End If
                If _ItemDT.Rows.Count = 1 Then
                    ddlClinic.Enabled = False
                End If
            End If
        End If
    End Sub

#Region "Reset"
    ''' <summary>
    ''' Resets the entry form. Clearing hdnTmnSlNo makes btSave_Click leave TmnSlNo unassigned, so
    ''' the next save is built as a new mapping rather than an update. The clinic and counter lists
    ''' are not reset here.
    ''' </summary>
    Sub ClearAll()
        txtRoom.Value = String.Empty
        hdnRoomSlNo.Value = String.Empty
        hdnTmnSlNo.Value = String.Empty
        cmbType.Value = "AL"
    End Sub
#End Region

    ''' <summary>
    ''' Builds a mapping DTO from the entry panel and saves it. A room serial must already be in
    ''' hdnRoomSlNo, or the user gets a warning and nothing is sent.
    ''' </summary>
    Protected Sub btSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btSave.Click
        Try

            Dim _TVDisplayRoomsMappingDto As New TVDisplayRoomsMappingDto
            Dim d_OpCounters As String = Trim(CMBOPcounters.Value)
            If hdnRoomSlNo.Value = "" Then
                Call _GenFun.RunScript(Me, "ShowError('Warning','Please select room');", False)
                Exit Sub
            Else
                With _TVDisplayRoomsMappingDto
                    If hdnTmnSlNo.Value <> "" Then .TmnSlNo = CInt(hdnTmnSlNo.Value)
                    .MhCode = ddlClinic.SelectedValue
                    ' CInt on a non-numeric serial throws. The catch block logs the error, and no
                    ' message reaches the user.
                    .TrnSlNo = CInt(hdnRoomSlNo.Value.Trim())
                    .UserCode = Session("usercode")
                    ' The edit timestamp comes from the web server clock, not from the client.
                    .RmdEdDate = Date.Now
                    .OPTYPE = cmbType.Value
                    .CnCode = d_OpCounters
                End With

                Dim _Msg As String = ""
                ' The BLL result is stored as a String. The If below converts it to Boolean, so
                ' "True" or "False" works, and a non-numeric other text throws into the catch.
                _Msg = _TVDisplaySystemBLL.SaveDisplayRoomMapping(_TVDisplayRoomsMappingDto, "OP")
                ' On success the form is cleared, the panel hidden and the grid reloaded. On
                ' failure the panel stays open with the entered values, so the user can retry.
                If _Msg Then
                    Call ClearAll()
                    Call _GenFun.RunScript(Me, "ShowError('Info','Mapping saved successfully');", False)
                    divBackground.Visible = False
                    divEntry.Visible = False
                    FillRepeater()
                Else
                    Call _GenFun.RunScript(Me, "ShowError('Error','Failed to save mapping');", True)
                End If

                ' Runs after both outcomes, returning keyboard focus to the add button.
                Call _GenFun.RunScript(Me, "$('#btnAdd').focus();", True)

            End If
        Catch ex As Exception
            Dim _GenFun As New GenFunction
            _GenFun.AddToLogFile("Method : " + System.Reflection.MethodBase.GetCurrentMethod().Name + " , Exception: " + ex.Message + " Exception Path : " + Web.HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub

    ''' <summary>
    ''' Closes the panel without clearing its fields. btnAdd_Click clears them before the next use.
    ''' </summary>
    Protected Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            FillRepeater()
            divBackground.Visible = False

            divEntry.Visible = False
            Call _GenFun.RunScript(Me, "$('#btnAdd').focus();", True)
        Catch ex As Exception
            _GenFun.AddToLogFile("Method : " + System.Reflection.MethodBase.GetCurrentMethod().Name + " , Exception: " + ex.Message + " Exception Path : " + Web.HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub

    ''' <summary>
    ''' The Edit command reloads the mapping by its serial, passed as the command argument. Both
    ''' dropdowns are filled before their values are assigned, because a SelectedValue must match an
    ''' item that is already bound. Storing the serial in hdnTmnSlNo turns the next save into an
    ''' update of this row.
    ''' </summary>
    Protected Sub RptView_ItemCommand(ByVal source As Object, ByVal e As System.Web.UI.WebControls.RepeaterCommandEventArgs) Handles RptView.ItemCommand
        Try

            If e.CommandName = "Edit" Then
                divEntry.Visible = True
                divBackground.Visible = True
                Dim _DtRoomMapping As DataTable
                _DtRoomMapping = _TVDisplaySystemBLL.GetOpTokenRoomMapping(Session("HoCode"), e.CommandArgument.ToString, "")
                If Not IsNothing(_DtRoomMapping) And _DtRoomMapping.Rows.Count > 0 Then
                    Call FillClinic()
                    Call FillOpCounters()
                    hdnTmnSlNo.Value = e.CommandArgument.ToString
                    ddlClinic.SelectedValue = _DtRoomMapping.Rows(0)("MH_CODE")
                    txtRoom.Value = _DtRoomMapping.Rows(0)("TRC_DISPLAYNAME")
                    hdnRoomSlNo.Value = _DtRoomMapping.Rows(0)("TRN_SLNO")
                    cmbType.Value = _DtRoomMapping.Rows(0)("TDC_OPTYPE")
                    CMBOPcounters.Value = _DtRoomMapping.Rows(0)("CN_CODE")
                End If
            End If
            ' Delete only records the row's clinic code and mapping serial in hidden fields and
            ' opens the client confirmation dialog. The actual deletion happens in
            ' btnDelete_ServerClick, which reads those fields on the next postback.
            If e.CommandName = "Delete" Then

                hdnHoCode.Value = DirectCast(e.Item.FindControl("hdnMhCode"), HtmlInputHidden).Value.Trim()
                hdnTmnSlNo.Value = e.CommandArgument.ToString
                Call _GenFun.RunScript(Me, "CreateDialog();", True)
            End If

        Catch ex As Exception
            Dim _GenFun As New GenFunction
            _GenFun.AddToLogFile("Method : " + System.Reflection.MethodBase.GetCurrentMethod().Name + " , Exception: " + ex.Message + " Exception Path : " + Web.HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the mapping chosen by the last Delete command, using the user from the session. The
    ''' result goes through the same String-to-Boolean check as save. On success the jQuery UI
    ''' dialog is closed by clicking its close icon, and the grid is refreshed.
    ''' </summary>
    Protected Sub btnDelete_ServerClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.ServerClick
        Dim _Msg As String = ""
        Try
            _Msg = _TVDisplaySystemBLL.DeleteDisplayRoomMapping(hdnTmnSlNo.Value.Trim(), hdnHoCode.Value, Session("UserCode"), "OP")
            If _Msg Then
                FillRepeater()
                Call _GenFun.RunScript(Me, "  $('.ui-icon-closethick').trigger('click');", True)
                Call _GenFun.RunScript(Me, "ShowError('Info','Mapping deleted successfully');", False)
            Else
                Call _GenFun.RunScript(Me, "ShowError('Error','Failed to delete mapping');", True)
            End If
            Call _GenFun.RunScript(Me, "$('#btnAdd').focus();", True)
        Catch ex As Exception
            Dim _GenFun As New GenFunction
            _GenFun.AddToLogFile("Method : " + System.Reflection.MethodBase.GetCurrentMethod().Name + " , Exception: " + ex.Message + " Exception Path : " + Web.HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub

    ''' <summary>
    ''' Opens an empty entry panel: it clears the fields, rebinds both dropdowns and hides the
    ''' no-content message.
    ''' </summary>
    Protected Sub btnAdd_Click(ByVal sender As Object, ByVal e As System.Web.UI.ImageClickEventArgs) Handles btnAdd.Click
        Try
            Call ClearAll()
            FillClinic()
            Call FillOpCounters()
            divBackground.Visible = True
            divEntry.Visible = True
            DivNoContent.Visible = False
            Call _GenFun.RunScript(Me, "$('#txtRoom').focus();", True)
        Catch ex As Exception
            _GenFun.AddToLogFile("Method : " + System.Reflection.MethodBase.GetCurrentMethod().Name + " , Exception: " + ex.Message + " Exception Path : " + Web.HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub

    ''' <summary>
    ''' Room search for the client autocomplete. An expired session returns a one-item "Session
    ''' Expired" list. Only Type "Room" produces output, so other types return an empty string. A
    ''' missing dictionary key throws, and the catch returns 0, which becomes the text "0".
    ''' </summary>
    <WebMethod()>
    Public Shared Function LoadAjax(paramData As Dictionary(Of String, String)) As String
        Dim PAssessmentBLL As New PAssessmentBLL
        Dim _InvestigationBLL As New InvestigationBLL
        Dim _InsuranceBLL As New InsuranceBLL
        Dim _Dt As New DataTable
        Dim _Html As New StringBuilder
        _Html.Append("")
        Try

            If IsNothing(HttpContext.Current.Session("HoCode")) Then
                _Html.AppendLine("<Ul>")
                _Html.AppendLine("<li><a><span style='color:red'>Session Expired</span></a><li>")
                _Html.AppendLine("</Ul>")
                Return _Html.ToString
            End If

            Select Case paramData("Type")
                Case "Room"
                    Dim TVDisplaySystemBLL As New TVDisplaySystemBLL
                    ' The filter is upper-cased and its single quotes doubled before it reaches
                    ' the search call.
                    _Dt = TVDisplaySystemBLL.GetTVConsultingRoomsforSearch(paramData("ClinicId"), paramData("sFilter").ToUpper.Replace("'", "''"), paramData("SelId").Trim, "OP")
                    ' Only rows with TRC_TYPE 'OPR' are listed. The count check comes first
                    ' because CopyToDataTable throws when no rows match.
                    If _Dt.Select("TRC_TYPE='OPR'").Count > 0 Then
                        Dim dtValues As DataTable = _Dt.Select("TRC_TYPE='OPR'").CopyToDataTable()
                        If dtValues.Rows.Count > 0 Then

                            If dtValues.Rows.Count > 0 Then
                                _Html.AppendLine("<Ul>")
                            End If
                            For Each drow As DataRow In dtValues.Rows
                                Dim _DisplayName As String = drow("TRC_DISPLAYNAME").ToString()
                                ' Values are JavaScript-string encoded for the InsertRooms
                                ' literal, then HTML-attribute encoded, because that literal sits
                                ' inside the onclick attribute.
                                Dim _NameArg As String = HttpUtility.HtmlAttributeEncode(HttpUtility.JavaScriptStringEncode(_DisplayName))
                                Dim _SlNoArg As String = HttpUtility.HtmlAttributeEncode(HttpUtility.JavaScriptStringEncode(drow("TRN_SLNO").ToString()))
                                _Html.AppendLine("<li><a href=""javascript:void(0)"" onclick=""javascript:InsertRooms('" & _NameArg & "','" & _SlNoArg & "','" & _NameArg & "');"">" & HighlightMatch(_DisplayName, paramData("sFilter").ToString()) & "</a></li>")
                            Next
                            If dtValues.Rows.Count > 0 Then
                                _Html.AppendLine("</Ul>")
                            End If
                        Else
                            _Html.AppendLine("<Ul>")
                            _Html.AppendLine("<li><a><span style='color:red'>No Rooms Found </span></a><li>")
                            _Html.AppendLine("</Ul>")
                        End If
                    Else
                        _Html.AppendLine("<Ul>")
                        _Html.AppendLine("<li><a><span style='color:red'>No Rooms Found </span></a><li>")
                        _Html.AppendLine("</Ul>")
                    End If
            End Select
            Return _Html.ToString
        Catch ex As Exception
            Dim _GenFun As New GenFunction
            _GenFun.AddToLogFile("Method : " + System.Reflection.MethodBase.GetCurrentMethod().Name + " , Exception: " + ex.Message + " Exception Path : " + Web.HttpContext.Current.Request.RawUrl, ex, "", "")
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Builds HTML-encoded text with each case-insensitive match of the escaped filter wrapped in a
    ''' red span. The span shows the filter as typed, not the text's own casing. For example, text
    ''' "Room A" with filter "room" gives a match at index 0 with length 4, so the output is an
    ''' empty prefix, then "&lt;span style='color:red'&gt;room&lt;/span&gt;", then the encoded " A".
    ''' </summary>
    Private Shared Function HighlightMatch(ByVal text As String, ByVal filter As String) As String
        Dim _Sb As New StringBuilder
        Dim _Last As Integer = 0
        For Each m As Match In Regex.Matches(text, Regex.Escape(filter), RegexOptions.IgnoreCase)
            _Sb.Append(HttpUtility.HtmlEncode(text.Substring(_Last, m.Index - _Last)))
            _Sb.Append("<span style='color:red'>").Append(HttpUtility.HtmlEncode(filter)).Append("</span>")
            _Last = m.Index + m.Length
        Next
        _Sb.Append(HttpUtility.HtmlEncode(text.Substring(_Last)))
        Return _Sb.ToString
    End Function

    ''' <summary>
    ''' Rebinds the OP counter list for the session clinic. A Nothing table binds no items.
    ''' "--Select--" is inserted after DataBind, because binding replaces the existing items. Its
    ''' value equals its text.
    ''' </summary>
    Private Sub FillOpCounters()
        Dim _Counters As DataTable = _TVDisplaySystemBLL.GetOPcounters(Session("HoCode"))
        CMBOPcounters.Items.Clear()
        If Not IsNothing(_Counters) Then

            CMBOPcounters.DataSource = _Counters
            CMBOPcounters.DataValueField = "CN_CODE"
            CMBOPcounters.DataTextField = "CNC_DESC"
        Else
            CMBOPcounters.DataSource = Nothing
        End If

        CMBOPcounters.DataBind()
        CMBOPcounters.Items.Insert(0, "--Select--")
    End Sub
End Class
