''' <summary>
''' Keeps the devices found on one CFLink network together with ID lists that record which IDs are
''' in use, which are shared by more than one device, and which came with application errors.
''' AddDevice builds a device object from a model name and passes it to AddDeviceObject, which files
''' it into those lists. ChangeCFLinkID keeps the lists in step when a device's ID is reassigned.
''' The device objects, conflict list and conflict replies are excluded from XML serialization, so
''' only the name, address, status, flags and plain ID lists persist.
''' </summary>
<System.Serializable()>
Public Class CFLinkNetwork
    Public CFLinkID As Integer
    Public Name As String
    Public IPAddress As String = Nothing
    Public Status As StatusCode = StatusCode.OfflineInProject
    Public SavedInProject As Boolean = False
    ''' <summary>
    ''' Holds each distinct device ID once, whether one device or several share it.
    ''' </summary>
    Public DeviceIDList As New List(Of Integer)
    ''' <summary>
    ''' IDs of devices reported with an application error; such devices are recorded only here and
    ''' never enter DeviceList.
    ''' </summary>
    Public AppErrDeviceIDList As New List(Of Integer)
    <System.Xml.Serialization.XmlIgnore()>
    Public DeviceList As New List(Of DeviceBase)
    <System.Xml.Serialization.XmlIgnore()>
    Public ConflictIDList As New List(Of Integer)
    <System.Xml.Serialization.XmlIgnore()>
    Public ConflictReplyList As New Dictionary(Of String, Integer)

    Public NodeExpanded As Boolean = False
    Private conflictThread As System.Threading.Thread

    Public Function GetDevicesByID(ByVal CFLinkID As Integer) As List(Of DeviceBase)
        Dim returnVal As New List(Of DeviceBase)
        For Each LinkDevice As DeviceBase In DeviceList
            If LinkDevice.CFLinkID = CFLinkID Then
                returnVal.Add(LinkDevice)
            End If
        Next
        Return returnVal
    End Function
    Public Function GetDevicesByModel(ByVal DeviceModel As String) As List(Of DeviceBase)
        Dim returnVal As New List(Of DeviceBase)
        For Each LinkDevice As DeviceBase In DeviceList
            If LinkDevice.Model = DeviceModel Then
                returnVal.Add(LinkDevice)
            End If
        Next
        Return returnVal
    End Function
    Public Function GetDevicesByModelAndID(ByVal DeviceModel As String, ByVal CFLinkID As Integer) As List(Of DeviceBase)
        Dim returnVal As New List(Of DeviceBase)
        For Each LinkDevice As DeviceBase In DeviceList
            If LinkDevice.Model = DeviceModel And LinkDevice.CFLinkID = CFLinkID Then
                returnVal.Add(LinkDevice)
            End If
        Next
        Return returnVal
    End Function

    Public Function GetDeviceByID(ByVal CFLinkID As Integer) As DeviceBase
        For Each LinkDevice As DeviceBase In DeviceList
            ' Returns the first match only, so when an ID is in conflict the other devices on it
            ' are not reached.
            If LinkDevice.CFLinkID = CFLinkID Then Return LinkDevice
        Next
        Return Nothing
    End Function
    Public Function GetDeviceByModelAndID(ByVal DeviceModel As String, ByVal CFLinkID As Integer) As DeviceBase
        For Each LinkDevice As DeviceBase In DeviceList
            If LinkDevice.Model = DeviceModel And LinkDevice.CFLinkID = CFLinkID Then Return LinkDevice
        Next
        Return Nothing
    End Function
    Public Function GetDeviceBySerial(ByVal Serial As String) As DeviceBase
        For Each LinkDevice As DeviceBase In DeviceList
            If LinkDevice.SerialNo = Serial Then Return LinkDevice
        Next
        Return Nothing
    End Function

    Public Function CheckErrorList(ByVal CFLinkID As Integer) As Boolean
        Return AppErrDeviceIDList.Contains(CFLinkID)
    End Function
    ''' <summary>
    ''' DeviceID defaults to Nothing, which for an Integer is 0.
    ''' </summary>
    Public Function AddDevice(ByVal DeviceName As String, Optional ByVal DeviceID As Integer = Nothing, Optional ByVal SerialNo As String = "", Optional ByVal AppErr As Boolean = False) As DeviceBase
        Dim newDevice As DeviceBase = Nothing
        Select Case DeviceName
            Case "LANBridge"
                newDevice = New DeviceLANBridge
            Case "CFSOLO"
                newDevice = New DeviceCFSolo
            Case "DIN-MOD4"
                ' DIN-MOD4 and MOD4 share one class and differ only by the constructor flag.
                newDevice = New DeviceMOD4(True)
            Case "MOD4"
                newDevice = New DeviceMOD4(False)
            Case "CFMini"
                newDevice = New DeviceCFMini
            Case "IRBlaster"
                newDevice = New DeviceIRBlaster
            Case "SW16"
                newDevice = New DeviceSW16
            Case "IRLearner"
                newDevice = New DeviceIRLearner
            Case Else
                ' An unrecognised model name shows a message box and gives Nothing, so callers
                ' must handle a null result.
                MsgBox("Unknown device = " & DeviceName)
                Return Nothing
        End Select
        If newDevice Is Nothing Then Return Nothing
        ' Passing 0 is the same as passing Nothing, so the device keeps the ID its constructor
        ' set.
        If Not DeviceID = Nothing Then newDevice.CFLinkID = DeviceID
        newDevice.SerialNo = SerialNo
        Return AddDeviceObject(newDevice, AppErr)
    End Function
    Public Function AddDeviceObject(ByVal newDevice As DeviceBase, Optional ByVal AppErr As Boolean = False) As DeviceBase
        Dim DeviceID As Integer = newDevice.CFLinkID
        If AppErr = True Then
            If Not AppErrDeviceIDList.Contains(DeviceID) Then AppErrDeviceIDList.Add(DeviceID)
        Else
            ' A device matching an existing one by both ID and serial number is not added again,
            ' yet the caller still receives the new object rather than the stored one.
            Dim foundExisting = CheckDeviceByIDAndSerialNo(newDevice.CFLinkID, newDevice.SerialNo)
            If foundExisting Is Nothing Then
                ' Example: adding ID 5 with serial A puts 5 into DeviceIDList; adding ID 5 with
                ' serial B then puts 5 into ConflictIDList, and both devices end up in DeviceList.
                If Not DeviceIDList.Contains(DeviceID) Then
                    DeviceIDList.Add(DeviceID)
                Else
                    If Not ConflictIDList.Contains(DeviceID) Then       'Can only have one conflict per ID
                        ConflictIDList.Add(newDevice.CFLinkID)
                    End If
                End If
                DeviceList.Add(newDevice)
            End If
        End If
        Return newDevice
    End Function

    Public Function CheckDeviceConflict(ByVal CFLinkID As Integer) As Boolean
        Dim devices As List(Of DeviceBase) = GetDevicesByID(CFLinkID)
        ' A conflict means more than one device currently holds the ID, counted live from
        ' DeviceList.
        If devices.Count > 1 Then Return True
        Return False
    End Function
    ''' <summary>
    ''' Reads the recorded list rather than counting devices, so it reflects conflicts as last
    ''' updated by AddDeviceObject or ChangeCFLinkID.
    ''' </summary>
    Public Function CheckConflictList(ByVal CFLinkID As Integer) As Boolean
        If ConflictIDList.Contains(CFLinkID) Then Return True
        Return False
    End Function

    Public Sub ChangeCFLinkID(ByVal theDevice As DeviceBase, ByVal newID As Integer)
        Dim oldID = theDevice.CFLinkID
        theDevice.CFLinkID = newID
        If Not DeviceIDList.Contains(newID) Then DeviceIDList.Add(newID)
        ' The old ID is dropped only once no device holds it. Example: two devices on ID 3, one
        ' moved to 4, leaves 3 listed because one device remains.
        If GetDevicesByID(oldID).Count = 0 Then DeviceIDList.Remove(oldID)
        If CheckDeviceConflict(newID) = True Then
            If Not ConflictIDList.Contains(newID) Then ConflictIDList.Add(newID)
        End If
        ' Continuing that example, only one device is left on 3, so 3 is removed from
        ' ConflictIDList.
        If CheckDeviceConflict(oldID) = True Then
            If Not ConflictIDList.Contains(oldID) Then ConflictIDList.Add(oldID)
        Else
            If ConflictIDList.Contains(oldID) Then ConflictIDList.Remove(oldID)
        End If
    End Sub

    Public Enum StatusCode
        OfflineInProject = 0
        OnlineInProject = 1
        OnlineNotInProject = 2
    End Enum


    ''' <summary>
    ''' Gives the first device whose ID and serial number both match, or Nothing; AddDeviceObject
    ''' uses this to skip duplicates.
    ''' </summary>
    Public Function CheckDeviceByIDAndSerialNo(ByVal CFLinkID As Integer, ByVal SerialNo As String) As DeviceBase
        For Each Device In DeviceList
            If Device.CFLinkID = CFLinkID And Device.SerialNo = SerialNo Then Return Device
        Next
        Return Nothing
    End Function

End Class
