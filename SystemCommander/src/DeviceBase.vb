Imports System.Web.Script.Serialization
Imports System.Xml.Serialization

''' <summary>
''' Deep copy in Clone uses binary serialization, so every subclass and every object reachable from
''' its fields must be marked Serializable, or Serialize throws.
''' </summary>
<Serializable()>
Public Class DeviceBase
    Inherits DeviceCommon

#Region "Public Fields"
    ''' <summary>
    ''' Device's name on the network
    ''' </summary>
    ''' <remarks></remarks>
    Public NetworkName As String

    ''' <summary>
    ''' Device type id. Used by ICSP
    ''' </summary>
    ''' <remarks></remarks>
    Public CFLinkID As Integer

    ''' <summary>
    ''' Device Model
    ''' </summary>
    ''' <remarks></remarks>
    Public Model As String

    ''' <summary>
    ''' Short description of device, names it's purpose
    ''' </summary>
    ''' <remarks></remarks>
    Public Description As String

    ''' <summary>
    ''' Where the device is located in the building or in relation to other devices
    ''' </summary>
    ''' <remarks></remarks>
    Public [Location] As String

    ''' <summary>
    ''' Device's unique serial number that identifies it from any other of the same model
    ''' </summary>
    ''' <remarks></remarks>
    Public SerialNo As String

    ''' <summary>
    ''' Device's firmware version
    ''' </summary>
    ''' <remarks></remarks>
    Public AppVersion As String

    ''' <summary>
    ''' Device's uboot (first-stage bootloader) version
    ''' </summary>
    ''' <remarks></remarks>
    Public BootloaderVersion As String

#End Region

    ''' <summary>
    ''' Rules attached to this device
    ''' </summary>
    ''' <remarks></remarks>
    <XmlIgnore()>
    <ScriptIgnore()>
    Public Rules As List(Of Rule)

    ''' <summary>
    ''' The modules this device can contain
    ''' </summary>
    ''' <remarks></remarks>
    Public AcceptsModules As Integer = 0

    ''' <summary>
    ''' The modules connected to this device
    ''' </summary>
    ''' <remarks></remarks>
    Public Modules As New List(Of DeviceModuleBase)

    ''' <summary>
    ''' A string to find a unique offline id, must be part of an offline project as this is loaded at runtime
    ''' </summary>
    ''' <remarks>Not saved to file, assigned by the project object</remarks>
    <NonSerialized()>
    Public RandomSeed As String

    ''' <summary>
    ''' True for any subclass that implements IDeviceEthernet, for example DeviceCFSolo and
    ''' DeviceLANBridge.
    ''' </summary>
    Public ReadOnly Property IsEthernet As Boolean
        Get
            Return GetType(IDeviceEthernet).IsAssignableFrom(Me.GetType)
        End Get
    End Property
