Imports System.Threading
Imports System.Windows.Forms

<Collection("Program")>
Public Class StartupTests

    ''' <summary>
    ''' JOBS.md 1: the program's own start opens frmConfig, which loads the device library and the error list.
    ''' The program reads its data files from beside the running executable, here the test host.
    ''' </summary>
    <Fact>
    Public Sub TheProgramStartsAndItsMainWindowLoads()
        For Each name In {"library.xml", "ErrorList.XML"}
            IO.File.Copy(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, name), IO.Path.Combine(Application.StartupPath, name), True)
        Next
        IO.Directory.CreateDirectory(CommonCode.firmwareDataPath)
        Dim app As New Thread(Sub() SystemCommander.My.MyApplication.Main(New String() {}))
        app.SetApartmentState(ApartmentState.STA)
        app.Start()

        Dim main As frmConfig = Nothing
        For i As Integer = 1 To 300
            main = Application.OpenForms.OfType(Of frmConfig).FirstOrDefault()
            If main IsNot Nothing AndAlso main.Visible AndAlso CommonCode.ErrorDS.Tables.Count > 0 Then Exit For
            Thread.Sleep(100)
        Next
        Assert.True(main IsNot Nothing AndAlso main.Visible, "frmConfig did not open")
        Assert.Equal("System Commander  (Version 1.0.0)", main.Text)
        Assert.Contains(CommonCode.DeviceLibrary.Products, Function(p) p.Model = "LANBridge")
        Assert.NotEmpty(CommonCode.ErrorDS.Tables(0).Select("ErrorCode = '001'"))

        main.Invoke(Sub() main.Close())
        Assert.True(app.Join(10000), "the program did not end when its main window closed")
    End Sub

End Class
