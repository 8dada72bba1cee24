' Holds the main form's disposal logic and its per-instance state: grid columns, four axis
' buttons, a save menu with its dialog, and private fields for received and sent text, error
' timing, chart axis limits and port settings. Dispose frees the components container only on an
' explicit dispose, then always hands off to the base form. Field initializers run before the
' constructor calls InitializeComponent.
Option Strict On

Imports System.Windows.Forms.DataVisualization.Charting
Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' components stays Nothing when no component needed a container, and disposing is
            ' False on the finalizer path, where managed objects must not be touched.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so the base form still releases its handle even if
            ' components.Dispose throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Eight grid columns: one unit column and data columns Data2 to Data8.
    ''' </summary>
    Friend WithEvents UnitDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Data2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Data3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Data4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Data5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Data6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Data7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Data8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents XminiButton As System.Windows.Forms.Button
    Friend WithEvents XmaxButton As System.Windows.Forms.Button
    Friend WithEvents YminiButton As System.Windows.Forms.Button
    Friend WithEvents YmaxButton As System.Windows.Forms.Button
    Friend WithEvents ReceivedDataLabel As System.Windows.Forms.Label
    Friend WithEvents DataSaveToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChartSaveToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveFileDialog2 As System.Windows.Forms.SaveFileDialog

    ''' <summary>
    ''' One As clause covers all three names, so each is a String that starts as Nothing.
    ''' </summary>
    Private RecvDat, RecvDat2, SendDat As String
    Private NextTime As Double
    Private FlagEsc As Boolean
    Private FlagChange As Boolean
    Private Free As Boolean
    Private Recv_Flag As Boolean 'recive signal int--------------------------------------------
    Private ErrorFlag As Boolean 'Error analysis-------------------------------------------------
    Private ErrorToCR As Boolean 'CR analysis（ErrorFlag=True when ErrorToCR=True）
    Private ErrorCount As Short 'Error times
    Private ErrorTime As Double 'Time error is giving off
    Private NextDat As String 'Nex dat if error is-------------------------------------------
    Private ErrorDispFlag As Boolean ' flag if display error
    Private ErrorDispTime As Double 'Timeerror is displaying
    Private BackupFlag As Boolean 'backup flag
    ''' <summary>
    ''' The shared As clause makes all three Byte, so each holds only 0 to 255.
    ''' </summary>
    Private Line, Marker, DecimalPoint As Byte
    Private WeightData As String
    ''' <summary>
    ''' Both fields are Byte; none of these Byte fields is Boolean, so they can hold more than two
    ''' states.
    ''' </summary>
    Private xauto, YAutoFlag As Byte
    Private XAxis, YAxis As Byte
    Private AutoS As Byte
    Private AutoStop As Byte
    Private xmini, xmax, ymini, ymax As String
    Private xminiNum, xmaxNum As String
    Private RepeatT As String
    Private AutoT As String
    Private LastRow As Int32
    Private startChart As Byte

    Private stoptime As Double

    ''' <summary>
    ''' In VB the bound is the upper index, so CSVdat holds 21 strings, indices 0 through 20.
    ''' </summary>
    Private CSVdat(20) As String
    Private Read_text As String
    Private FirstDelete As Byte

    ''' <summary>
    ''' Timemin and Timemax start as a 0 to 180 span, so the default width is 180.
    ''' </summary>
    Private Timemin As Double = 0
    Private Timemax As Double = 180

    Private FirstClear As Byte

    ' setting
    Private COMPortC As String
    Private BaudRateB As Single
    Private ParityP As String
    Private LengthL As Short
    Private StopBitS As String
    Private TerminatorT As String

    ''' <summary>
    ''' VB Long is 64-bit, wider than Int32 used for LastRow.
    ''' </summary>
    Private lngHeight As Long
    Private lngWidth As Long
    Private ANDcheck As Byte

    Private Strprint As String
    Private PageSetting As New System.Drawing.Printing.PageSettings

    Private BlinkPhase As Short

    ''' <summary>
    ''' Field initializers have already run here, so Timemin, Timemax and PageSetting are set before
    ''' InitializeComponent.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
