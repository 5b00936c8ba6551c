Imports IxdeNex
Imports Newtonsoft.Json
Imports SystemCommander
Imports System.Windows.Forms

Public Class IRDeviceFileTests

    ' The IR file manager's add-file path (frmConfig.ConvertIRDeviceFileToIRFile) reads these keys
    ' late-bound, as done here.
    <Fact>
    Public Sub SaveWritesWhatTheAddFilePathReads()
        ' FunctionID, MinRepeats and wFrqDiv are saved under the keys ID, MinRepeats and
        ' FreqDivider.
        Dim fn As New IRFunction With {.FunctionID = "POWER", .MinRepeats = 2, .wFrqDiv = 105}
        ' Header and Repeater are saved as HeaderData and RepeaterData.
        fn.IRData.Header = "00600018"
        fn.IRData.Repeater = "00180018"
        Dim file As New IRDeviceFile With {.RemoteID = "TV01", .Manufacturer = "Sony", .DeviceFamily = "TV"}
        file.IRFunctions.Add(fn)
        Dim path As String = IO.Path.GetTempFileName()

        file.Save(path)

        ' Without a target type, DeserializeObject returns a JObject, so each key is looked up by
        ' name at run time.
        Dim o = JsonConvert.DeserializeObject(IO.File.ReadAllText(path))
        Assert.Equal("TV01", o("RemoteInfo")("RemoteID").Value)
        Assert.Equal("Sony", o("RemoteInfo")("Manufacturer").Value)
        Assert.Equal("TV", o("RemoteInfo")("DeviceFamily").Value)
        Dim f = o("RemoteFunctions")(0)
        ' Joining with "|" checks all five function fields at once; MinRepeats 2 and divider 105
        ' turn into their text.
        Assert.Equal("POWER|00600018|00180018|2|105", String.Join("|", f("ID").Value, f("HeaderData").Value,
                     f("RepeaterData").Value, f("MinRepeats").Value, f("FreqDivider").Value))
        IO.File.Delete(path)
    End Sub

End Class

Public Class IRDataBuilderDBATests

    ' frmConfig.16 puts m_Data into the panel's Data box and sends it as "port:DBA:data".
    <Fact>
    Public Sub OkReturnsTypeCodeSetAndCommandAsData()
        ' m_Command and m_Data start empty, so whatever they hold afterwards comes from the OK
        ' click.
        Using frm As New frmIRDataBuilderDBA With {.m_PortNo = "P01", .m_Format = "DBA", .m_Manufacturer = "Sony",
                                                  .m_DeviceType = "TV", .m_CodeSet = "0051", .m_Command = "", .m_Data = ""}
            frm.Show()
            ' Only the command is typed; the device type and code set come from the fields set
            ' above.
            frm.txtCommand.Text = "POWER"
            frm.btnOK.PerformClick()

            Assert.Equal(DialogResult.OK, frm.DialogResult)
            ' m_Data joins device type, code set and command with colons: TV, 0051 and POWER.
            Assert.Equal("TV:0051:POWER", frm.m_Data)
            Assert.Equal("Sony", frm.m_Manufacturer)
        End Using
    End Sub

End Class
