' Turns the rows held in WebProvider.lstData into five tab-delimited files (Data, Stations,
' Agencies, PCodes, Validation) in clsProject.TempPath. First it collects the distinct station and
' parameter rows and shows frmMapping, where the user picks the stations and parameters to keep,
' the target codes and multipliers, and a date window. Then it filters and rewrites each row in
' place, writes the data file, and writes the lookup files from the stations, parameters and
' validation values that were actually used. Small helpers read the checked items of the form's
' list views, open the help file, and draw station markers on a GMap.NET map.
Imports System.IO

Imports WRDB.Project
Imports WRDB.DataWeb
Imports WRDB.DataWeb.HISCentral
Imports System.Drawing
Imports WRDB.Controls.MyListView

Imports GMap.NET
Imports GMap.NET.WindowsForms ' for GMapMarker


Partial Public Class frmDownload
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Returns False when there is no data, when the user cancels the mapping dialog, or when any
    ''' exception occurs, and True once all five files are written. On success, _DataCount,
    ''' _StationCount and _PCodeCount hold the number of kept rows, distinct stations and distinct
    ''' parameters.
    ''' </summary>
    Private Function GetMappedResults() As Boolean

        ' Leaving here means no dialog is shown and no file is opened or overwritten.
        If WebProvider.lstData.Count = 0 Then
            WarningMsg("No data were actually available for the stations, parameters, and date range specified.", "", Nothing, False, "WRDB Warning")
            Return False
        End If

        ' Declared outside the Try so the Finally block can close whichever writers were opened
        ' before a failure.
        Dim sw_Stations As StreamWriter = Nothing
        Dim sw_Agencies As StreamWriter = Nothing
        Dim sw_Data As StreamWriter = Nothing
        Dim sw_PCodes As StreamWriter = Nothing
        Dim sw_Validates As StreamWriter = Nothing

        Try

            'Determine unique values of station-id and parameter codes
            Dim lstStationRows As New List(Of String)
            ' These lists hold tab-joined display rows for frmMapping. The Contains check keeps
            ' each distinct row once, in order of first appearance.
            Dim lstParameterRows As New List(Of String)

            With WebProvider
                For Each drData In .lstData
                    ' The dictStations indexer throws if a data row's station is missing from the
                    ' dictionary, and the Catch below then turns that into an error message and
                    ' False.
                    Dim strStationRow As String = drData.StationID & vbTab & .dictStations(drData.StationID).StationName
                    If Not lstStationRows.Contains(strStationRow) Then lstStationRows.Add(strStationRow)

                    'Only add to parameter list if not already added
                    Dim strParameterName As String = ""
                    Dim strUnits As String = ""
                    Dim Parameter As clsWebProvider.clsParameter = Nothing
                    If .dictParameters.TryGetValue(drData.PCode, Parameter) Then
                        strParameterName = Parameter.ParmName
                        strUnits = Parameter.Units
                    Else
                        ' Without an exact match, the first key in dictionary order that is a
                        ' prefix of the code, or that the code is a prefix of, lends its name and
                        ' units. For example, code "ABC1" matches key "ABC", and code "AB" also
                        ' matches key "ABC". With no match, the raw code is used as the name and
                        ' the units stay empty.
                        strParameterName = drData.PCode

                        For Each key In .dictParameters.Keys
                            If (CStr(TestNull(drData.PCode, "")).StartsWith(key) Or key.StartsWith(drData.PCode)) Then
                                strParameterName = .dictParameters(key).ParmName
                                strUnits = .dictParameters(key).Units
                                Exit For
                            End If
                        Next

                        ' The new entry is stored under the code, so later rows with the same code
                        ' take the TryGetValue path. The PCodes.txt loop below also needs every
                        ' used code to be present in dictParameters.
                        .dictParameters.Add(drData.PCode, New clsWebProvider.clsParameter(drData.StationID, drData.PCode, drData.PCode, strParameterName, strUnits, 0, Date.MinValue, Date.MaxValue, "", "", ""))
                    End If

                    Dim strParameterRow As String = drData.PCode & vbTab & strParameterName & vbTab & strUnits
                    If Not lstParameterRows.Contains(strParameterRow) Then lstParameterRows.Add(strParameterRow)
                Next
            End With

            'Configure Mapping Form
            With New frmMapping(_IniFile, lstStationRows, lstParameterRows, _Project)

                'Assign controls
                With .dtStart
                    ' Both pickers start at the download form's dates. The end picker's maximum is
                    ' the later of now and the chosen end, so an end date in the future can still
                    ' be assigned without going out of range.
                    .MinDate = dtStart.Value
                    .MaxDate = Now
                    .Value = dtStart.Value
                End With
                With .dtEnd
                    .MinDate = dtStart.Value
                    .MaxDate = Max(Now, dtEnd.Value)
                    .Value = dtEnd.Value
                End With

                'Prompt user mapping form

                If .ShowDialog(Me) = Windows.Forms.DialogResult.Cancel Then
                    .Dispose()
                    Return False
                End If

                'Retrieve mapped dictionaries from mapping form
                Dim dictMapStations As Dictionary(Of String, String) = .SelectedStations
                Dim dictMapParameters As Dictionary(Of String, String()) = .SelectedParameters
                ' The mapping dialog's dates run from 0:00 on the start day to 23:59 on the end day.
                MinDate = .dtStart.Value.Date
                ' For example, if the end picker reads 14:30 on day D, .Date gives 00:00 on D,
                ' AddDays(1) gives 00:00 on D+1, and the minus one second gives 23:59:59 on D.
                ' Every reading on D therefore passes the inclusive test below.
                MaxDate = .dtEnd.Value.Date.AddDays(1).AddSeconds(-1)

                'Dispose of the mapping form
                .Dispose()

                'Create mapped and trimmed data.txt, stations.txt, validation.txt, pcodes.txt
                If _dictPCodeLookup Is Nothing Then _dictPCodeLookup = New Dictionary(Of String, String)

                ' StreamWriter with append False creates or overwrites each file, so the folder
                ' must exist first.
                If Not My.Computer.FileSystem.DirectoryExists(clsProject.TempPath) Then My.Computer.FileSystem.CreateDirectory(clsProject.TempPath)

                sw_Data = New StreamWriter(clsProject.TempPath & "\Data.txt", False)
                sw_Data.WriteLine(StringFormat("Station_ID\tDate_Time\tPCode\tDepth_M\tCCode\tSCode\tLCode\tRCode\tResult"))

                sw_Stations = New StreamWriter(clsProject.TempPath & "\Stations.txt", False)
                sw_Stations.WriteLine(StringFormat("Station_ID\tStation_Name\tStation_Type\tAgency\tLatitude\tLongitude\tFIPS_Code\tElevation\tRemarks"))

                sw_Agencies = New StreamWriter(clsProject.TempPath & "\Agencies.txt", False)
                sw_Agencies.WriteLine(StringFormat("Agency\tAgency_Name"))

                sw_PCodes = New StreamWriter(clsProject.TempPath & "\PCodes.txt", False)
                sw_PCodes.WriteLine(StringFormat("PCode\tAnal_Name\tUnits\tWQX_CharacteristicName\tWQX_ResultSampFraction\tWQX_ResultMeasureUnit"))

                sw_Validates = New StreamWriter(clsProject.TempPath & "\Validation.txt", False)
                sw_Validates.WriteLine(StringFormat("Field_Name\tValid_Value"))


                ' These lists hold the original, unmapped station IDs and codes. Those are the
                ' keys of dictStations, dictParameters and the mapping dictionaries used by the
                ' later loops.
                Dim lstStationsUsed As New List(Of String)
                Dim lstPCodesUsed As New List(Of String)
                Dim lstAgenciesUsed As New List(Of String)

                ' A row is kept only if its station and parameter were both selected in the dialog
                ' and its time falls inside [MinDate, MaxDate]. A row with a null DateTime passes
                ' the date test. Kept rows are modified in place, so after this loop lstData holds
                ' the mapped IDs, codes and scaled results.
                _DataCount = 0
                For Each drData In WebProvider.lstData

                    With drData
                        'Remove All Extra Data
                        If _
                            (dictMapStations.ContainsKey(drData.StationID) = True AndAlso _
                            dictMapParameters.ContainsKey(drData.PCode) = True AndAlso _
                           (IsDBNull(drData.DateTime) OrElse (drData.DateTime >= MinDate AndAlso drData.DateTime <= MaxDate))) Then

                            'Only add Station ID to stations used if it does not already exist
                            If Not lstStationsUsed.Contains(drData.StationID) Then lstStationsUsed.Add(drData.StationID)

                            'Only add Pcode to pcodes used if it does not already exist
                            If Not lstPCodesUsed.Contains(drData.PCode) Then lstPCodesUsed.Add(drData.PCode)

                            'Re-map Station ID field
                            drData.StationID = dictMapStations(drData.StationID)

                            ' The multiplier must be read before PCode is reassigned on the next
                            ' line, because the lookup is keyed by the original code. CSng parses
                            ' the text using the current culture. For example, a multiplier of
                            ' "0.001" turns a result of 2500 into 2.5.
                            Dim MapMultiplier As Single = CSng(dictMapParameters(drData.PCode)(1))

                            'Re-map Parameter ID field and multiply result by multiplier
                            drData.PCode = dictMapParameters(drData.PCode)(0).ToUpper

                            If Not IsDBNull(drData.Result) Then
                                drData.Result *= MapMultiplier
                            End If

                            'Write Row to txt file
                            If String.IsNullOrEmpty(drData.StationID) Or String.IsNullOrEmpty(drData.PCode) Then
                                Debug.Assert(False, "Invalid code")
                            Else
                                sw_Data.WriteLine(StringFormat("{0}\t{1}\t{2}\t{3}\t{4}\t{5}\t{6}\t{7}\t{8}", _
                                                              .StationID, .DateTime, .PCode, TestNull(.DepthM, DBNull.Value), .CCode, .SCode, .LCode, .RCode, TestNull(.Result, "")))
                                ' Each non-empty qualifier code is registered here so the
                                ' Validation.txt loop further down can write it. That loop
                                ' therefore has to run after this one.
                                AddValidate("CCode", .CCode) : AddValidate("SCode", .SCode) : AddValidate("LCode", .LCode) : AddValidate("RCode", .RCode)
                            End If

                            _DataCount += 1
                        End If

                    End With

                Next

                'EOF Data.txt

                'Write Used Stations to text file
                Dim lstAllStations As List(Of String) = _Project.DB.GetRecordList("Stations", "Station_ID", "")
                ' Station details are looked up by the original ID, while the file gets the mapped
                ' ID from dictMapStations. Only the agencies of stations that were actually
                ' written are collected for Agencies.txt.
                For n As Integer = 0 To lstStationsUsed.Count - 1
                    Dim strStationID As String = lstStationsUsed(n)
                    With WebProvider.dictStations(strStationID)
                        sw_Stations.WriteLine(StringFormat("{0}\t{1}\t{2}\t{3}\t{4}\t{5}\t{6}\t{7}\t{8}", _
                                                           dictMapStations(.StationID), .StationName, .StationType, .AgencyCode, .Latitude, .Longitude, .FIPSCode, .Elevation, .Remarks))
                        If Not lstAgenciesUsed.Contains(.AgencyCode) Then lstAgenciesUsed.Add(.AgencyCode)
                    End With
                Next
                ShowProgress(False, -1, "")
                'EOF Stations.txt
                _StationCount = lstStationsUsed.Count

                'Write Used Agencies to text file
                For Each agcCode As String In lstAgenciesUsed
                    ' The dictAgencies indexer throws if a station's agency code has no entry, and
                    ' that aborts the whole export through the Catch.
                    With WebProvider.dictAgencies(agcCode)
                        sw_Agencies.WriteLine(StringFormat("{0}\t{1}", _
                                                           .AgencyCode, .AgencyName))
                    End With
                Next
                'EOF Agencies.txt


                'Write Used PCodes to text file
                Dim lstAllPCodes As List(Of String) = _Project.DB.GetRecordList("PCodes", "PCode", "")
                ' The row is written under its mapped, upper-cased code, the same form that was
                ' written to Data.txt, together with the parameter's name, units and WQX fields.
                For Each strPCode As String In lstPCodesUsed
                    With WebProvider.dictParameters(strPCode)
                        sw_PCodes.WriteLine(StringFormat("{0}\t{1}\t{2}\t{3}\t{4}\t{5}", _
                                                         dictMapParameters(.ParmID)(0).ToUpper, .ParmName, .Units, .WQX_CharacteristicName, .WQX_ResultSampFraction, .WQX_ResultMeasureUnit))

                    End With
                Next
                'EOF pcodes.txt
                _PCodeCount = lstPCodesUsed.Count

                'Write Used Validation to text file
                For Each drValidate In WebProvider.dictValidates.Values
                    With drValidate
                        sw_Validates.WriteLine(StringFormat("{0}\t{1}", .FieldName, .ValidValue))
                    End With
                Next

                'EOF validation.txt


            End With

            ' The Finally block still runs before this value is returned, so all writers are
            ' flushed and closed first.
            Return True

        Catch ex As Exception
            ErrorMsg("", ex)
            Return False
        Finally
            ' Each writer is closed only if it was opened. This covers failures that happen
            ' part-way through opening the five files.
            If sw_Stations IsNot Nothing Then
                sw_Stations.Close()
                sw_Stations.Dispose()
            End If

            If sw_Agencies IsNot Nothing Then
                sw_Agencies.Close()
                sw_Agencies.Dispose()
            End If

            If sw_Data IsNot Nothing Then
                sw_Data.Close()
                sw_Data.Dispose()
            End If

            If sw_PCodes IsNot Nothing Then
                sw_PCodes.Close()
                sw_PCodes.Dispose()
            End If

            If sw_Validates IsNot Nothing Then
                sw_Validates.Close()
                sw_Validates.Dispose()
            End If

        End Try

    End Function

    ''' <summary>
    ''' The Checked test repeats what CheckedIndices already guarantees. The result holds the
    ''' first-column text of each checked network.
    ''' </summary>
    Private Function GetSelectedNetworkNames() As List(Of String)
        Dim lst As New List(Of String)
        For Each n As Integer In lvNetworks.CheckedIndices
            If lvNetworks.Items(n).Checked Then
                lst.Add(lvNetworks.Items(n).Text)
            End If
        Next
        Return lst
    End Function

    ''' <summary>
    ''' Each checked item's Tag is the key into dictNetworks. The result holds that network's
    ''' ServiceID, in the list's order, without removing duplicates.
    ''' </summary>
    Private Function GetSelectedNetworkIDs() As List(Of Integer)
        Dim lst As New List(Of Integer)
        For Each n As Integer In lvNetworks.CheckedIndices
            lst.Add(WebProvider.dictNetworks(lvNetworks.Items(n).Tag).ServiceID)

        Next
        Return lst
    End Function

    ''' <summary>
    ''' Returns the distinct first-column text of the checked parameter items, in list order.
    ''' </summary>
    Private Function GetSelectedParameterNames() As List(Of String)
        Dim lst As New List(Of String)
        With lvParameters
            For n As Integer = 0 To .Items.Count - 1
                If .Items(n).Checked Then
                    If Not lst.Contains(.Items(n).Text) Then lst.Add(.Items(n).Text)
                End If
            Next
        End With

        Return lst
    End Function

    Private Function GetSelectedParameters() As List(Of String)
        Dim lst As New List(Of String)
        With lvParameters
            For n As Integer = 0 To .Items.Count - 1
                If .Items(n).Checked Then
                    If Not lst.Contains(.Items(n).Text) Then lst.Add(.Items(n).Text)
                End If
            Next
        End With

        Return lst
    End Function


    ''' <summary>
    ''' Uses the second column, the station name, rather than the ID in the first column, and drops
    ''' repeated names.
    ''' </summary>
    Private Function GetSelectedStationNames() As List(Of String)
        Dim lst As New List(Of String)
        With lvStations
            For n As Integer = 0 To .Items.Count - 1
                If .Items(n).Checked Then
                    Dim strStationName As String = .Items(n).SubItems(1).Text
                    If Not lst.Contains(strStationName) Then lst.Add(strStationName)
                End If
            Next
        End With

        Return lst
    End Function

    ''' <summary>
    ''' Returns the distinct first-column text, the station IDs, of the checked station items.
    ''' </summary>
    Private Function GetSelectedStations() As List(Of String)
        Dim lst As New List(Of String)
        With lvStations
            For n As Integer = 0 To .Items.Count - 1
                If .Items(n).Checked Then
                    If Not lst.Contains(.Items(n).Text) Then lst.Add(.Items(n).Text)
                End If
            Next
        End With

        Return lst
    End Function

    ''' <summary>
    ''' Each series item carries its SeriesRecord in Tag. Checked items are returned in list order.
    ''' </summary>
    Private Function GetSelectedSeries() As List(Of SeriesRecord)
        Dim lst As New List(Of SeriesRecord)
        With lvSeries
            For n As Integer = 0 To .Items.Count - 1
                If .Items(n).Checked Then

                    Dim drSeries As SeriesRecord = lvSeries.Items(n).Tag
                    lst.Add(drSeries)
                End If
            Next
        End With

        Return lst
    End Function

    ''' <summary>
    ''' The item at index i is looked up by its first-column text. The Dictionary indexer throws
    ''' KeyNotFoundException if that code is not in dictParameters.
    ''' </summary>
    Private Function GetPCode(ByVal i As Integer) As clsWebProvider.clsParameter

        Dim strParmID As String = lvParameters.Items(i).Text
        Return WebProvider.dictParameters(strParmID)

    End Function

    ''' <summary>
    ''' Same lookup as GetPCode, but against dictStations using the station item's ID text.
    ''' </summary>
    Private Function GetStation(ByVal i As Integer) As clsWebProvider.clsStation

        Dim strStationID As String = lvStations.Items(i).Text
        Return WebProvider.dictStations(strStationID)

    End Function


    ''' <summary>
    ''' The key joins field and value, for example "CCode ~ X", so the same value under different
    ''' fields is kept separately. Empty values and repeated pairs are ignored.
    ''' </summary>
    Private Sub AddValidate(ByVal FieldName As String, ByVal ValidValue As String)
        Dim strKey As String = FieldName & " ~ " & ValidValue
        If ValidValue <> "" AndAlso Not WebProvider.dictValidates.ContainsKey(strKey) Then
            WebProvider.dictValidates.Add(strKey, New clsWebProvider.clsValidate(FieldName, ValidValue))
        End If
    End Sub

    ''' <summary>
    ''' Opens the compiled help file at the given topic ID, or warns if the file is not found.
    ''' </summary>
    Friend Sub ShowHelp(ByVal OwnerForm As Form, ByVal TopicID As String)

        Dim strPath As String = My.Application.Info.DirectoryPath & "\WRDB.chm"
        ' When running under a debugger, the help file is read from a fixed development folder
        ' instead of the application folder.
        If Debugger.IsAttached Then strPath = "C:\Projects\WRDB 5.0\HELP\HTMLHelp\WRDB.chm"

        If My.Computer.FileSystem.FileExists(strPath) Then
            Help.ShowHelp(OwnerForm, strPath, HelpNavigator.TopicId, TopicID)
        Else
            ' StringFormat treats backslash sequences such as \t as escapes, as the tab-separated
            ' headers above rely on. The path's backslashes are doubled here so they print
            ' literally.
            WarningMsg(StringFormat("Unable to find help file named '{0}'; please restore this file or reinstall application.", strPath.Replace("\", "\\")), "", Nothing, False, "WRDB Warning")
        End If

    End Sub

End Class

''' <summary>
''' A GMap.NET marker that draws a named image resource, scaled by a factor and anchored at its
''' point, with a tooltip shown on mouse-over.
''' </summary>
Public Class GMapMarkerStation
    Inherits GMapMarker

    Private _ImageName As String
    Private _ScaleFactor As Single

    Public Sub New(ByVal p As PointLatLng, ByVal ScaleFactor As Single, ByVal ToolTip As String, ByVal ImageName As String)
        MyBase.New(p)

        Me.pen = New Pen(Brushes.Red)
        _ScaleFactor = ScaleFactor
        _ImageName = ImageName

        ' The hit area is the blue_MarkerA image's size times the scale. For example, a 20x34
        ' image at scale 1.5 gives 30x51, and the offset of (-15, -51) puts the bottom-center of
        ' the marker on the latitude/longitude point.
        Me.Size = New Size(CInt(My.Resources.blue_MarkerA.Size.Width * ScaleFactor), CInt(My.Resources.blue_MarkerA.Size.Height * ScaleFactor))
        Me.Offset = New Point(-Me.Size.Width / 2, -Me.Size.Height)

        Me.ToolTipText = ToolTip
        Me.ToolTipMode = MarkerTooltipMode.OnMouseOver
    End Sub

    Private pen As Pen

    Public Overrides Sub OnRender(ByVal g As System.Drawing.Graphics)

        ' The image is fetched by name from the resources on every render. If the name matches no
        ' resource, nothing is drawn.
        Dim MarkerImage As Image = My.Resources.ResourceManager.GetObject(_ImageName)
        Debug.Assert(MarkerImage IsNot Nothing)
        If MarkerImage Is Nothing Then Exit Sub

        Dim p As Point = Me.LocalPosition
        ' Draws at the marker's LocalPosition, which already includes the offset, using the
        ' fetched image's own dimensions scaled by _ScaleFactor.
        g.DrawImage(MarkerImage, CSng(p.X), CSng(p.Y), CSng(MarkerImage.Width * _ScaleFactor), CSng(MarkerImage.Height * _ScaleFactor))


    End Sub
End Class
