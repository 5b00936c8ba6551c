' Holds the shared state of a configuration form: scan steps, discovered networks, conflicting
' devices, per-port status arrays, rule, schedule and IR data sets with their collections and
' record lists, busy flags, child forms and the text styles for a FastColoredTextBox log.
' AutoResetEvent handles let threads take turns on one TCP connection, so a scan, acknowledgement
' or firmware upload is not mixed with other traffic. The constructor builds the designer controls
' before any tab is referenced. Dispose releases designer components and then always hands off to
' the base form.
Imports System.Xml.Serialization
Imports IxdeNex
Imports FastColoredTextBoxNS
Imports QuameDex
Imports QuameDex.Rules
Imports QuameDex.SchProcessor
Imports System.ComponentModel
Imports System.Threading

Partial Public Class frmConfig
    Inherits System.Windows.Forms.Form

#Region "Variables"
    ''' <summary>
    ''' Runs as a field initializer each time a form instance is built, before the constructor body,
    ''' so a failed load by this display name throws while the form is being created.
    ''' </summary>
    Public myAsm As Reflection.Assembly = Reflection.Assembly.Load("System Commander")

    ''' <summary>
    ''' Both step fields begin at ScanAll, so a new form treats its first Ethernet or serial pass as
    ''' a full scan until code changes the step.
    ''' </summary>
    Public EthernetStep As EthernetSteps = EthernetSteps.ScanAll
    Public SerialStep As SerialSteps = SerialSteps.ScanAll

    Private EthernetDevices As New CFLinkNetwork
    Public Networks As New List(Of CFLinkNetwork)

    Private ConflictDeviceList As New List(Of DeviceBase)

    '' Synclock Autoreset events for MorphXStudio TCP Connection. 
    '' While connecting (turning on AutoReset ScanWait) or uploading firmware (turning on AutoReset FirmwareWait), 
    ''      another packet cannot be sent up at the same time
    Public ScanWait As New Threading.AutoResetEvent(False)
    ''' <summary>
    ''' Like ScanWait, these begin unsignaled, so a WaitOne blocks until another thread calls Set.
    ''' Each Set releases one waiter and then resets on its own.
    ''' </summary>
    Public ConflictWait As New Threading.AutoResetEvent(False)
    Private AckWait As New Threading.AutoResetEvent(False)
    Private FirmwareWait As New Threading.AutoResetEvent(False)

    ''' <summary>
    ''' VB array bounds are upper indexes, not lengths, so each array holds Max+1 entries from 0 to
    ''' Max. For example, m_StatusBKL(16) has 17 slots, 0 through 16.
    ''' </summary>
    Private m_StatusIRB(MaxIRB) As Status_IR
    Private m_StatusRelay(MaxRelay) As Status_Relay
    Private m_StatusIO(MaxIO) As Status_IO
    Private m_StatusIR(MaxIR) As Status_IR
    Private m_StatusCOM(MaxCOM) As Status_COM
    Private m_StatusLED(MaxLED) As Status_SW
    Private m_StatusBKL(16) As Status_SW

    Private m_Scanning As Boolean = False

    Public Online As Boolean = False
    Public m_ChangingTabs As Boolean = False

    Public LastSelectedTab As TabPage

    Private m_IRFile As New List(Of IRFile)
    Private m_IRFileRecord As New List(Of String)
    Private m_IRDeviceFile As New IRDeviceFile

    Private m_DSRules As New DataSet
    Private m_RuleProcessor As New QuameDex.Rules.RulesProcessor
    Private m_Rules As New QuameDex.Rules.RulesCollection

    Private m_RLSRecord As New List(Of String)

    Private m_DSSchedules As New DataSet
    Private m_Schedules As New SchedulerCollection

    Private m_SCHRecord As New List(Of String)

    Private m_DSIRRules As New DataSet
    Private m_IRRules As New IRRuleCollection

    Private m_IRRLSRecord As New List(Of String)

    ''' <summary>
    ''' Each operation has a pair of flags: one marks work in progress and the other marks
    ''' completion, so waiting code can tell "not started" from "finished".
    ''' </summary>
    Private m_Querying As Boolean = False
    Private m_QueryDone As Boolean = False
    Private m_Saving As Boolean = False
    Private m_SaveDone As Boolean = False

    Private FormFirmwareDownloader As New frmFirmware
    Private FormTCPConnection As New frmTCPConnection

    Private isExporting As Boolean = False
    Public isClosing As Boolean = False

    'Styles
    ' System/notification related styles
    Private dateStyle As TextStyle = New TextStyle(Brushes.White, Brushes.DimGray, FontStyle.Bold)
    Private labelStyle As TextStyle = New TextStyle(Brushes.Black, Nothing, FontStyle.Bold)
    ''' <summary>
    ''' Alpha 100 of 255 gives a translucent white fill behind separators. A Nothing background, as
    ''' in labelStyle, draws no fill at all.
    ''' </summary>
    Private dataseparatorStyle As TextStyle = New TextStyle(Brushes.Gray, New SolidBrush(Color.FromArgb(100, 255, 255, 255)), FontStyle.Bold)
    Private portSeparatorStyle As TextStyle = New TextStyle(Brushes.IndianRed, New SolidBrush(Color.FromArgb(100, 255, 255, 255)), FontStyle.Bold)
    Private moduleSeparatorStyle As TextStyle = New TextStyle(Brushes.BlueViolet, New SolidBrush(Color.FromArgb(50, 202, 19, 255)), FontStyle.Regular)
    Private hexByteStyle As TextStyle = New TextStyle(Brushes.BlueViolet, New SolidBrush(Color.FromArgb(50, 202, 19, 255)), FontStyle.Regular)
    Private errorStyle As TextStyle = New TextStyle(Brushes.Red, Nothing, FontStyle.Bold)

    'Async Communication related styles
    Private commandStyleR As TextStyle = New TextStyle(New SolidBrush(Color.FromArgb(255, 7, 83, 13)), Nothing, FontStyle.Bold)
    Private commandStyleQTC As TextStyle = New TextStyle(Brushes.Blue, Nothing, FontStyle.Bold)
    Private commandStyleRDEV As TextStyle = New TextStyle(New SolidBrush(Color.FromArgb(255, 84, 158, 12)), Nothing, FontStyle.Bold)
    Private commandStyleQTCCMD As TextStyle = New TextStyle(New SolidBrush(Color.FromArgb(255, 0, 170, 255)), Nothing, FontStyle.Bold)
    Private commandStyleQTCDEV As TextStyle = New TextStyle(New SolidBrush(Color.FromArgb(255, 21, 100, 139)), Nothing, FontStyle.Bold)
    Private commandStyleRCMD As TextStyle = New TextStyle(New SolidBrush(Color.FromArgb(255, 11, 171, 49)), Nothing, FontStyle.Bold)

    '' CFLink Header Styles
    Private CFLinkStyle As TextStyle = New TextStyle(Brushes.White, New SolidBrush(Color.FromArgb(150, 0, 0, 0)), FontStyle.Bold)
    Private CFLinkStyleFF As TextStyle = New TextStyle(Brushes.Yellow, New SolidBrush(Color.FromArgb(150, 0, 0, 0)), FontStyle.Bold)

#End Region

    Public Sub New()
        InitializeComponent()
        ' Must follow InitializeComponent, because tabLANBridge is only created there. Before that
        ' call it is Nothing.
        LastSelectedTab = tabLANBridge
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes base disposal run even if components.Dispose throws. When
        ' disposing is False, as on the finalizer path, managed components are left alone.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
