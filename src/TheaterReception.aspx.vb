Imports System.Web
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports System.Web.Services
Imports System.Web.Script.Services
Imports System.Web.Script.Serialization

Partial Public Class Theatre_TheaterReception
    Inherits System.Web.UI.Page
    ''' <summary>
    ''' Shared helper for the session check in Page_Load and for logging exceptions in the instance
    ''' handlers; the shared web methods below cannot reach this field, so each creates its own
    ''' instance.
    ''' </summary>
    Dim _genFn As New GenFunction
#Region "Page Events"
    ''' <summary>
    ''' On first load, binds an empty table so the repeater renders before data arrives, caches the
    ''' theatre list, records the revert right for client script, and only then calls FillRepeater,
    ''' which needs the cached list while rows bind.
    ''' </summary>
    Protected Sub Page_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        _genFn.CheckSession()
        If Not IsPostBack Then
            rptBookingList.DataSource = New DataTable
            rptBookingList.DataBind()
            Dim dt As DataTable = New Cylaza.Mediware.CAS.Domain.TheaterBLL().GetTheatreDetails("")
            ' Kept in view state so rptBookingList_ItemDataBound can fill every row's theatre
            ' drop-down, on this load and on later postbacks, without querying the theatre list
            ' again.
            ViewState("DtTheater") = dt
            Dim _LabResultBLL As New Cylaza.Mediware.CAS.Domain.LabResultBLL
            ' A rights count of zero means the user may not revert a status; the hidden field
            ' passes "N" or "Y" to the page, and RevertPatient repeats the same check on the
            ' server.
            Dim RCount As Integer = _LabResultBLL.GetUserRightsCount(Session("HoCode"), Session("UserCode"), Session("UserName"), "TH", "S", "ALLOW_REVERT_STATUS")
            If RCount = 0 Then
                hdnRevertRight.Value = "N"
            Else
                hdnRevertRight.Value = "Y"
            End If
            FillRepeater()
        End If
    End Sub
