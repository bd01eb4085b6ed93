''' <summary>
''' Walks the user from a profile to an order to that order's tag rows, then shows them in a local
''' report, optionally narrowed to one roll. Choosing a profile fills the order list, choosing an
''' order fills the roll list and enables Select, and Select loads every tag for the pair and opens
''' the filter controls. Filter and Clear Filter reload the Tags table and refresh the report. One
''' shared form is handed out until it is disposed. _HasProfile records whether tags have been
''' loaded, so the report-type radio knows when a refresh is worthwhile.
''' </summary>
Public Class frmRptViewer
    Private Shared _instance As frmRptViewer

    Public Shared ReadOnly Property Instance As frmRptViewer
        Get
            ' A new form is built when none exists or the previous one was closed and disposed, so
            ' callers never receive a disposed form.
            If _instance Is Nothing OrElse _instance.IsDisposed Then _instance = New frmRptViewer
            Return _instance
        End Get
    End Property

    ''' <summary>
    ''' Becomes True only after Select loads tags, and is cleared on close.
    ''' </summary>
    Dim _HasProfile As Boolean = False

    Private Sub frmRptViewer_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        _HasProfile = False
        ' Re-enables the reports entries on frmMain so the viewer can be opened again.
        My.Forms.frmMain.ReportsMenuItem.Enabled = True
        My.Forms.frmMain.ReportsToolButton.Enabled = True
    End Sub

    Private Sub frmRptViewer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Filling Profiles feeds the profile combo; the row count is not used.
        Dim l_Count As Integer = Me.ProfilesTable.Fill(Me.LabelsDBDataSet.Profiles)
        ' Starting with no selection means nothing is loaded until the user picks a profile.
        ProfileNameComboBox.SelectedIndex = -1
    End Sub

    Private Sub rdoOrderReport_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OrderReportRadio.CheckedChanged
        ' Reset gives a fresh LocalReport, so the Tags data source is added again before the
        ' report path is set.
        ReportDisplay.Reset()
        ReportDisplay.LocalReport.DataSources.Clear()
        ReportDisplay.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource("Tags", TagsBindingSource))
        ' The handler runs on both checking and unchecking; unchecked means the order-detail
        ' report is chosen instead, and both reports read the same "Tags" source.
        If OrderReportRadio.Checked Then
            ReportDisplay.LocalReport.ReportEmbeddedResource = "LabelInitializer.TagReport.rdlc"
        Else
            ReportDisplay.LocalReport.ReportEmbeddedResource = "LabelInitializer.OrderDetailReport.rdlc"
        End If
        ' Before Select has loaded tags there is nothing to draw, so the refresh is skipped.
        If _HasProfile Then
            Me.ReportDisplay.RefreshReport()
        End If
    End Sub

    Private Sub ProfileNameComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProfileNameComboBox.SelectedIndexChanged
        ' Clearing the whole dataset drops the previous profile's orders, rolls and tags; Select
        ' and the filters stay off until an order is chosen again.
        TagDetails.Clear()
        SelectButton.Enabled = False
        FilterGroup.Enabled = False
        If ProfileNameComboBox.SelectedIndex <> -1 Then
            Using commOrders As New SqlClient.SqlDataAdapter("SELECT DISTINCT OrderNum FROM Tags WHERE ProfileName = @ProfileName", My.Settings.LabelsDBConnectionString)
                commOrders.SelectCommand.Parameters.AddWithValue("@ProfileName", ProfileNameComboBox.Text)
                commOrders.Fill(TagDetails.Orders)
            End Using
            OrderNumComboBox.Enabled = True
            ' Forcing index -1 makes the user choose an order for the new profile, and the order
            ' handler empties Rolls.
            OrderNumComboBox.SelectedIndex = -1
        End If
    End Sub

    Private Sub OrderNumComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OrderNumComboBox.SelectedIndexChanged
        ' Rolls are emptied first so a deselected order leaves no stale roll numbers.
        TagDetails.Rolls.Clear()
        If OrderNumComboBox.SelectedIndex <> -1 Then
            Dim strSQL As String = "SELECT DISTINCT RollNum FROM Tags WHERE ProfileName = @ProfileName AND OrderNum = @OrderNum"
            Using commRolls As New SqlClient.SqlDataAdapter(strSQL, My.Settings.LabelsDBConnectionString)
                commRolls.SelectCommand.Parameters.AddWithValue("@ProfileName", ProfileNameComboBox.Text)
                commRolls.SelectCommand.Parameters.AddWithValue("@OrderNum", OrderNumComboBox.Text)
                Dim l_Count As Integer = commRolls.Fill(TagDetails.Rolls)
            End Using
            SelectButton.Enabled = True
        End If
    End Sub

    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectButton.Click
        ' Cleared first so Fill does not add to the rows of an earlier load.
        TagDetails.Tags.Clear()
        Dim strSQL As String
        strSQL = "SELECT * FROM Tags WHERE ProfileName = @ProfileName AND OrderNum = @OrderNum"
        Using commTags As New SqlClient.SqlDataAdapter(strSQL, My.Settings.LabelsDBConnectionString)
            commTags.SelectCommand.Parameters.AddWithValue("@ProfileName", ProfileNameComboBox.Text)
            commTags.SelectCommand.Parameters.AddWithValue("@OrderNum", OrderNumComboBox.Text)
            commTags.Fill(TagDetails.Tags)
        End Using
        ' Dropping the roll choice disables Filter through its handler until a roll is picked.
        RollNumComboBox.SelectedIndex = -1
        ' Set before the refresh so later switches of report type also refresh.
        _HasProfile = True
        Me.ReportDisplay.RefreshReport()
        FilterGroup.Enabled = True
    End Sub

    Private Sub RollNumComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RollNumComboBox.SelectedIndexChanged
        ' Filter needs a roll to put in its query.
        If RollNumComboBox.SelectedIndex <> -1 Then
            FilterButton.Enabled = True
        Else
            FilterButton.Enabled = False
        End If
    End Sub

    Private Sub btnFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FilterButton.Click
        TagDetails.Tags.Clear()
        Dim strSQL As String
        ' Same query as Select plus the roll number, so the report shows only that roll's tags.
        strSQL = "SELECT * FROM Tags WHERE ProfileName = @ProfileName AND OrderNum = @OrderNum AND RollNum = @RollNum"
        Using commTags As New SqlClient.SqlDataAdapter(strSQL, My.Settings.LabelsDBConnectionString)
            commTags.SelectCommand.Parameters.AddWithValue("@ProfileName", ProfileNameComboBox.Text)
            commTags.SelectCommand.Parameters.AddWithValue("@OrderNum", OrderNumComboBox.Text)
            commTags.SelectCommand.Parameters.AddWithValue("@RollNum", RollNumComboBox.Text)
            Dim l_Count As Integer = commTags.Fill(TagDetails.Tags)
        End Using
        Me.ReportDisplay.RefreshReport()
    End Sub

    Private Sub btnClearFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearFilterButton.Click
        ' Reloads the unfiltered set with Select's query, then clears the roll choice so Filter is
        ' disabled again.
        TagDetails.Tags.Clear()
        Dim strSQL As String
        strSQL = "SELECT * FROM Tags WHERE ProfileName = @ProfileName AND OrderNum = @OrderNum"
        Using commTags As New SqlClient.SqlDataAdapter(strSQL, My.Settings.LabelsDBConnectionString)
            commTags.SelectCommand.Parameters.AddWithValue("@ProfileName", ProfileNameComboBox.Text)
            commTags.SelectCommand.Parameters.AddWithValue("@OrderNum", OrderNumComboBox.Text)
            commTags.Fill(TagDetails.Tags)
        End Using
        RollNumComboBox.SelectedIndex = -1
        Me.ReportDisplay.RefreshReport()
    End Sub

End Class
