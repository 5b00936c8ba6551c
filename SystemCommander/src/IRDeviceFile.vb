Imports Newtonsoft.Json

''' <summary>
''' A QuameDex IR file (.cfir): the header of an IxdeNex.IRFile, where the file's RemoteID is the
''' DeviceID, and its IR functions. Save writes the JSON that frmConfig.ConvertIRDeviceFileToIRFile
''' reads back: a "RemoteInfo" object and a "RemoteFunctions" array.
''' </summary>
Public Class IRDeviceFile
    Inherits IxdeNex.IRFile

    Public Property RemoteID As String
        Get
            Return DeviceID
        End Get
        Set(ByVal value As String)
            DeviceID = value
        End Set
    End Property

    Public Sub Save(ByVal path As String)
        Dim v_Functions As New List(Of Object)
        For Each f As IxdeNex.IRFunction In IRFunctions
            v_Functions.Add(New With {.ID = f.FunctionID, .HeaderData = f.IRData.Header, .RepeaterData = f.IRData.Repeater,
                                      .MinRepeats = f.MinRepeats, .FreqDivider = f.wFrqDiv})
        Next

        Dim v_File = New With {
            .RemoteInfo = New With {DeviceFamily, Manufacturer, DeviceModel, RemoteModel, RemoteID, Description},
            .RemoteFunctions = v_Functions}
        System.IO.File.WriteAllText(path, JsonConvert.SerializeObject(v_File, Formatting.Indented))
    End Sub

End Class
