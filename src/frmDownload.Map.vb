' Lets the user draw an area of interest on a GMap.NET map, lists the networks and stations inside
' it, and guards the order of the download tabs. A mouse drag sets AreaOfInterest. FillNetworkList
' then loads the networks for it on a worker thread and fills the network and station lists.
' DrawStations turns the station rows into lettered, coloured markers whose order matches the
' rows, and clicking a marker toggles its row. Two ShowProgress overloads share ProgressBar1,
' Cancelled and a one-second ProgressTimer, so the busy panel appears only when work runs for more
' than about a second.
Imports System.Threading
Imports GMap.NET
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.ToolTips
Imports WRDB.DataProviders
Imports WRDB.DataWeb
Imports WRDB.DataWeb.RoutingHydrologicOutletWS
Imports WRDB.DataWeb.HISCentral
Imports WRDB.DataWeb.clsWebProvider
Imports WRDB.Data

Partial Public Class frmDownload
    Inherits System.Windows.Forms.Form

    Private WithEvents ProgressTimer As New System.Windows.Forms.Timer

#Region "Tab Control Events"
    Private Sub tabSelect_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tabSelect.SelectedIndexChanged
        Try
            ' And binds tighter than Or, so this reads (no area and past the first tab) or (no
            ' stations and past the second tab). Either way the user is sent back to the first
            ' tab.
            If AreaOfInterest.IsEmpty And tabSelect.SelectedIndex > 0 _
            Or lvStations.Items.Count = 0 And tabSelect.SelectedIndex > 1 Then
                tabSelect.SelectedIndex = 0
                ' Resetting the index re-enters this handler at index 0, where nothing matches.
                ' DoEvents lets the first tab repaint before the modal warning appears.
                Application.DoEvents()
                WarningMsg("Please select your desired Data Source and date range, and then specify your area of interest on the map by clicking the Set Area of Interest button (or by holding the Control key) and dragging the corners of a box on the map until one or more stations is shown.", "", Nothing, False, "WRDB Warning")
            ElseIf tabSelect.SelectedTab Is TabPageParameters Then
                ' For NWIS the parameter list is rebuilt on every visit, just as Map_MouseClick
                ' rebuilds it whenever station checks change. Other providers fill it only once.
                If WebProvider.ProviderType = enumProviderType.NWIS Or lvParameters.Items.Count = 0 Then FillParameterList()
            ElseIf tabSelect.SelectedTab Is TabPageSeries Then
                If lvParameters.Items.Count = 0 Then FillParameterList()
                FillSeriesList()
            End If
            If tabSelect.SelectedIndex = 4 Then
                lvSeries.Select()
            End If
        Catch ex As Exception
            ErrorMsg("", ex)
        End Try
    End Sub

#End Region

#Region "Stations and Parameters Tab Page Selection Events"

    Private Sub txtFilterParmName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFilterParmName.TextChanged
        'txtFilterName make it an appropriate multi-line text box
        With txtFilterParmName
            ' The box becomes multiline so that Enter inserts a line break (CrLf on Windows, Lf on
            ' Mono). Its Lf is the signal to apply the filter.
            If .Visible Then
                .AcceptsReturn = True
                .Multiline = True
                .WordWrap = False
                If .Text.EndsWith(vbLf) Then
                    ' Setting Text raises TextChanged again. The new text no longer ends with
                    ' Lf, so the handler does not loop. Every Cr and Lf is removed, not just the
                    ' trailing one.
                    .Text = .Text.Replace(vbCr, "").Replace(vbLf, "")
                    ' The box is disabled while the lists refill so typing cannot trigger a second
                    ' filter pass mid-fill, and focus is then returned for further editing.
                    .Enabled = False
                    FillParameterList()
                    FillSeriesList()
                    .Enabled = True
                    .Focus()
                End If
            End If
        End With
    End Sub

    Private Sub txtFilterStaName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFilterStaName.TextChanged
        'txtFilterName make it an appropriate multi-line text box
        With txtFilterStaName
            If .Visible Then
                .AcceptsReturn = True
                .Multiline = True
                .WordWrap = False
                If .Text.EndsWith(vbLf) Then
                    ' Same Enter-to-apply approach as the parameter filter. Clearing the line break
                    ' re-enters this handler once without refiltering.
                    .Text = .Text.Replace(vbCr, "").Replace(vbLf, "")
                    ' This filter reloads only the station list. Parameters and series are left as
                    ' they are.
                    .Enabled = False
                    FillStationList()
                    .Enabled = True
                    .Focus()
                End If
            End If
        End With
    End Sub

