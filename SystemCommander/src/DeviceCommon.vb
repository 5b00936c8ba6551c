' Defines the shared base for every device plus the nested port types that the device classes hold
' in fixed arrays. Each port type extends PortBase with its own settings: relay ports convert
' power-on state between text and integer codes and raise StatusUpdate when State is set, COM
' ports convert mode and parity text into enums, and IO ports carry a mode. At the outer level
' only a connection status and a saved-in-project flag are kept.
Imports System.Xml.Serialization

<Serializable()>
Public Class DeviceCommon

#Region "Enum"
    'Connection status to CCWM
    Public Enum StatusCode
        OfflineInProject 'not connected to CCWM server, device is in project
        OnlineInProject 'connected to CCWM server, device is in project
        OnlineNotInProject 'connected to CCWM server, device is not in project
    End Enum
#End Region

    <Serializable()> Public Class PortBase
        Public Number As Integer
        Public Description As String
        Public Location As String
        Public [Function] As String
        Public Notes As String
    End Class

    ' --- Object for Relay Ports ---
    <Serializable()> Public Class Port_RelayLatching
        Inherits PortBase
        Public PowerOnState As Integer
        Private m_State As Boolean = False

        ''' <summary>
        ''' Matching is exact and case-sensitive; any other text, including Nothing, falls to
        ''' NormallyOpen, e.g. "normallyclosed" gives 0.
        ''' </summary>
        Public Sub SetPowerOnState(TheState As String)
            Select Case TheState
                Case "NormallyClosed"
                    PowerOnState = PowerOnStates.NormallyClosed
                Case "ResumeLastState"
                    PowerOnState = PowerOnStates.ResumeLastState
                Case Else
                    PowerOnState = PowerOnStates.NormallyOpen
            End Select
        End Sub
        ''' <summary>
        ''' Inverse of SetPowerOnState; any stored value other than 1 or 2 reads back as
        ''' "NormallyOpen", so an out-of-range integer is reported as open.
        ''' </summary>
        Public Function GetPowerOnState() As String
            Select Case PowerOnState
                Case PowerOnStates.NormallyClosed : Return "NormallyClosed"
                Case PowerOnStates.ResumeLastState : Return "ResumeLastState"
                Case Else : Return "NormallyOpen"
            End Select
        End Function

        Public Event StatusUpdate(status As Boolean)
        Public Property State As Boolean
            Get
                Return m_State
            End Get
            Set(value As Boolean)
                m_State = value
                ' Raised on every assignment, even when the value is unchanged; the constructor
                ' writes m_State directly, so creating a port raises nothing.
                RaiseEvent StatusUpdate(m_State)
            End Set
        End Property

        Public Sub New()
            PowerOnState = PowerOnStates.NormallyOpen
            m_State = False
        End Sub

        ''' <summary>
        ''' Shared fields rather than constants, so they are writable and the Select Case blocks
        ''' compare against whatever values they hold at run time.
        ''' </summary>
        <Serializable()> Public NotInheritable Class PowerOnStates
            Public Shared NormallyOpen As Integer = 0
            Public Shared NormallyClosed As Integer = 1
            Public Shared ResumeLastState As Integer = 2
        End Class
    End Class

    ' --- Object for Relay Ports ---
    <Serializable()> Public Class Port_Relay
        Inherits PortBase
        Public PowerOnState As Integer
        Private m_State As Boolean = False

        ''' <summary>
        ''' Only two states here; "ResumeLastState" is treated like any unknown text and becomes
        ''' NormallyOpen.
        ''' </summary>
        Public Sub SetPowerOnState(TheState As String)
            Select Case TheState
                Case "NormallyClosed"
                    PowerOnState = PowerOnStates.NormallyClosed
                Case Else
                    PowerOnState = PowerOnStates.NormallyOpen
            End Select
        End Sub
        Public Function GetPowerOnState() As String
            Select Case PowerOnState
                Case PowerOnStates.NormallyClosed : Return "NormallyClosed"
                Case Else : Return "NormallyOpen"
            End Select
        End Function

        Public Event StatusUpdate(status As Boolean)
        Public Property State As Boolean
            Get
                Return m_State
            End Get
            Set(value As Boolean)
                m_State = value
                RaiseEvent StatusUpdate(m_State)
            End Set
        End Property

        Public Sub New()
            PowerOnState = PowerOnStates.NormallyOpen
            m_State = False
        End Sub

        <Serializable()> Public NotInheritable Class PowerOnStates
            Public Shared NormallyOpen As Integer = 0
            Public Shared NormallyClosed As Integer = 1
        End Class
    End Class

    ' --- Object for IR Ports ---
    <Serializable()> Public Class Port_IR
        Inherits PortBase
    End Class


    ' --- Object for COM Ports ---
    <Serializable()> Public Class Port_COM
        Inherits PortBase
        <Serializable()> Public Enum ComPortMode
            [OFF] = 0
            [RS232] = 1
            [RS4XXF] = 2
            [RS485H] = 3
        End Enum
        Public Mode As ComPortMode
        Public BaudRate As Integer
        Public DataBits As Integer
        <Serializable()> Public Enum ComPortParity
            None = 0
            Odd = 1
            Even = 2
        End Enum
        Public Parity As ComPortParity
        Public StopBits As Integer
        <Serializable()> Public Enum ComPortFlowControl
            None = 0
            RTSCTS = 1
        End Enum
        Public FlowControl As ComPortFlowControl

        ''' <summary>
        ''' Expects the one-letter codes N, E or O; any other text leaves the function without a
        ''' Return, so it yields the enum default 0, which is None.
        ''' </summary>
        Public Shared Function GetParityInteger(parityString As String) As Port_COM.ComPortParity
            Select Case parityString
                Case "N"
                    Return Port_COM.ComPortParity.None
                Case "E"
                    Return Port_COM.ComPortParity.Even
                Case "O"
                    Return Port_COM.ComPortParity.Odd
            End Select
        End Function

        ''' <summary>
        ''' Parses the mode. Unknown text returns OFF.
        ''' </summary>
        Public Shared Function GetModeInteger(modeString As String) As ComPortMode
            ' Comparison is case-sensitive, so "485h" yields OFF.
            Select Case modeString
                Case "232"
                    Return Port_COM.ComPortMode.RS232
                Case "4XXF"
                    Return Port_COM.ComPortMode.RS4XXF
                Case "485H"
                    Return Port_COM.ComPortMode.RS485H
                Case Else
                    Return Port_COM.ComPortMode.OFF
            End Select
        End Function

        Public Sub New()
            Mode = ComPortMode.RS232
            BaudRate = 115200
            DataBits = 8
            Parity = ComPortParity.None
            StopBits = 1
            FlowControl = ComPortFlowControl.None
        End Sub
    End Class

    ' --- Object for Input Ports ---
    <Serializable()> Public Class Port_IO
        Inherits PortBase
        ''' <summary>
        ''' No explicit values, so the members number 0 through 4 in order; DryContactIn is 0, and
        ''' inserting a member shifts every later code.
        ''' </summary>
        <Serializable()> Public Enum IOMode
            DryContactIn
            VoltageIn
            ResistanceIn
            ' Both port-dependednt
            LEDOut
            ExternalRelayOut
        End Enum
        Public Mode As IOMode
        Public Sub New()
            Mode = IOMode.DryContactIn
        End Sub
    End Class

    ' --- Object for MODULE Input Ports ---
    <Serializable()> Public Class Port_Input
        Inherits PortBase
    End Class

    ' --- Object for IO Ports ---
    <Serializable()> Public Class Port_SW16
        Inherits PortBase
        <Serializable()> Public Enum LEDMode
            LED
            BackLED
        End Enum
    End Class

#Region "Public Fields"
    ''' <summary>
    ''' XmlSerializer skips this field, so an XML-loaded device keeps the OfflineInProject
    ''' initializer, while BinaryFormatter, as used by DeviceBase.Clone, still copies it.
    ''' </summary>
    <XmlIgnore()>
    Public Status As StatusCode = StatusCode.OfflineInProject

    ''' <summary>
    ''' Unlike Status, this flag is written by XmlSerializer.
    ''' </summary>
    Public SavedInProject As Boolean = False
#End Region

End Class