#Region "Public Methods"
    ''' <summary>
    ''' Makes a deep copy of the whole reachable object graph, modules and ports included. That
    ''' graph also holds handlers attached to port StatusUpdate events, so their targets must be
    ''' serializable too. RandomSeed is NonSerialized, so the copy's value is Nothing. Status is
    ''' copied, because XmlIgnore has no effect on binary serialization.
    ''' </summary>
    Public Overridable Function Clone() As DeviceBase
        Dim formatter As System.Runtime.Serialization.Formatters.Binary.BinaryFormatter
        Dim stream As New System.IO.MemoryStream
        formatter = New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter()
        formatter.Serialize(stream, Me)
        ' The stream must be rewound before reading it back, or Deserialize starts at the end and
        ' fails.
        stream.Position = 0
        Dim tmp As DeviceBase = formatter.Deserialize(stream)
        stream.Close()
        stream.Dispose()
        Return tmp
    End Function
    ''' <summary>
    ''' Empty hook for subclasses to override.
    ''' </summary>
    Overridable Sub UpdateProperties()

    End Sub
    ''' <summary>
    ''' Always returns a new list and never Nothing, so callers can assign the result straight to
    ''' Rules.
    ''' </summary>
    Overridable Function LoadRules(RulesNode As Xml.XmlElement) As List(Of Rule)

        Dim rulesList As New List(Of Rule)

        For Each ruleNode As Xml.XmlElement In RulesNode.SelectNodes("./rule") ' Loop through rule nodes

        Next

        Return rulesList
    End Function
#End Region

#Region "Device methods"
    ''' <summary>
    ''' Returns the first module with the specified module number
    ''' </summary>
    ''' <param name="ModuleNumber">Module Number (zero based)</param>
    ''' <returns>The first module with the given number</returns>
    ''' <remarks></remarks>
    Public Function GetModuleByNumber(ModuleNumber As Integer) As DeviceModuleBase
        ' Modules must not be Nothing here. The first match wins and Nothing is returned when no
        ' module has that number.
        For Each module_ In Modules
            If module_.ModuleNumber = ModuleNumber Then
                Return module_
            End If
        Next
        Return Nothing
    End Function

    Public Sub AddModule(theModule As DeviceModuleBase)
        ' Any non-zero AcceptsModules allows the add. The number of modules already present is not
        ' compared with it. This overload does not set OwnerDevice.
        If Not Me.AcceptsModules = 0 Then
            If Me.Modules Is Nothing Then Modules = New List(Of DeviceModuleBase)
            Modules.Add(theModule)
        End If
    End Sub
    ''' <summary>
    ''' Creates the specified module type and adds it to the list of modules in the device
    ''' </summary>
    ''' <param name="ModuleName">Name of the module to create</param>
    ''' <returns>The device module or null if the module is not supported</returns>
    ''' <remarks></remarks>
    Public Function AddModule(ModuleName As String) As DeviceModuleBase
        ' Returns Nothing both when the device takes no modules and when the name is not listed
        ' below. In either case nothing is added.
        If Not Me.AcceptsModules = 0 Then
            If Me.Modules Is Nothing Then Modules = New List(Of DeviceModuleBase)
            Dim TheModule As DeviceModuleBase = Nothing

            ' The match is exact and case-sensitive, so "mod-ry4" is not recognised.
            Select Case ModuleName
                Case "MOD-HRY2"
                    TheModule = New DeviceMOD_HRY2
                Case "MOD-NRY2"
                    TheModule = New DeviceMOD_NRY2
                Case "MOD-RY4"
                    TheModule = New DeviceMOD_RY4
                Case "MOD-SSRY4"
                    TheModule = New DeviceMOD_SSRY4
                Case "MOD-LRY8"
                    TheModule = New DeviceMOD_LRY8
                Case "MOD-IR4"
                    TheModule = New DeviceMOD_IR8
                Case "MOD-IO8"
                    TheModule = New DeviceMOD_IO8
                Case "MOD-COM4"
                    TheModule = New DeviceMOD_COM4
                Case "MOD-IR8"
                    TheModule = New DeviceMOD_IR8
            End Select

            If TheModule Is Nothing Then Return Nothing ' Module Name not recognized
            Modules.Add(TheModule)
            ' The new module gets a back reference to this device. The Clone graph therefore
            ' contains a cycle, which BinaryFormatter preserves.
            TheModule.OwnerDevice = Me
            Return TheModule
        Else
            Return Nothing
        End If

    End Function
#End Region

End Class


''' <summary>
''' Sorts devices ascending by CFLinkID. Several device types share id 20, and List.Sort is
''' unstable, so their relative order is not kept. Null devices throw.
''' </summary>
<Serializable()>
Public Class DeviceBaseComparer
    Implements System.Collections.Generic.IComparer(Of DeviceBase)
    Public Function Compare(x As DeviceBase, y As DeviceBase) As Integer Implements System.Collections.Generic.IComparer(Of DeviceBase).Compare
        Return x.CFLinkID.CompareTo(y.CFLinkID)
    End Function
End Class
