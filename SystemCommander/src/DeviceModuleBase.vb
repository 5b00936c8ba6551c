''' <summary>
''' Holds the fields shared by the module classes, plus a link back to the device that holds the
''' module; Clone copies through a binary serialization round trip.
''' </summary>
<Serializable()> Public Class DeviceModuleBase
    Inherits DeviceCommon

    ''' <summary>
    ''' Kept out of XML and JavaScript serialization, which avoids looping from device to module and
    ''' back.
    ''' </summary>
    <System.Web.Script.Serialization.ScriptIgnore()>
    <System.Xml.Serialization.XmlIgnore()>
    Public OwnerDevice As DeviceBase
    Public Model As String
    Public ModuleNumber As Integer
    Public Description As String
    Public Location As String
    Public Notes As String

    Public NumPorts As Integer = 0
    Public ModuleType As String

    Public Overridable Function Clone() As DeviceBase
        Dim ms As New IO.MemoryStream
        Dim bf As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter
        bf.Serialize(ms, Me)
        ' Rewinds the stream so Deserialize reads from the first byte written.
        ms.Position = 0
        Dim obj As DeviceBase = bf.Deserialize(ms)
        ms.Close()
        ms.Dispose()
        Return obj
    End Function

    Public Overridable Sub ProcessStatus(Command As String, Status As String)

    End Sub

End Class
