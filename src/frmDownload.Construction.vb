' Builds the download form's lookup tables and saves its layout when it closes. The constructor
' keeps the ini file and project, then reads the project database twice: FIPS codes keyed by
' county and state, and parameter codes keyed by their WQX characteristic, sample fraction and
' unit. On closing, the form writes its window position, control values, NCDC country and state
' choices, and map centre and zoom to settings under REGAPP.
Option Explicit On

Imports System.Data.Common
Imports System.ComponentModel
Imports System.Math
Imports System.Data.OleDb
Imports WRDB.Providers
Imports WRDB.Download.clsNCDCFTPAccess
Imports GMap.NET
Imports GMap.NET.WindowsForms.Markers
Imports GMap
Imports GMap.NET.MapProviders
Imports GMap.NET.WindowsForms
Imports WRDB.Data
Imports WRDB.Controls
Imports WRDB.Project
Imports WRDB.Extensions
Imports WRDB.Utilities

Partial Public Class frmDownload
    Inherits System.Windows.Forms.Form

    Private InfoText As String = "Select the desired data source and date range, then click the Select Area of Interest button and draw latitude/longitude window by dragging while pressing the left mouse button to set the corners; pan and zoom using the zoom control in the upper-left part of the map, by using the mouse wheel, or by using Shift-drag to zoom to window. Available data networks are listed to the right and all stations associated with the checked networks are shown on the map. Select stations by clicking on symbols or using the Stations tab."
    Private lstColors() As String = {"blue", "brown", "darkgreen", "green", "orange", "paleblue", "pink", "purple", "red", "yellow"}
    Private MapImageList As New System.Windows.Forms.ImageList
    Private RectActive As Boolean = False
    Private AOIButtonClicked As Boolean = False

    Public Property DataCount As Integer
    Property PCodeCount() As Integer
    Property StationCount() As Integer

    Public Sub New(ByVal IniFile As clsWRDBIniFile, ByVal Project As clsProject)
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        _IniFile = IniFile
        _Project = Project

        Dim dr As DbDataReader
        Dim pCodeKey As String

        'populate county ~ state to FIPS dictionary
        _dictFIPS = New Dictionary(Of String, String)
        ' Keys are upper-cased "County ~ State", with nulls read as empty text; for example,
        ' Fulton and GA give "FULTON ~ GA". Add raises an exception if two rows give the same key.
        dr = Project.DB.ExecuteReader("SELECT County_Name,State,FIPS_Code FROM FIPSCodes", CommandBehavior.Default)
        Do While Not IsNothing(dr) AndAlso dr.Read
            _dictFIPS.Add(
                String.Format("{0} ~ {1}", TestNull(dr.GetValue(0), ""), TestNull(dr.GetValue(1), "")).ToUpper(),
                TestNull(dr.GetValue(2), ""))
        Loop
        dr.Close()

        'populate pcode, wqx_characteristicname and wqx_resultsampfraction to pcode lookup dictionary
        _dictPCodeLookup = New Dictionary(Of String, String)
        dr = Project.DB.ExecuteReader("SELECT PCodes.PCode,PCodes.WQX_CharacteristicName,PCodes.WQX_ResultSampFraction,PCodes.WQX_ResultMeasureUnit FROM PCodes", CommandBehavior.Default)
        Do While Not IsNothing(dr) And dr.Read
            If Not (dr.IsDBNull(0) Or dr.IsDBNull(1)) Then
                ' Rows with no PCode or characteristic name are skipped. The key joins the trimmed
                ' name, fraction and unit with semicolons, and nulls become empty, so pH with no
                ' fraction or unit gives "pH;;".
                pCodeKey = dr.GetString(1).Trim & ";" & TestNull(dr.GetValue(2), "") & ";" & TestNull(dr.GetValue(3), "")
                ' When several PCodes share a key, the first row read is kept.
                If Not _dictPCodeLookup.ContainsKey(pCodeKey) Then _dictPCodeLookup.Add(pCodeKey, dr.GetString(0))
            End If
        Loop
        dr.Close()
    End Sub

    Private Sub frmDownload_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        'save window manager parms
        SaveWindowPos(REGAPP, Me)
        SaveControlValues(REGAPP, Me)
        ' The NCDC country and state choices are saved by their displayed text, under the list
        ' names.
        SaveSetting(REGAPP, Me.Name, lstNCDCCountry.Name, lstNCDCCountry.Text)
        SaveSetting(REGAPP, Me.Name, lstNCDCState.Name, lstNCDCState.Text)
        'save map position info
        SaveSetting(REGAPP, Me.Name, "MapLat", CStr(Me.Map.Position.Lat))
        SaveSetting(REGAPP, Me.Name, "MapLon", CStr(Me.Map.Position.Lng))
        SaveSetting(REGAPP, Me.Name, "Zoom", CStr(Me.Map.Zoom))
    End Sub

End Class
