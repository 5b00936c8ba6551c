Imports System.Reflection
Imports System.Threading
Imports System.Windows.Forms

' The tests share the program's settings, its single-instance pipe and the device stand-in's namespace (named after
' the test process), so they run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the program through its own start (My.MyApplication.Main on an STA thread) and finds its main window. The
''' program reads its data files from beside the running executable, here the test host, so they are copied there.
''' Its firmware check at start asks a firmware server stand-in, serving what serve puts in the given folder.
''' </summary>
Public Class TheProgram
    Implements IDisposable

    Public ReadOnly Main As frmConfig
    Public ReadOnly Server As New FirmwareServerStandIn("")
    Private ReadOnly app As New Thread(Sub() SystemCommander.My.MyApplication.Main(New String() {}))

    Public Sub New(Optional ByVal serve As Action(Of String) = Nothing)
        If serve IsNot Nothing Then serve(Server.Served)
        For Each name In {"library.xml", "ErrorList.XML"}
            IO.File.Copy(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, name), IO.Path.Combine(Application.StartupPath, name), True)
        Next
        IO.Directory.CreateDirectory(CommonCode.firmwareDataPath)
        app.SetApartmentState(ApartmentState.STA)
        app.Start()
        Main = WaitFor(Function() Application.OpenForms.OfType(Of frmConfig).FirstOrDefault(Function(f) f.Visible AndAlso CommonCode.ErrorDS.Tables.Count > 0), "frmConfig did not open")
        WaitFor(Function() CType(Field("FormFirmwareDownloader"), frmFirmware).threadChecking, "the firmware check did not start").Join()
    End Sub

    ''' <summary>Runs f on the main window's thread.</summary>
    Public Function OnUi(Of T)(ByVal f As Func(Of T)) As T
        Return CType(Main.Invoke(f), T)
    End Function

    Public Sub OnUi(ByVal f As Action)
        Main.Invoke(f)
    End Sub

    ''' <summary>A private member of the main window (or of obj).</summary>
    Public Function Field(ByVal name As String, Optional ByVal obj As Object = Nothing) As Object
        obj = If(obj, Main)
        Return obj.GetType().GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(obj)
    End Function

    ''' <summary>Polls until found gives something (not Nothing or False), for at most the given seconds.</summary>
    Public Shared Function WaitFor(Of T)(ByVal found As Func(Of T), ByVal failure As String, Optional ByVal seconds As Integer = 30) As T
        For i As Integer = 1 To seconds * 10
            Try
                Dim result = found()
                If result IsNot Nothing AndAlso Not result.Equals(False) Then Return result
            Catch ex As InvalidOperationException ' a form list changed while it was read
            End Try
            Thread.Sleep(100)
        Next
        Throw New Xunit.Sdk.XunitException(failure)
    End Function

    ''' <summary>A window of the program that is open and shown, by its type.</summary>
    Public Shared Function Window(Of T As Form)() As T
        Return WaitFor(Function() Application.OpenForms.OfType(Of T).FirstOrDefault(Function(f) f.Visible), GetType(T).Name & " did not open")
    End Function

    ''' <summary>
    ''' Answers the message box (Mono's MessageBoxForm) that shows the given text, once it comes.
    ''' </summary>
    Public Shared Sub Answer(ByVal result As DialogResult, ByVal text As String)
        Dim said = Function(f As Form) CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f))
        Dim box = WaitFor(Function() Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.GetType().Name = "MessageBoxForm" AndAlso f.Visible AndAlso said(f).Contains(text)), "no message box said " & text)
        box.Invoke(Sub() box.DialogResult = result)
    End Sub

    ''' <summary>Closes the main window and waits for the program's end.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' The comms objects are shared and outlive this window in the test process: it goes offline first, so that
        ' its handlers leave them.
        Try
            If OnUi(Function() Main.Online) Then OnUi(Sub() Main.btnOnlineState.PerformClick())
            Main.BeginInvoke(New Action(AddressOf Main.Close))
        Catch ex As InvalidOperationException ' the test closed it already
        End Try
        Assert.True(app.Join(10000), "the program did not end when its main window closed")
        Server.Dispose()
    End Sub

End Class