#End Region


#Region "Station Map Drawing Events"
    ''' <summary>
    ''' Recursively sets the check state of a node and all its descendants.
    ''' </summary>
    Private Sub SetAllChecks(ByVal Node As TreeNode, ByVal Checked As Boolean)
        Node.Checked = Checked
        For Each ChildNode As TreeNode In Node.Nodes
            SetAllChecks(ChildNode, Checked)
        Next
    End Sub

#Region "Map ToolTipText Management"
    Private Sub tvParameter_AfterCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvParameter.AfterCheck
        ' Only user-driven checks cascade. The checks set inside SetAllChecks raise AfterCheck
        ' with another action, so the recursion does not re-enter here.
        If e.Action = TreeViewAction.ByKeyboard Or e.Action = TreeViewAction.ByMouse Then
            Call SetAllChecks(e.Node, e.Node.Checked)
        End If
    End Sub

#End Region

    Private Sub DrawRect(ByVal LatLon1 As PointLatLng, ByVal LatLon2 As PointLatLng)
        ' Builds a closed ring of five points, with the first corner repeated, from two opposite
        ' corners. It works whichever direction the user dragged.
        Dim LatLonPts As New List(Of PointLatLng)
        LatLonPts.Add(New PointLatLng(LatLon1.Lat, LatLon1.Lng))   'Upper Left
        LatLonPts.Add(New PointLatLng(LatLon2.Lat, LatLon1.Lng))   'Lower Left
        LatLonPts.Add(New PointLatLng(LatLon2.Lat, LatLon2.Lng))   'Lower Right
        LatLonPts.Add(New PointLatLng(LatLon1.Lat, LatLon2.Lng))   'Upper Right
        LatLonPts.Add(New PointLatLng(LatLon1.Lat, LatLon1.Lng))   'Upper Left
        ' Clearing first keeps a single rectangle on the layer while the drag redraws it on every
        ' mouse move.
        lyrRect.Polygons.Clear()
        Dim RectPolygon As New GMapPolygon(LatLonPts, "Rect")
        RectPolygon.Fill = Brushes.Transparent
        Dim pen As New Pen(Brushes.Red, 3)
        pen.DashStyle = Drawing2D.DashStyle.DashDot
        RectPolygon.Stroke = pen
        lyrRect.Polygons.Add(RectPolygon)
    End Sub

    Private Sub DrawStations()
        Try
            Dim i As Integer = 0
            Dim Letters As New List(Of String)

            'For each Agency assign a letter and color and include ID in ToolTipText.
            For Each kvp As KeyValuePair(Of String, clsAgency) In WebProvider.dictAgencies
                ' Colors cycle through lstColors. With 10 colors, the eleventh agency reuses the
                ' first color.
                kvp.Value.Color = lstColors(i Mod lstColors.Length)
                ' The letter is the first letter of the first name word not already used by an
                ' earlier agency. For example, "Geological Survey" takes G, and a later "Georgia
                ' Environmental" takes E. If every word's letter is taken, the default A stays, so
                ' letters can still repeat.
                Dim Letter As Char = "A"
                If String.IsNullOrEmpty(kvp.Value.AgencyName) Then
                    If Not String.IsNullOrEmpty(kvp.Value.AgencyCode) Then Letter = kvp.Value.AgencyCode.ToUpper.Substring(0, 1)
                Else
                    For Each Token As String In kvp.Value.AgencyName.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
                        Dim sL = Token.ToUpper.Substring(0, 1)
                        If Not Letters.Contains(sL) Then
                            Letter = sL
                            Exit For
                        End If
                    Next
                End If
                ' Non-letters fall back to A. For example, a name beginning "3D" would give "3",
                ' which becomes A.
                If Letter < "A" Or Letter > "Z" Then Letter = "A"
                If Not Letters.Contains(Letter) Then Letters.Add(Letter)
                kvp.Value.Letter = Letter
                i += 1
            Next
            MapImageList.Images.Clear()
            If lyrStations IsNot Nothing Then lyrStations.Markers.Clear()

            'Create a list of all sampled Agencies in the Area of Interest
            Dim lstSampledAgencies As New List(Of String)
            For iStation = 0 To lvStations.Items.Count - 1
                Dim Agency As String = WebProvider.dictStations(lvStations.Items(iStation).Text).AgencyName
                If Not lstSampledAgencies.Contains(Agency) Then lstSampledAgencies.Add(Agency)
            Next


            ' Markers are added in the same order as the station rows, so marker i is row i.
            ' Map_MouseClick relies on this when it maps a clicked marker back to its row.
            For iStation = 0 To Math.Min(1000, lvStations.Items.Count) - 1         ' Limit number displayed to 1000

                Dim Station As clsStation = GetStation(iStation)
                ' Unchecked stations use the black X image. Checked ones use
                ' "<color>_Marker<letter>" from their agency, such as colour plus U for a
                ' U-lettered agency.
                Dim MarkerImageKey As String = "black_MarkerX"
                If lvStations.Items(iStation).Checked Then
                    MarkerImageKey = String.Format("{0}_Marker{1}", WebProvider.dictAgencies.Item(Station.AgencyCode).Color, WebProvider.dictAgencies.Item(Station.AgencyCode).Letter)

                    'Add Image to ImageList for displaying on map
                    If Not MapImageList.Images.ContainsKey(Station.AgencyCode) Then
                        Dim imgMgr As System.Resources.ResourceManager
                        Dim MapMarkerImage As Image
                        imgMgr = My.Resources.ResourceManager
                        MapMarkerImage = CType(imgMgr.GetObject(MarkerImageKey), Image)
                        MapImageList.Images.Add(Station.AgencyCode, MapMarkerImage)
                    End If
                End If

                lyrStations.Markers.Add(New GMapMarkerStation(New PointLatLng(Station.Latitude, Station.Longitude), 0.75, Station.StationID & vbCrLf & Station.StationName, MarkerImageKey))
                lyrStations.Markers(iStation).ToolTipMode = IIf(chkTooltips.Checked, MarkerTooltipMode.OnMouseOver, MarkerTooltipMode.Never)
            Next

            'Assign the MapImageList to the Networks Listview
            lvNetworks.SmallImageList = MapImageList

            'Assign images in Networks ListView based on Tag property
            For iNetwork As Integer = 0 To lvNetworks.Items.Count - 1
                With lvNetworks.Items(iNetwork)
                    .ImageKey = CStr(.Tag)
                End With
            Next

            'Resize the network listview
            lvNetworks.AutoResizeColumns(True)

        Catch ex As Exception
            ErrorMsg("", ex)
        End Try
    End Sub

#End Region

#Region "Station Map Interaction Events"
    Private Sub ClearStations()
        MapImageList.Images.Clear()
        If lyrStations IsNot Nothing Then lyrStations.Markers.Clear()
    End Sub

    Private Sub ClearAOI()
        If lyrRect IsNot Nothing Then lyrRect.Polygons.Clear()
        ' A zero width makes the RectangleF report IsEmpty, which the tab guard and
        ' FillNetworkList treat as no area chosen.
        AreaOfInterest.Width = 0
    End Sub

    Private Sub Map_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Map.MouseClick
        If Map.IsMouseOverMarker Then
            For i = 0 To lyrStations.Markers.Count - 1
                ' The marker index doubles as the station row index because DrawStations adds
                ' markers in row order.
                If lyrStations.Markers(i).IsMouseOver Then lvStations.Items(i).Checked = Not lvStations.Items(i).Checked
            Next
            ' After toggling, markers are redrawn so their icons reflect the new check states, and
            ' the result count is refreshed.
            DrawStations()
            If WebProvider.ProviderType = enumProviderType.NWIS Then FillParameterList()
            UpdateResultCount(True)
            ShowProgress(False)
        End If
    End Sub

    Private Sub Map_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Map.MouseDown
        ' A rectangle drag starts only with the left button while Control is held or after the Set
        ' Area of Interest button was pressed.
        If e.Button = Windows.Forms.MouseButtons.Left AndAlso (Control.ModifierKeys = Keys.Control Or AOIButtonClicked) Then
            With (Me.Map)
                LatLonPt1 = .FromLocalToLatLng(e.X, e.Y)
                LatLonPt2 = LatLonPt1
                RectActive = True
            End With
        End If
    End Sub

    Private Sub Map_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Map.MouseMove
        If RectActive AndAlso e.Button = Windows.Forms.MouseButtons.Left AndAlso (Control.ModifierKeys = Keys.Control Or AOIButtonClicked) Then
            With (Me.Map)
                LatLonPt2 = .FromLocalToLatLng(e.X, e.Y)
                DrawRect(LatLonPt1, LatLonPt2)
            End With
        End If
    End Sub

    Private Sub Map_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Map.MouseUp
        If RectActive AndAlso e.Button = Windows.Forms.MouseButtons.Left Then
            AOIButtonClicked = False
            lblSetAOI.Visible = False
            btnSetAOI.Visible = True
            ' Min and max normalise the corners, rounded to 4 decimals. For example, dragging from
            ' (34.5, -84.2) to (33.9, -83.7) gives latitude 33.9 to 34.5 and longitude -84.2 to
            ' -83.7.
            txtLatMin.Text = Math.Round(Math.Min(LatLonPt1.Lat, LatLonPt2.Lat), 4)
            txtLatMax.Text = Math.Round(Math.Max(LatLonPt1.Lat, LatLonPt2.Lat), 4)
            txtLonMin.Text = Math.Round(Math.Min(LatLonPt1.Lng, LatLonPt2.Lng), 4)
            txtLonMax.Text = Math.Round(Math.Max(LatLonPt1.Lng, LatLonPt2.Lng), 4)
            RectActive = False

            'Define the Area of Interest.  X=Lon Y=Lat
            AreaOfInterest.X = txtLonMin.Text
            AreaOfInterest.Width = txtLonMax.Text - AreaOfInterest.X
            AreaOfInterest.Y = txtLatMin.Text
            AreaOfInterest.Height = txtLatMax.Text - AreaOfInterest.Y

            lblInfo.Visible = False
            pnlResults.Visible = True
            FillNetworkList()

        End If

    End Sub

    Private Sub Map_OnMapZoomChanged() Handles Map.OnMapZoomChanged
        With (Me.Map)
            ' The trackbar holds zoom as an offset from MinZoom. Setting it raises ValueChanged,
            ' which writes back the same zoom, so the two stay in step without looping.
            trkZoom.Value = .Zoom - .MinZoom
        End With
    End Sub

#Region "Map Navigation Controls"
    Private Sub trkZoom_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles trkZoom.ValueChanged
        With Me.Map
            .Zoom = trkZoom.Value + .MinZoom
        End With
    End Sub

    Private Sub picPanUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picPanUp.Click
        With (Me.Map)
            ' Each pan button shifts the centre by half the visible height or width.
            .Position = New PointLatLng(.Position.Lat + (.CurrentViewArea.HeightLat / 2), .Position.Lng)
        End With
    End Sub

    Private Sub picPanDn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picPanDn.Click
        With (Me.Map)
            .Position = New PointLatLng(.Position.Lat - (.CurrentViewArea.HeightLat / 2), .Position.Lng)
        End With
    End Sub

    Private Sub picPanLt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picPanLt.Click
        With (Me.Map)
            .Position = New PointLatLng(.Position.Lat, .Position.Lng - (.CurrentViewArea.WidthLng / 2))
        End With
    End Sub

    Private Sub picPanRt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picPanRt.Click, PictureBox1.Click
        With (Me.Map)
            .Position = New PointLatLng(.Position.Lat, .Position.Lng + (.CurrentViewArea.WidthLng / 2))
        End With
    End Sub

#End Region

#End Region


#Region "Progress Bar"

    ''' <summary>
    ''' With MaxValue left at -1 the first argument is an increment; otherwise it is an absolute
    ''' value against a new maximum. For example, at 90 of 100 an increment of 15 is capped at 100.
    ''' The result is Not Cancelled so callers can stop their loops.
    ''' </summary>
    Private Function ShowProgress(ByVal ValueOrIncrement As Integer, Optional ByVal MaxValue As Integer = -1, Optional ByVal Text As String = "") As Boolean
        If MaxValue = -1 Then
            ProgressBar1.Value = Math.Min(ProgressBar1.Maximum, ProgressBar1.Value + ValueOrIncrement)
        Else
            ProgressBar1.Maximum = MaxValue
            ProgressBar1.Value = Math.Min(ProgressBar1.Maximum, ValueOrIncrement)
        End If
        lblProgress.Text = Text
        ' Each call arms the timer, so the progress panel shows only if work is still running when
        ' the timer ticks.
        ProgressTimer.Interval = 1000
        ProgressTimer.Enabled = True
        Application.DoEvents()
        Return Not Cancelled
    End Function

    Private Sub ProgressTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ProgressTimer.Tick
        ' ShowIt is always True, so the tick only ever shows the panel.
        Dim ShowIt As Boolean = True
        pnlProgress.Visible = ShowIt
        lnkCancel.Visible = ShowIt
        ' Whatever the area state, this hides both lblInfo and pnlResults, since ShowIt is True.
        lblInfo.Visible = Not ShowIt And AreaOfInterest.IsEmpty
        pnlResults.Visible = Not ShowIt And Not AreaOfInterest.IsEmpty
        Cursor = IIf(ShowIt, Cursors.WaitCursor, Cursors.Default)
        ProgressTimer.Enabled = False
    End Sub

    ''' <summary>
    ''' Resets the bar and Cancelled, then shows or hides the busy panel. LastProgressTime is
    ''' Static, so it keeps the time of the last immediate change across calls.
    ''' </summary>
    Private Sub ShowProgress(ByVal ShowIt As Boolean, Optional ByVal MaxValue As Integer = -1, Optional ByVal Text As String = "")
        Static LastProgressTime As Date
        Try
            Cancelled = False
            ProgressBar1.Value = 0
            If Text = "" Then Text = "Initializing..."
            lblProgress.Text = Text
            ' The maximum is one above the requested count. For example, MaxValue 50 gives Maximum
            ' 51.
            If MaxValue > 0 Then ProgressBar1.Maximum = MaxValue + 1
            ' Showing more than a second after the last immediate change is deferred to the timer,
            ' so short tasks never flash the panel. Hiding stops any pending tick and restores the
            ' info or results panel right away.
            If ShowIt And Now.Subtract(LastProgressTime).TotalSeconds > 1 Then
                ProgressTimer.Interval = 1000
                ProgressTimer.Enabled = True
            Else
                ProgressTimer.Enabled = False
                pnlProgress.Visible = ShowIt
                lblInfo.Visible = Not ShowIt And AreaOfInterest.IsEmpty
                pnlResults.Visible = Not ShowIt And Not AreaOfInterest.IsEmpty
                Cursor = IIf(ShowIt, Cursors.WaitCursor, Cursors.Default)
                LastProgressTime = Now
            End If
            Application.DoEvents()
        Catch ex As Exception
        End Try

    End Sub