#End Region
#Region "General"
    ''' <summary>
    ''' Builds a filter string from the search inputs, joining clauses with AND, then binds the
    ''' patient list returned for that filter, the session hospital code and the show-all flag.
    ''' Example: selection index 1, ID "IP12", name "ann" gives " IP_NO =  'IP12' AND PTC_PTNAME
    ''' like '%ANN%'". On any exception the error is logged and the repeater keeps its previous
    ''' rows.
    ''' </summary>
    Private Sub FillRepeater(Optional ByVal _filter As String = "")
        Try
            Dim dtTotal As DataTable
            Dim _theatreBll As New Cylaza.Mediware.CAS.Domain.TheaterBLL()
            Dim IsShowAll As Boolean
            If Len(Trim(txtID.Value)) > 0 Then
                ' Index 0 treats the input as a patient number, normalises it with
                ' PatientNumberConvert and writes it back into the text box so the user sees the
                ' converted form; index 1 matches the raw value on IP_NO; any other index adds no
                ' ID clause.
                If cmbWiseSelection.SelectedIndex = 0 Then
                    If Len(Trim(txtID.Value)) > 0 Then
                        hidID.Value = New Cylaza.Mediware.CAS.Domain.PatientBLL().PatientNumberConvert(txtID.Value.Trim())
                    End If
                    txtID.Value = hidID.Value.Trim()
                    ' Single quotes are doubled so a quote typed by the user stays inside the
                    ' string literal; each later clause does the same.
                    _filter = _filter & "pt_no =  '" & txtID.Value.Trim.Replace("'", "''") & "'  "
                ElseIf cmbWiseSelection.SelectedIndex = 1 Then
                    If txtID.Value.Trim().Length > 0 Then
                        If _filter.Trim.Length > 0 Then
                            _filter = _filter & "AND IP_NO =  '" & txtID.Value.Trim().Replace("'", "''") & "' "
                        Else
                            _filter = _filter & " IP_NO =  '" & txtID.Value.Trim().Replace("'", "''") & "' "
                        End If
                    End If
                End If

            End If
            If Len(Trim(txtPtName.Value)) > 0 Then

                If _filter.Trim.Length > 0 Then
                    ' The name is upper-cased and wrapped in % wildcards, so any patient name
                    ' containing the typed text matches.
                    _filter = _filter & "AND PTC_PTNAME like '%" & UCase(txtPtName.Value).Replace("'", "''") & "%'"
                Else
                    _filter = _filter & " PTC_PTNAME like '%" & UCase(txtPtName.Value).Replace("'", "''") & "%' "
                End If
            End If
            ' The surgeon clause uses the code in hiddocode, not the typed name, and is added only
            ' when both are filled; an empty surgeon box clears that code so an old selection
            ' stops filtering.
            If Len(Trim(txtSurgon.Value)) > 0 Then
                If Len(Trim(hiddocode.Value)) > 0 Then
                    If _filter.Trim.Length > 0 Then
                        _filter = _filter & "AND Docode = '" & UCase(hiddocode.Value).Replace("'", "''") & "' "
                    Else
                        _filter = _filter & "Docode = '" & UCase(hiddocode.Value).Replace("'", "''") & "'  "
                    End If
                End If
            Else
                hiddocode.Value = ""
            End If
            IsShowAll = False
            If (chkShowAll.Checked = True) Then
                IsShowAll = True
            Else
                IsShowAll = False
            End If
            dtTotal = _theatreBll.GetPatientList(_filter, Session("HoCode"), IsShowAll)

            rptBookingList.DataSource = dtTotal
            rptBookingList.DataBind()

        Catch ex As Exception
            _genFn.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub
#End Region
    Protected Sub btnSearch_ServerClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSearch.ServerClick
        FillRepeater()
    End Sub
    Protected Sub rptBookingList_ItemDataBound(sender As Object, e As System.Web.UI.WebControls.RepeaterItemEventArgs) Handles rptBookingList.ItemDataBound
        Try
            ' Only data rows hold the drop-down and hidden field; header, footer and separator
            ' items are skipped.
            If (e.Item.ItemType = ListItemType.Item) Or (e.Item.ItemType = ListItemType.AlternatingItem) Then

                Dim ddlData As DropDownList = CType(e.Item.FindControl("ddltheatre"), DropDownList)


                If Not IsNothing(ddlData) Then
                    ddlData.DataSource = ViewState("DtTheater")

                    ddlData.DataTextField = "THC_DESC"
                    ddlData.DataValueField = "TH_CODE"
                    ddlData.DataBind()
                    ' Inserted after DataBind so the placeholder sits at index 0 and stays
                    ' selected when the row has no theatre code.
                    ddlData.Items.Insert(0, New ListItem("--Select--", "0"))
                End If
                Dim theatre As HtmlInputHidden = CType(e.Item.FindControl("hidthcode"), HtmlInputHidden)
                ' The hidden field carries the row's current theatre code, which preselects the
                ' matching drop-down entry.
                If theatre.Value.Trim.Length > 0 Then
                    ddlData.SelectedValue = theatre.Value.Trim()
                End If
            End If
        Catch ex As Exception
            _genFn.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub
    ''' <summary>
    ''' Clears the ID, name, surgeon text and surgeon code before reloading, so the list is filtered
    ''' only by the show-all checkbox; the selection mode is left unchanged.
    ''' </summary>
    Protected Sub imgClear_ServerClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles imgClear.ServerClick
        Try
            txtID.Value = ""
            txtPtName.Value = ""
            txtSurgon.Value = ""
            hiddocode.Value = ""
            FillRepeater()
        Catch ex As Exception
            _genFn.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub
    ''' <summary>
    ''' Called from client script with rows of string pairs. Looks up the status whose description,
    ''' with spaces removed and upper-cased, equals "IN", and passes its TD_CODE to
    ''' SavePatientArrival; if no such status exists an empty code is passed. Flag is "Success" or
    ''' "Failure" for a Boolean result, the result as text for any other value, and "Failure" when
    ''' not signed in, on Nothing, or on an exception.
    ''' </summary>
    <WebMethod()>
    Public Shared Function MarkPatient(ByVal ParamData As List(Of Dictionary(Of String, String))) As Dictionary(Of String, String)
        Dim _genFn As New GenFunction
        Dim ReturnData As New Dictionary(Of String, String)
        Try
            If Not _genFn.IsSignedIn() Then
                ReturnData.Add("Flag", "Failure")
                Return ReturnData
            End If
            Dim whereClause As String = " where upper(REPLACE(TDC_DESC, chr(32), '')) = 'IN' "
            Dim dtData As DataTable = New Cylaza.Mediware.CAS.Domain.TheaterBLL().GetTheatreStatus(whereClause)
            Dim Tman_Code As String = ""
            If dtData.Rows.Count > 0 Then
                Tman_Code = dtData.Rows(0)("TD_CODE").ToString()
            End If
            Dim Output As Object = New Cylaza.Mediware.CAS.Domain.TheaterBLL().SavePatientArrival(ParamData, Tman_Code, HttpContext.Current.Session("HoCode"))
            If Not IsNothing(Output) Then
                If TypeOf Output Is Boolean Then
                    If CBool(Output) Then
                        ReturnData.Add("Flag", "Success")
                    Else
                        ReturnData.Add("Flag", "Failure")
                    End If
                Else
                    ReturnData.Add("Flag", CStr(Output))
                End If
            Else
                ReturnData.Add("Flag", "Failure")
            End If
        Catch ex As Exception

            _genFn.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
            ReturnData.Add("Flag", "Failure")
        End Try


        Return ReturnData
    End Function
    ''' <summary>
    ''' Repeats the revert-right check on the server because the hidden field only affects the page;
    ''' with a zero count it returns "Failure" before calling RevertPatientArrival with the session
    ''' user and hospital codes.
    ''' </summary>
    <WebMethod()>
    Public Shared Function RevertPatient(ByVal ParamData As List(Of Dictionary(Of String, String))) As Dictionary(Of String, String)
        Dim _genFn As New GenFunction
        Dim ReturnData As New Dictionary(Of String, String)
        Try
            If New Cylaza.Mediware.CAS.Domain.LabResultBLL().GetUserRightsCount(HttpContext.Current.Session("HoCode"), HttpContext.Current.Session("UserCode"), HttpContext.Current.Session("UserName"), "TH", "S", "ALLOW_REVERT_STATUS") = 0 Then
                ReturnData.Add("Flag", "Failure")
                Return ReturnData
            End If
            Dim Output As Object = New Cylaza.Mediware.CAS.Domain.TheaterBLL().RevertPatientArrival(ParamData, HttpContext.Current.Session("UserCode"), HttpContext.Current.Session("HoCode"))
            ' Same mapping as MarkPatient: True becomes "Success", False "Failure", and any other
            ' result is returned as its text.
            ReturnData.Add("Flag", If(TypeOf Output Is Boolean, If(CBool(Output), "Success", "Failure"), CStr(Output)))
        Catch ex As Exception
            _genFn.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
            ReturnData.Add("Flag", "Failure")
        End Try
        Return ReturnData
    End Function
    ''' <summary>
    ''' Autocomplete source returning each doctor matched by prefixText as a DOCODE and DOC_NAME
    ''' pair; exceptions are not caught here and go back to the calling script.
    ''' </summary>
    <WebMethod()>
    Public Shared Function GetDoctorList(ByVal prefixText As String) As List(Of Dictionary(Of String, String))
        Dim Doctors As New List(Of Dictionary(Of String, String))
        For Each row As DataRow In New Cylaza.Mediware.CAS.Domain.TheaterBLL().GetDoctorList(prefixText).Rows
            Doctors.Add(New Dictionary(Of String, String) From {{"DOCODE", row("DOCODE").ToString()}, {"DOC_NAME", row("DOC_NAME").ToString()}})
        Next
        Return Doctors
    End Function
End Class
