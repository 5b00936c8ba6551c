Public Class StartupTests

    ''' <summary>
    ''' The program's own start opens frmConfig, which loads the device library and the error list.
    ''' </summary>
    <Fact>
    Public Sub TheProgramStartsAndItsMainWindowLoads()
        Using program As New TheProgram()
            Assert.Equal("System Commander  (Version 1.0.0)", program.Main.Text)
            Assert.Contains(CommonCode.DeviceLibrary.Products, Function(p) p.Model = "LANBridge")
            Assert.NotEmpty(CommonCode.ErrorDS.Tables(0).Select("ErrorCode = '001'"))
        End Using
    End Sub

End Class
