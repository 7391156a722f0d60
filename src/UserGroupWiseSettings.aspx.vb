' Drives a page where one active user is picked and a set of housekeeping locations and beds is
' ticked for that user and saved. First load binds the user list and both repeaters; choosing a
' user ticks the rows already stored for that user. Saving collects the ticked rows' hidden codes
' into one DTO and reloads the stored settings afterwards. Every handler that re-renders calls
' SetDatatable so the client script is applied again.
Imports Cylaza.Sysatro.CAS.Core
Imports Cylaza.Sysatro.CAS.Domain
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls

Partial Class HK_UserGroupWiseSettings
    Inherits System.Web.UI.Page
    ''' <summary>
    ''' Shared helper used for the session check, error logging and injecting client script.
    ''' </summary>
    Dim _genFun As New GenFunction
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Runs on every request, postbacks included, before any binding.
        _genFun.CheckSession()
        ' Binding happens only on the first request; on postbacks the repeaters are rebuilt from
        ' view state, so the posted checkbox states are kept.
        If Not IsPostBack Then
            LoadUsers()
            FillLocation()
            FillBeds()
            _genFun.RunScript(Me, "SetDatatable();", True)
        End If
    End Sub

    Private Sub LoadUsers()
        Dim crit As New Criteria()
        crit.Add("Active", "=", "Y", "")
        Dim bllUsers As New UserProfileBLL
        Dim dtUsr As DataTable = bllUsers.RetrieveAsDt(crit)
        ' Sorts active users by Username; CopyToDataTable throws when no user is active, because
        ' it refuses an empty row set.
        cmbUsers.DataSource = dtUsr.Select("", "Username").CopyToDataTable
        cmbUsers.DataTextField = "UserName"
        cmbUsers.DataValueField = "UserCode"
        cmbUsers.DataBind()
        ' The placeholder sits at index 0 with value "0"; ValidatePage and the selection handler
        ' treat index 0 as "no user".
        cmbUsers.Items.Insert(0, New ListItem("--Select--", 0))
    End Sub

    Private Sub FillLocation()
        Try
            Dim _oHouseKeepBLL As New HouseKeepingBLL()
            Dim result As DataTable = _oHouseKeepBLL.Getlocation()
            ' An empty result still binds an empty DataTable, so the repeater renders no stale
            ' rows.
            If result.Rows.Count > 0 Then
                rptLocation.DataSource = result
                rptLocation.DataBind()
            Else
                rptLocation.DataSource = New DataTable()
                rptLocation.DataBind()
            End If
        Catch ex As Exception
            ' The log entry carries the method name and request URL, while the user only sees a
            ' generic message.
            _genFun.AddToLogFile(String.Concat("Method : ", System.Reflection.MethodInfo.GetCurrentMethod().Name, " , Exception: ", ex.Message, " Exception Path : ", HttpContext.Current.Request.RawUrl), ex, "", "")
            _genFun.RunScript(Me, "ShowError('Error','Failed to load List ');", True)
        Finally

        End Try
    End Sub

    Private Sub FillBeds()
        Try
            Dim _oHouseKeepBLL As New HouseKeepingBLL()
            Dim result As DataTable = _oHouseKeepBLL.GetBeds()
            ' Same pattern as FillLocation, for the bed repeater.
            If result.Rows.Count > 0 Then
                RptBeds.DataSource = result
                RptBeds.DataBind()
            Else
                RptBeds.DataSource = New DataTable()
                RptBeds.DataBind()
            End If
        Catch ex As Exception
            _genFun.AddToLogFile(String.Concat("Method : ", System.Reflection.MethodInfo.GetCurrentMethod().Name, " , Exception: ", ex.Message, " Exception Path : ", HttpContext.Current.Request.RawUrl), ex, "", "")
            _genFun.RunScript(Me, "ShowError('Error','Failed to load List ');", True)
        Finally

        End Try
    End Sub
    Private Function ValidatePage() As Boolean

        Dim sblValid As New ArrayList
        Dim dblValid As New ArrayList

        ' The warning script is not run at startup, unlike SetDatatable.
        If Me.cmbUsers.SelectedIndex = 0 Then
            _genFun.RunScript(Me, "ShowError('Warning','Please select a user name')", False)
            Return False
        Else
            For intRowCnt As Integer = 0 To rptLocation.Items.Count - 1

                ' Both repeaters use the same checkbox ID; FindControl resolves it within each
                ' item's own naming container.
                If DirectCast(rptLocation.Items(intRowCnt).FindControl("chkRoWSelect"), CheckBox).Checked = False Then
                    sblValid.Add(1)
                End If

            Next
            For intRowCnt As Integer = 0 To RptBeds.Items.Count - 1

                If DirectCast(RptBeds.Items(intRowCnt).FindControl("chkRoWSelect"), CheckBox).Checked = False Then
                    dblValid.Add(1)
                End If
            Next
            ' Once a user is chosen the function returns True, so saving with no rows ticked sends
            ' empty lists.
            Return True
        End If


    End Function

    Protected Sub btnSave_ServerClick(sender As Object, e As EventArgs) Handles btnSave.ServerClick
        If ValidatePage() = True Then
            Dim Usersave As New HouseKeepingDto()
            With Usersave
                ' SelectedValue is the UserCode bound in LoadUsers.
                .usercode = cmbUsers.SelectedValue
                Dim lstLocations As New List(Of LocationDto)
                Dim lstBeds As New List(Of BedsDto)
                For intRowCnt As Integer = 0 To rptLocation.Items.Count - 1
                    Dim objlocdto As New LocationDto
                    If DirectCast(rptLocation.Items(intRowCnt).FindControl("chkRoWSelect"), CheckBox).Checked = True Then
                        ' CType throws if the hidden value is not numeric text.
                        objlocdto.hlcode = CType(DirectCast(rptLocation.Items(intRowCnt).FindControl("hidlocode"), HtmlInputHidden).Value, Integer)
                    End If
                    ' Only DTOs with a nonzero hlcode are kept; a ticked row whose hidden value
                    ' converts to 0 is dropped too.
                    If Not objlocdto.hlcode = 0 Then
                        lstLocations.Add(objlocdto)
                    End If
                Next
                For intRowCnt As Integer = 0 To RptBeds.Items.Count - 1
                    Dim objbeddto As New BedsDto
                    If DirectCast(RptBeds.Items(intRowCnt).FindControl("chkRoWSelect"), CheckBox).Checked = True Then

                        ' Bed codes are kept as text, unlike location codes.
                        objbeddto.bdcode = DirectCast(RptBeds.Items(intRowCnt).FindControl("hidbdcode"), HtmlInputHidden).Value

                    End If
                    ' An empty bdcode means the row was not ticked or had no code, so it is left
                    ' out.
                    If Not objbeddto.bdcode = "" Then
                        lstBeds.Add(objbeddto)
                    End If
                Next

                .location = lstLocations
                .beds = lstBeds
            End With
            Dim _oHouseKeepBLL As New HouseKeepingBLL()
            Dim result As Object = _oHouseKeepBLL.SaveUserSettings(Usersave)
            ' A result that is not Boolean shows no message, but SetDatatable still runs below.
            If TypeOf (result) Is Boolean Then
                If result Then
                    _genFun.RunScript(Me, "ShowError('Info','Data Saved Successfully')", False)
                    ' Clears the header select-all boxes, which FillUserSettings does not touch.
                    _genFun.RunScript(Me, "$('#rptLocation_chkSelectAll').prop('checked', '');", True)
                    _genFun.RunScript(Me, "$('#RptBeds_chkSelectAll').prop('checked', '');", True)
                    ' Reloads from storage so the ticks show what was actually saved.
                    FillUserSettings(cmbUsers.SelectedValue)
                Else
                    _genFun.RunScript(Me, "ShowError('Error','Failed To Save')", False)
                End If
            End If
            _genFun.RunScript(Me, "SetDatatable();", True)
        Else
            _genFun.RunScript(Me, "SetDatatable();", True)
        End If
    End Sub


    Protected Sub cmbUsers_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbUsers.SelectedIndexChanged
        ' Index 0 is the placeholder, so no settings are loaded for it.
        If Me.cmbUsers.SelectedIndex > 0 Then
            FillUserSettings(cmbUsers.SelectedValue)
            _genFun.RunScript(Me, "SetDatatable();", True)
        Else
            _genFun.RunScript(Me, "SetDatatable();", True)
        End If
    End Sub

    Private Sub FillUserSettings(ByVal Ugcode As String)
        Dim _oHouseKeepBLL As New HouseKeepingBLL()
        Dim result As DataTable = _oHouseKeepBLL.GetUserGroupSettings(Ugcode)
        ' A Nothing result leaves the current ticks unchanged.
        If Not IsNothing(result) Then
            If result.Rows.Count > 0 Then
                ' All ticks are cleared first so a previously selected user's rows do not remain
                ' ticked.
                For intRowCnt As Integer = 0 To rptLocation.Items.Count - 1
                    DirectCast(rptLocation.Items(intRowCnt).FindControl("chkRoWSelect"), CheckBox).Checked = False
                Next
                For intRowCnt As Integer = 0 To RptBeds.Items.Count - 1
                    DirectCast(RptBeds.Items(intRowCnt).FindControl("chkRoWSelect"), CheckBox).Checked = False
                Next
                ' Each stored row may carry a location code, a bed code or both; each is matched
                ' against every item, e.g. 3 rows with 10 locations and 20 beds make 90
                ' comparisons.
                For Each dr As DataRow In result.Rows
                    For intRowCnt As Integer = 0 To rptLocation.Items.Count - 1
                        If Not IsDBNull(dr("HL_CODE")) Then
                            ' The stored value is compared with the hidden field's text, so a
                            ' stored 5 matches a hidden "5".
                            If dr("HL_CODE") = DirectCast(rptLocation.Items(intRowCnt).FindControl("hidlocode"), HtmlInputHidden).Value Then
                                DirectCast(rptLocation.Items(intRowCnt).FindControl("chkRoWSelect"), CheckBox).Checked = True
                            End If
                        End If
                    Next
                    For intRowCnt As Integer = 0 To RptBeds.Items.Count - 1
                        If Not IsDBNull(dr("BD_CODE")) Then
                            If dr("BD_CODE") = DirectCast(RptBeds.Items(intRowCnt).FindControl("hidbdcode"), HtmlInputHidden).Value Then
                                DirectCast(RptBeds.Items(intRowCnt).FindControl("chkRoWSelect"), CheckBox).Checked = True
                            End If
                        End If
                    Next

                Next
            Else
                ' No stored settings for this user, so every row ends up unticked.
                For intRowCnt As Integer = 0 To rptLocation.Items.Count - 1
                    DirectCast(rptLocation.Items(intRowCnt).FindControl("chkRoWSelect"), CheckBox).Checked = False
                Next
                For intRowCnt As Integer = 0 To RptBeds.Items.Count - 1
                    DirectCast(RptBeds.Items(intRowCnt).FindControl("chkRoWSelect"), CheckBox).Checked = False
                Next
            End If
        End If
    End Sub

End Class
