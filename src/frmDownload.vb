' Designer-side declarations for a data-download form: it releases the form's component container
' on disposal and declares the form's controls, including list views, filter text boxes,
' conversion combo boxes, NCDC list boxes, map pan and zoom controls and a progress panel.
' Alongside the controls it holds form-wide state for the rest of the class, such as an
' area-of-interest rectangle, a date range, two map points and overlays, lookup dictionaries and a
' cancel flag.
Imports GMap.NET
Imports GMap.NET.WindowsForms
Imports WRDB.DataWeb
Imports WRDB.Project

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmDownload
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base form's Dispose run even if disposing the component
        ' container throws, so the form's own resources are still released.
        Try
            ' Managed components are released only on an explicit Dispose call; when disposing is
            ' False, or no container was ever created, this step is skipped.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents TableLayoutPanel2 As TableLayoutPanel
    Friend WithEvents lvSeries As Controls.MyListView
    Friend WithEvents lblNumSeries As Label
    Friend WithEvents lvSeriesInfo As Controls.MyListView
    Friend WithEvents Label7 As Label
    Friend WithEvents txtFilterParmName As TextBox
    Friend WithEvents TableLayoutPanel8 As TableLayoutPanel
    Friend WithEvents Label8 As Label
    Friend WithEvents ProgressBar2 As ProgressBar
    Friend WithEvents pnlProgress As TableLayoutPanel
    Friend WithEvents Label9 As Label
    Friend WithEvents lblProgress As Label
    Friend WithEvents mnuMapZoom As ToolStripMenuItem
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents cboPCodeConv As ComboBox
    Friend WithEvents cboStaConv As ComboBox
    Friend WithEvents Label10 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents lblDataSource As Label
    Friend WithEvents btnSetAOI As Button
    Friend WithEvents lblSetAOI As Label
    Friend WithEvents SplitContainer2 As SplitContainer
    Friend WithEvents TableLayoutZoom As TableLayoutPanel
    Friend WithEvents picPanRt As PictureBox
    Friend WithEvents picPanLt As PictureBox
    Friend WithEvents picPanUp As PictureBox
    Friend WithEvents picPanDn As PictureBox
    Friend WithEvents trkZoom As TrackBar
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents TableLayoutPanel9 As TableLayoutPanel
    Friend WithEvents txtFilterStaName As TextBox
    Friend WithEvents Label12 As Label
    Friend WithEvents lvNetworkInfo As Controls.MyListView
    Friend WithEvents Label13 As Label
    Friend WithEvents TabPageNCDC As TabPage
    Friend WithEvents TableLayoutPanel10 As TableLayoutPanel
    Friend WithEvents lstNCDCState As ListBox
    Friend WithEvents lstNCDCCountry As ListBox
    Friend WithEvents lstNCDCDataset As ListBox
    Friend WithEvents btnHelp As Button

    Private Const REGAPP As String = "WRDB"
    ''' <summary>
    ''' Being a constant, this value is fixed at compile time, so changing it needs a rebuild rather
    ''' than a setting.
    ''' </summary>
    Private Const UseAsyncCalls As Boolean = True
    Friend Const HelpTopicID As Integer = 22

    Private AreaOfInterest As RectangleF
    Private _Project As clsProject
    Private _IniFile As clsWRDBIniFile

    Private _dictFIPS As Dictionary(Of String, String)
    Private _dictPCodeLookup As Dictionary(Of String, String)

    Private MinDate As Date
    Private MaxDate As Date

    Private WebProvider As clsWebProvider

    Private LastItemClicked As ListViewItem
    ''' <summary>
    ''' Both points are declared in one statement with the same PointLatLng type and hold their
    ''' type's default value until assigned.
    ''' </summary>
    Private LatLonPt1, LatLonPt2 As PointLatLng
    Private lyrRect As GMapOverlay
    Private lyrStations As GMapOverlay

    ''' <summary>
    ''' As a Boolean field, this starts False when the form is created.
    ''' </summary>
    Private Cancelled As Boolean

End Class