#End Region

    Private Sub FillNetworkList()
        Try
            If AreaOfInterest.IsEmpty Then Exit Sub
            ShowProgress(True, , "Retrieving available networks...")
            With WebProvider
                ' SetAreaOfInterest runs on a worker thread while this loop sleeps 200 ms and
                ' pumps messages, keeping the form responsive and the deferred progress panel able
                ' to appear.
                Dim thrd As New Thread(Sub(aoi As Object) .SetAreaOfInterest(CType(aoi, RectangleF)))
                thrd.Start(AreaOfInterest)
                While thrd.IsAlive
                    Thread.Sleep(200)
                    Application.DoEvents()
                End While
                ' Errors on the worker are left in LastException and rethrown here, so they reach
                ' the Catch below on the UI thread.
                If .LastException IsNot Nothing Then Throw .LastException
            End With
            With lvNetworks
                .Visible = False
                .Sorting = SortOrder.Ascending
                .MultiSelect = False
                .FullRowSelect = True
                .HideSelectedRow = False
                .CheckOnClick = False
                .Clear()
                .AddColumns("Name")
                For Each Network As ServiceInfo In WebProvider.dictNetworks.Values
                    With Network
                        lvNetworks.AddRow(.NetworkName, .Title)
                    End With
                Next
                .AutoResizeColumns(True)
                .Visible = True
                .Enabled = True
                lblNumNetworks.Text = String.Format("Available Networks: {0}", lvNetworks.Items.Count)
            End With
            ' Stations are filled after the networks. STORET and NWIS then move to the second tab,
            ' and other providers stay on the first.
            FillStationList()
            If Not AreaOfInterest.IsEmpty Then
                Select Case WebProvider.ProviderType
                    Case enumProviderType.STORET, enumProviderType.NWIS
                        tabSelect.SelectedIndex = 1
                    Case Else
                        tabSelect.SelectedIndex = 0
                End Select
            End If
        Catch ex As Exception
            ErrorMsg("", ex)
        Finally
            ' Runs on success and on error, so the busy panel and wait cursor are always cleared.
            ShowProgress(False)
        End Try
    End Sub

End Class
