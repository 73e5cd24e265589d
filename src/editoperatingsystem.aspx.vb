' Lets a security administrator edit one operating system record, chosen by the OperatingSystemID
' query string value. On first load the page checks the session and role, fills the host type list
' and then loads the record into the form. It keeps the original heartbeat hours in hidden fields.
' Saving writes the form back and, when either heartbeat hour differs from its original,
' re-randomizes host heartbeat times for that operating system name.
Imports System.Data.SqlClient
Imports System.Web
Imports System.Web.UI.WebControls
Imports Telerik.Web.UI
Imports Passwordstate

Partial Class admin_hostsoperatingsystems_editoperatingsystem
    Inherits System.Web.UI.Page

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Runs only on the first request, so postbacks keep the values the user has edited instead
        ' of reloading them from the record.
        If Not Page.IsPostBack Then

            Common.QuerySessionStatus(Page.Request.Url.AbsolutePath)

            litHead.Text = Environment.NewLine & Common.ReturnCSSStyling()

            If SecurityAdmin.QueryIfSecurityAdminRole("PS Host Types & Operating Systems") = False Then
                Response.Redirect("/error/nonsecurityadmin.aspx", True)
            End If

            ' Host types must be loaded before PopulateFields, because it selects the record's
            ' host type by value from this list.
            QueryHostTypes()
            PopulateFields()

            OperatingSystem.Focus()

        End If

    End Sub


    Sub PopulateFields()

        Dim dt As DataTable = Passwordstate.OperatingSystem.QueryOperatingSystems("", Request.QueryString("OperatingSystemID"))

        If dt.Rows.Count = 0 Then
            HttpContext.Current.Session("FunctionCall") = "Page = " & Page.Request.Url.AbsolutePath & ", Method = " & System.Reflection.MethodInfo.GetCurrentMethod.Name
            Response.Redirect("/error/recordnotfound.aspx", False)
        Else
            For Each dr As DataRow In dt.Rows
                HostTypes.SelectedValue = dr("HostTypeID")
                OperatingSystem.Text = dr("OperatingSystem").ToString()
                ADAttribute.Text = dr("ADAttribute").ToString()
                ' The stored hour is a whole number, so appending ":00" makes it parse as hours
                ' and minutes; for example 7 becomes "7:00", which is seven hours.
                HeartbeatStartHour.SelectedTime = TimeSpan.Parse(dr("HeartbeatStartHour").ToString() & ":00")
                HeartbeatEndHour.SelectedTime = TimeSpan.Parse(dr("HeartbeatEndHour").ToString() & ":00")
                ' SaveButton_Click compares against these copies of the original hours to tell
                ' whether the heartbeat window changed.
                Hidden_HeartbeatStartHour.Text = dr("HeartbeatStartHour").ToString()
                Hidden_HeartbeatEndHour.Text = dr("HeartbeatEndHour").ToString()

                ' Built-in records keep their name locked.
                If dr("Inbuilt").ToString() = "True" Then
                    OperatingSystem.Enabled = False
                End If
            Next
        End If

        dt.Dispose()

    End Sub


    Sub QueryHostTypes()

        Dim ListItemID As Integer = 0

        Dim dt As DataTable = HostType.QueryHostTypes(New String() {""})

        If dt.Rows.Count = 0 Then
            HttpContext.Current.Session("FunctionCall") = "Page = " & Page.Request.Url.AbsolutePath & ", Method = " & System.Reflection.MethodInfo.GetCurrentMethod.Name
            Response.Redirect("/error/recordnotfound.aspx", False)
        Else
            For Each dr As DataRow In dt.Rows

                Dim item As New RadComboBoxItem
                item.Text = dr("HostType").ToString()
                item.Value = dr("HostTypeID").ToString()
                ' Items are inserted at a rising index, so the list keeps the order the query
                ' returned.
                HostTypes.Items.Insert(ListItemID, item)

                ListItemID = ListItemID + 1

            Next
        End If

        dt.Dispose()

    End Sub


    Protected Sub CancelButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CancelButton.Click
        Response.Redirect("operatingsystems.aspx")
    End Sub


    Protected Sub SaveButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SaveButton.Click

        Passwordstate.OperatingSystem.UpdateOperatingSystem(Request.QueryString("OperatingSystemID"), HostTypes.SelectedValue, OperatingSystem.Text, ADAttribute.Text, HeartbeatStartHour.SelectedTime.Value.Hours, HeartbeatEndHour.SelectedTime.Value.Hours)

        ' The hours are compared as trimmed strings; for example, a selected start hour of 8
        ' against a stored "8" counts as unchanged, so nothing is re-randomized.
        If (Trim(HeartbeatStartHour.SelectedTime.Value.Hours.ToString()) <> Trim(Hidden_HeartbeatStartHour.Text)) Or (Trim(HeartbeatEndHour.SelectedTime.Value.Hours.ToString()) <> Trim(Hidden_HeartbeatEndHour.Text)) Then
            Host.RandomizeHeartbeatTimes(OperatingSystem.Text, HeartbeatStartHour.SelectedTime.Value.Hours, HeartbeatEndHour.SelectedTime.Value.Hours)
        End If

        Response.Redirect("operatingsystems.aspx")

    End Sub


End Class
