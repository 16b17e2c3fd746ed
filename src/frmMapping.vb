' Lets the user map downloaded station and parameter codes onto codes in the project database,
' choose which ones to import, and pick a date range. The constructor fills two grids from
' tab-separated lists, builds a "Convert To" combo column from the database pick lists, and
' restores earlier choices from the ini file's data-mapping section. The cell, button and menu
' handlers keep the Import checkboxes, the combo items and the count labels in step with each
' other. OK writes the choices back to the ini file and the registry, and SelectedStations and
' SelectedParameters return them as dictionaries.
Imports System.Data.OleDb
Imports WRDB.Project, WRDB.DBProviders
Imports WRDB.Project.clsWRDBIniFile.enumSection
Imports WRDB.Controls.DGVEditor
Imports WRDB.Controls.DGVEditor.enumReportScaling

Public Class frmMapping

    ''' <summary>
    ''' Application key passed to the window-position helpers and to SaveSetting, so the form's
    ''' position and the chosen dates are stored under one registry name.
    ''' </summary>
    Private Const REGAPP = "WRDB"

    ''' <summary>
    ''' Editor wrappers around the two grids, kept so the Convert To combo list can be rebuilt when
    ''' a new code is created.
    ''' </summary>
    Private dgvStations As Controls.DGVEditor
    Private dgvParameters As Controls.DGVEditor

    ''' <summary>
    ''' Supplies the database used for the pick lists, for GetPickList lookups and for the existence
    ''' check on new codes.
    ''' </summary>
    Private _Project As clsProject
    ''' <summary>
    ''' Holds the saved mappings under the DownloadMapping keys.
    ''' </summary>
    Private _IniFile As clsWRDBIniFile

    Public Sub New(ByRef IniFile As clsWRDBIniFile, lstStations As List(Of String), lstParameters As List(Of String), ByRef Project As clsProject)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        _IniFile = IniFile
        ' Both fields must be set before Initialize runs, because it reads the project name, the
        ' database and the ini keys.
        _Project = Project


        Initialize(lstStations, lstParameters)

    End Sub

    Friend Sub Initialize(ByVal lstStations As List(Of String), ByVal lstParameters As List(Of String))

        Try

            Dim dtSta As New DataTable    'Creates new station datatable
            Dim dtPar As New DataTable    'Creates new parameter datatable

            ' Points the ini file at this project so the DownloadMapping keys read below belong to
            ' it.
            _IniFile.SetProjectName(_Project.Name)

            ' One pass per grid: Choose returns its first argument on pass 1 (stations) and its
            ' second on pass 2 (parameters), for tables, lists, grids and database names alike.
            For xSta As Integer = 1 To 2
                Dim dtb As DataTable = Choose(xSta, dtSta, dtPar)
                Dim lst As List(Of String) = Choose(xSta, lstStations, lstParameters)
                Dim lstStorResults As New List(Of String)
                ' Fills lstStorResults from the Stations or PCodes table, including a "(Create
                ' New)" entry; this list becomes the Convert To items.
                _Project.DB.FillPickList(lstStorResults, "", Choose(xSta, "Stations", "PCodes"), Choose(xSta, "Station_ID", "PCode"), Choose(xSta, "Station_Name", "Anal_Name"), "(Create New)", "", "")

                Dim dg As DataGridView = Choose(xSta, dgStations, dgParameters)

                ' Column positions are fixed as 0 Import, 1 code, 2 name, 3 units, 4 Convert To
                ' and 5 multiplier; every handler below indexes by these numbers.
                dtb.Columns.Add("Import", GetType(Boolean))            'Import checkbox
                dtb.Columns.Add(Choose(xSta, "Station", "Parameter") & " Code", GetType(String))       'Station/Parameter code
                dtb.Columns.Add(Choose(xSta, "Station", "Parameter") & " Name", GetType(String))       'Station/Parameter Name
                dtb.Columns.Add("Units", GetType(String))           'Units
                dtb.Columns.Add("Convert To", GetType(String))     'Option to force convert to a different WRDB.PCode
                dtb.Columns.Add("Multiplier", GetType(Single))     'Data multiplier

                Dim arr() As String
                ' Each entry is tab-separated: a code, then a name cut to 60 characters, and for
                ' parameters a third field with units. A line with fewer fields throws, and the
                ' Catch below reports it, which ends the setup.
                For Each s As String In lst
                    arr = (s.Split(vbTab))
                    If xSta = 1 Then
                        dtb.Rows.Add(True, arr(0), Strings.Left(arr(1), 60))
                    Else
                        dtb.Rows.Add(True, arr(0), Strings.Left(arr(1), 60), arr(2))
                    End If
                Next


                With dg
                    .DataSource = dtb

                    .AllowUserToAddRows = False
                    .AllowUserToDeleteRows = False
                    .AllowUserToOrderColumns = False
                    .AllowUserToResizeColumns = False
                    .AllowUserToResizeRows = False


                    ' intY runs from 1 to 6 and styles column intY-1, so the Case values are
                    ' offset; intY 5 is Convert To, which fills the spare width.
                    For intY As Integer = 1 To 6
                        With .Columns(intY - 1)
                            .SortMode = DataGridViewColumnSortMode.NotSortable
                            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                            .HeaderCell.Style.WrapMode = DataGridViewTriState.False
                            Select Case intY
                                Case 5
                                    .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                                Case Else
                                    .AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
                            End Select

                            Select Case intY - 1    'Formats the cells
                                Case 0
                                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                                Case 5
                                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                                Case Else
                                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                            End Select

                            ' intY-2 from 0 to 2 covers columns 1 to 3, so code, name and units
                            ' are gray and read-only, while Import, Convert To and Multiplier stay
                            ' editable.
                            Select Case intY - 2
                                Case 0 To 2   'If station/parameter Code, Name, Units cells
                                    .ReadOnly = True
                                    .DefaultCellStyle.ForeColor = Color.Gray
                                Case Else
                                    .ReadOnly = False
                                    .DefaultCellStyle.ForeColor = Color.Black
                            End Select
                        End With
                    Next
                End With

                ' Makes column 4 a combo box column listing the pick list entries, so Convert To
                ' holds listed values.
                Dim dgvTmp As New Controls.DGVEditor(dg)
                dgvTmp.SetColumnFormat(enumColumnTypes.ComboBox, 4, lstStorResults)

                If xSta = 1 Then
                    dgvStations = dgvTmp
                    ' Stations carry no units or multiplier, so those columns are hidden.
                    dg.Columns(3).Visible = False
                    dg.Columns(5).Visible = False
                Else
                    dgvParameters = dgvTmp
                End If

                ' Restores saved choices from keys under DownloadMapping\Stations\<code> or
                ' DownloadMapping\Parameters\<code>, the same paths that OK_Button_Click writes.
                For Each dr As DataRow In dg.DataSource.Rows
                    Dim strPath As String = "DownloadMapping\" & Choose(xSta, "Stations\", "Parameters\") & dr(1)
                    Dim strWRDBCode As String = _IniFile.GetKey(iniDataMapping, strPath & "\Convert", "")
                    dr(0) = _IniFile.GetKey(iniDataMapping, strPath & "\Checked", "False")

                    ' The saved Convert code selects the first pick list entry that begins with
                    ' that code followed by " - "; for a saved code ABC, the entry "ABC - Some
                    ' name" is chosen.
                    For Each s As String In lstStorResults
                        If s.StartsWith(strWRDBCode & " - ") Then
                            dr(4) = s
                            Exit For
                        End If
                    Next

                    ' A row with no matching entry keeps an empty Convert To and is unchecked,
                    ' whatever was saved.
                    If IsDBNull(dr(4)) Then
                        dr(0) = False
                    End If

                    ' The multiplier defaults to 1.0 when none is saved.
                    If xSta = 2 Then dr(5) = _IniFile.GetKey(iniDataMapping, strPath & "\Mult", "1.0")

                Next

                dg.Sort(dg.Columns(1), System.ComponentModel.ListSortDirection.Ascending)    'Sorts by code
                UpdateLabels(dg)                   'Updates the labels
            Next

        Catch ex As Exception
            ErrorMsg("", ex)
        End Try

    End Sub

    Private Sub frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Restores the window position saved under REGAPP when the form closed.
        GetWindowPos(REGAPP, Me)

        dtStart.Format = DateTimePickerFormat.Custom
        dtStart.CustomFormat = MyDateFormat()
        dtEnd.Format = DateTimePickerFormat.Custom
        dtEnd.CustomFormat = MyDateFormat()

    End Sub

    Private Sub frm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        Try
            SaveWindowPos(REGAPP, Me)
        Catch ex As Exception
            ErrorMsg("", ex)
        End Try

    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click

        For intX As Integer = 1 To 2
            Dim dg As DataGridView = Choose(intX, dgStations, dgParameters)
            Dim intRows As Integer = 0                                          'Counts the selected rows

            ' A row is saved only when it is checked and mapped, or when Convert To is hidden;
            ' unchecked rows write nothing, so their keys keep what they held.
            For Each xDR As DataRow In dg.DataSource.Rows
                If CBool(xDR(0)) AndAlso (Not IsDBNull(xDR(4)) Or Not dg.Columns(4).Visible) Then
                    intRows += 1
                    ' Once a twenty-first qualifying row is reached, the loop exits, so at most
                    ' twenty rows per grid are written.
                    If intRows > 20 Then Exit For

                    Dim strPath As String = "DownloadMapping\" & Choose(intX, "Stations\", "Parameters\") & xDR(1)
                    _IniFile.SetKey(iniDataMapping, strPath & "\Checked", xDR(0))
                    ' Stores the GetPickList result for the chosen entry, which Initialize later
                    ' matches against the "code - " entries.
                    _IniFile.SetKey(iniDataMapping, strPath & "\Convert", _Project.DB.GetPickList(xDR(4)))
                    If intX = 2 Then _IniFile.SetKey(iniDataMapping, strPath & "\Mult", xDR(5))

                End If
            Next xDR

            UpdateLabels(dg)                                                'Resets the count to read the correct count
        Next intX

        ' The dates are stored in the registry under this form's name.
        SaveSetting(REGAPP, Me.Name, "StartDate", dtStart.Value)
        SaveSetting(REGAPP, Me.Name, "EndDate", dtEnd.Value)

        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub ContextMenuStrip1_ItemClicked(sender As Object, _
                                              e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ContextMenuStrip1.ItemClicked
        Try
            ' SourceControl is the grid the menu was opened on, so one menu serves both grids.
            Dim dt As DataTable = DirectCast(DirectCast(sender, ContextMenuStrip).SourceControl, DataGridView).DataSource
            For Each dr As DataRow In dt.Rows
                ' Check All sets every Import box to True, and any other item sets them all to
                ' False; unlike the select buttons, this fills in no Convert To codes.
                dr(0) = e.ClickedItem Is CheckAllToolStripMenuItem
            Next
            dt = Nothing

            UpdateLabels(DirectCast(DirectCast(sender, ContextMenuStrip).SourceControl, DataGridView))

        Catch ex As Exception
            ErrorMsg("", ex)
        End Try
    End Sub

    ''' <summary>
    ''' Maps each station code to its mapped code, for checked rows that have a Convert To value;
    ''' when a station code repeats, its first row wins.
    ''' </summary>
    Friend Function SelectedStations() As Dictionary(Of String, String)

        Dim dict As New Dictionary(Of String, String)

        Dim dt As DataTable = DirectCast(dgStations.DataSource, DataTable)

        For Each dr As DataRow In dt.Rows
            If dr(0) And Not IsDBNull(dr(4)) And Not dict.ContainsKey(dr(1)) Then
                dict.Add(dr(1), _Project.DB.GetPickList(dr(4)))
            End If
        Next

        Return dict

    End Function

    ''' <summary>
    ''' Maps each checked, mapped parameter code to a two-item array: the GetPickList result for
    ''' Convert To, and the multiplier as text (1.0 when empty). The array is built for every row
    ''' but is added only when the test passes.
    ''' </summary>
    Friend Function SelectedParameters() As Dictionary(Of String, String())

        Dim dict As New Dictionary(Of String, String())
        Dim dt As DataTable = DirectCast(dgParameters.DataSource, DataTable)
        For Each dr As DataRow In dt.Rows
            Dim arr(1) As String
            arr(0) = _Project.DB.GetPickList(TestNull(dr(4), ""))
            arr(1) = TestNull(dr(5), 1.0)
            If dr(0) And Not IsDBNull(dr(4)) And Not dict.ContainsKey(dr(1)) Then
                dict.Add(dr(1), arr)
            End If
        Next

        Return dict

    End Function

    Private Sub dgParameters_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgStations.CellValueChanged, dgParameters.CellValueChanged

        Try

            ' Header cells report row -1.
            If e.RowIndex < 0 Then Exit Sub

            Dim dg As DataGridView = CType(sender, DataGridView)

            ' Longest code allowed for a new or derived code: 25 characters for stations and 10
            ' for parameters.
            Dim MAXPCODE As Integer = IIf(sender Is dgStations, 25, 10)

            Dim cb As DataGridViewComboBoxColumn = dg.Columns(4)

            Dim strCode As String


            If e.ColumnIndex = 0 Then
                UpdateLabels(sender)
                ' Checking a row that has no Convert To derives a code from its name: the first
                ' MAXPCODE characters, upper-cased and trimmed, with commas and spaces turned into
                ' underscores. For the parameter "Dissolved Oxygen", this gives "DISSOLVED ",
                ' which is trimmed to "DISSOLVED".
                If TestNull(dg(0, e.RowIndex).Value, "False") = True AndAlso TestNull(dg(4, e.RowIndex).Value, "") = "" Then
                    strCode = Strings.Left(dg(2, e.RowIndex).Value, MAXPCODE).ToUpper.Trim.Replace(", ", "_").Replace(" ", "_").Replace(",", "_")
                    ' The code is added to the combo items first, so the cell holds a listed
                    ' value.
                    cb.Items.Add(strCode)
                    dg(4, e.RowIndex).Value = strCode
                End If

            ElseIf e.ColumnIndex = 4 Then
                ' Choosing the "(Create New)" entry prompts for a code, offering the row's code
                ' upper-cased and cut to MAXPCODE characters.
                If (dg(e.ColumnIndex, e.RowIndex).Value.startswith("(Create")) Then

                    Dim strName As String = dg(1, e.RowIndex).Value
                    Dim TableName As String = IIf(sender Is dgStations, "Stations", "PCodes")
                    Dim Key As String = IIf(sender Is dgStations, "Station_ID", "PCode")
                    Dim value As String = IIf(sender Is dgStations, "Station_Name", "Anal_Name")
                    Dim dgv As Controls.DGVEditor = IIf(sender Is dgStations, dgvStations, dgvParameters)
                    Dim newvalue As String = InputBox(String.Format("Enter the new {0} you wish to add (later you can edit the Support table to add the name and other fields):", Key.Replace("_", " ")), _
                                                      String.Format("Create New {0}", Key), strName.ToUpper.Substring(0, Math.Min(strName.Length, MAXPCODE))).ToUpper().Trim()

                    ' An empty reply falls back to the list's second item, if there is one; a code
                    ' that is too long or already exists only raises a warning.
                    If newvalue = "" Then
                        If cb.Items.Count > 1 Then
                            dg(e.ColumnIndex, e.RowIndex).Value = cb.Items(1)
                        End If
                    ElseIf newvalue.Length > MAXPCODE Then
                        WarningMsgFmt("The PCode must be no more than {0} characters.", MAXPCODE)
                    ElseIf _Project.DB.GetRecordList(TableName, Key, "").Contains(newvalue) Then
                        WarningMsg("The PCode you entered already exists.", "", Nothing, False, "WRDB Warning")
                    Else
                        ' Copies the current items, adds the new code once, and rebuilds the
                        ' column through the editor before setting the cell, so the value is
                        ' already in the list when it is assigned.
                        Dim lst As New List(Of String)
                        For Each s As String In cb.Items
                            lst.Add(s)
                        Next
                        If Not lst.Contains(newvalue) Then lst.Add(newvalue)
                        dgv.SetColumnFormat(enumColumnTypes.ComboBox, e.ColumnIndex, lst)
                        dg(e.ColumnIndex, e.RowIndex).Value = newvalue
                    End If
                End If
                ' After any Convert To change, Import is checked exactly when the row has a name.
                dg(0, e.RowIndex).Value = Not String.IsNullOrEmpty(dg(2, e.RowIndex).Value)
            End If

        Catch ex As Exception
            ErrorMsg("", ex)
        End Try

    End Sub

    ''' <summary>
    ''' Commits checkbox and combo edits as soon as the cell turns dirty, so CellValueChanged fires
    ''' at once rather than when the user leaves the cell; column 2 ends the edit instead.
    ''' </summary>
    Private Sub dgParameters_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As EventArgs) Handles dgStations.CurrentCellDirtyStateChanged, dgParameters.CurrentCellDirtyStateChanged
        Dim dg As DataGridView = sender

        If dg.CurrentCell.ColumnIndex = 2 Then
            dg.EndEdit()
        ElseIf dg.IsCurrentCellDirty Then
            dg.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If

    End Sub

    ''' <summary>
    ''' Counts the checked Import cells and shows the total on that grid's label; any grid other
    ''' than dgStations updates the parameter label.
    ''' </summary>
    Private Sub UpdateLabels(dg As DataGridView)
        Dim intSelect As Integer = 0
        For X As Integer = 0 To dg.RowCount - 1
            If CBool(dg(0, X).Value) Then intSelect += 1
        Next X

        If dg Is dgStations Then
            lblNumStations.Text = "Stations Selected: " & intSelect
        Else
            lblNumPCodes.Text = "Parameters Selected: " & intSelect
        End If

    End Sub

    Private Sub lnkSelectAll_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkSelectAll.LinkClicked

        ' Widens the range to the earliest and latest dates the pickers allow.
        dtStart.Value = dtStart.MinDate
        dtEnd.Value = dtEnd.MaxDate

    End Sub

    Private Sub dtStart_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtStart.ValueChanged, dtEnd.ValueChanged
        ' The label uses a fixed month/day/year layout, independent of the pickers' custom format.
        lblDates.Text = String.Format("Date Range: {0:MM/dd/yyyy} to {1:MM/dd/yyyy}", dtStart.Value, dtEnd.Value)
    End Sub

    ''' <summary>
    ''' Four buttons share this handler: the Sta buttons act on the station grid and the others on
    ''' the parameter grid, while the All buttons check rows and the None buttons uncheck them.
    ''' </summary>
    Private Sub btnSelectAllSta_Click(sender As Object, e As EventArgs) Handles btnSelectAllPCode.Click, btnSelectAllSta.Click, btnSelectNonePCode.Click, btnSelectNoneSta.Click

        Try

            Dim dg As DataGridView = IIf(sender Is btnSelectAllSta Or sender Is btnSelectNoneSta, dgStations, dgParameters)
            Dim selected As Boolean = (sender Is btnSelectAllSta Or sender Is btnSelectAllPCode)

            With CType(dg.DataSource, DataTable)
                Dim MAXPCODE As Integer = IIf(dg Is dgStations, 25, 10)
                Dim col As DataGridViewComboBoxColumn = dg.Columns(4)
                'Used to make sure list doesn't get screwed up by duplicates
                Dim lst As New List(Of String)
                ' The list starts from the current items, so each derived code is added once even
                ' when several rows produce it.
                For Each s As String In col.Items
                    lst.Add(s)
                Next
                For Each dr As DataRow In .Rows
                    dr(0) = selected
                    ' Checking fills any empty Convert To with the same name-derived code the cell
                    ' handler uses; unchecking leaves Convert To as it is.
                    If selected AndAlso TestNull(dr(4), "") = "" Then
                        Dim strCode = Strings.Left(dr(2), MAXPCODE).ToUpper.Trim.Replace(", ", "_").Replace(" ", "_").Replace(",", "_")
                        dr(4) = strCode
                        If Not lst.Contains(strCode) Then
                            lst.Add(strCode)
                        End If
                    End If

                Next dr
                ' The items are replaced after the loop, so every value just assigned appears in
                ' the combo list.
                col.Items.Clear()
                col.Items.AddRange(lst.ToArray)
            End With

            dg.Refresh()

            UpdateLabels(dg)

        Catch ex As Exception
            ErrorMsg("", ex)
        End Try

    End Sub

    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.Click
        ' The owner is cast to frmDownload to call its ShowHelp, so the form must be shown with
        ' such an owner.
        Dim f As frmDownload = Owner
        f.ShowHelp(Me, frmDownload.HelpTopicID)
        f = Nothing

    End Sub
End Class
