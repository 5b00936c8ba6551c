Imports System.Reflection
Imports System.Threading
Imports System.Windows.Forms
Imports SystemCommander

''' <summary>
''' The program (TheProgram) online through the device stand-in with its devices scanned, and what a user does
''' with it: clicking, filling in the dialogs it opens (under Mono message boxes and file dialogs are forms too) and
''' waiting for its work.
''' </summary>
Public Class ProgramWindow
    Implements IDisposable

    Public ReadOnly StandIn As New DeviceStandIn()
    Public ReadOnly Program As TheProgram
    Public ReadOnly Main As frmConfig
    ' Windows left open by earlier tests in this process.
    Private ReadOnly earlier As Form() = Open()

    Public Sub New()
        Try
            Program = New TheProgram()
            Main = Program.Main
            Later(Sub() Main.btnOnlineState.PerformClick())
            ' Going online scans: the bridge's network with six devices, the CF Solo's with one.
            WaitUntil(Function() Program.OnUi(Function() Main.btnScan.Enabled AndAlso Main.treeDevices.Nodes.Count = 2 AndAlso
                                               Main.treeDevices.Nodes(0).Nodes.Count = 6), 60)
        Catch
            If Program IsNot Nothing Then Program.Dispose()
            StandIn.Dispose()
            Throw
        End Try
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Dim asked = Task.Run(Sub() Press(Message("has not been saved", 5, False), "Yes"))
        Program.Dispose()
        asked.Wait()
        StandIn.Dispose()
    End Sub

    ''' <summary>Runs a on the window's thread without waiting, for what opens a modal dialog.</summary>
    Public Sub Later(ByVal a As Action)
        Main.BeginInvoke(a)
    End Sub

    Public Shared Sub WaitUntil(ByVal condition As Func(Of Boolean), Optional ByVal seconds As Integer = 20)
        OnlineProgram.WaitUntil(condition, seconds * 1000)
    End Sub

    ''' <summary>Selects the device node whose text is device ("[02] LANBridge") and then its tab, which
    ''' loads the tab from the device when it shows nothing; waits while idle() is false. The
    ''' tab that the device's tabs open on may load itself first: one load at a time.</summary>
    Public Sub Show(ByVal device As String, ByVal tab As TabPage, ByVal idle As Func(Of Boolean))
        Program.OnUi(Sub() Main.treeDevices.SelectedNode = (From n In Main.treeDevices.Nodes(0).Nodes.Cast(Of TreeNode)() Where n.Text = device).Single())
        Thread.Sleep(500)
        WaitUntil(Function() Program.OnUi(Function() Field(Of Thread)("m_QueryThread") Is Nothing OrElse Not Field(Of Thread)("m_QueryThread").IsAlive))
        Program.OnUi(Sub() Main.tabMain.SelectedTab = tab)
        WaitUntil(Function() Program.OnUi(idle))
    End Sub

    ''' <summary>Clicks button and waits for the background work it starts to end (idle() true).</summary>
    Public Sub Run(ByVal button As Button, ByVal idle As Func(Of Boolean))
        Program.OnUi(Sub() button.PerformClick())
        WaitUntil(Function() Program.OnUi(idle), 30)
    End Sub

    ''' <summary>The open dialog of type T (that match accepts), once it shows.</summary>
    Public Function Window(Of T As Form)(Optional ByVal match As Func(Of T, Boolean) = Nothing) As T
        Dim f As T = Nothing
        WaitUntil(Function()
                      f = Open().OfType(Of T)().LastOrDefault(Function(w) w.Visible AndAlso (match Is Nothing OrElse match(w)))
                      Return f IsNot Nothing
                  End Function)
        Return f
    End Function

    ''' <summary>The open windows; other threads open and close theirs meanwhile.</summary>
    Private Shared Function Open() As Form()
        Try
            Return Application.OpenForms.Cast(Of Form)().ToArray()
        Catch ex As InvalidOperationException
            Return {}
        End Try
    End Function

    ''' <summary>The message box whose text holds text (also Mono's InputBox when text is its
    ''' prompt): a form whose buttons Press can click.</summary>
    Public Function Message(ByVal text As String, Optional ByVal seconds As Integer = 20, Optional ByVal required As Boolean = True) As Form
        Dim found As Form = Nothing
        Dim until = Now.AddSeconds(seconds)
        Do
            found = Open().Except(earlier).FirstOrDefault(Function(f) f.Visible AndAlso Said(f).Contains(text))
            If found IsNot Nothing OrElse Now > until Then Exit Do
            Thread.Sleep(100)
        Loop
        Assert.True(found IsNot Nothing OrElse Not required, "no message """ & text & """")
        Return found
    End Function

    Private Shared Function Said(ByVal f As Form) As String
        Dim text = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        If text IsNot Nothing Then Return CStr(text.GetValue(f))
        Return String.Join(" ", Controls(f).OfType(Of Label)().Select(Function(l) l.Text))
    End Function

    Private Shared Function Controls(ByVal c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control)().SelectMany(Function(k) {k}.Concat(Controls(k)))
    End Function

    ''' <summary>Clicks the button labelled caption on f.</summary>
    Public Shared Sub Press(ByVal f As Form, ByVal caption As String)
        If f Is Nothing Then Return
        f.BeginInvoke(Sub() Controls(f).OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = caption).PerformClick())
        WaitUntil(Function() Not f.Visible)
    End Sub

    ''' <summary>Types text into the first text box of an input box, or a path into a file dialog, and
    ''' accepts it.</summary>
    Public Shared Sub Answer(ByVal f As Form, ByVal text As String)
        f.Invoke(Sub()
                     Dim box = Controls(f).FirstOrDefault(Function(c) TypeOf c Is TextBox OrElse
                                                                  (TypeOf c Is ComboBox AndAlso CType(c, ComboBox).DropDownStyle = ComboBoxStyle.DropDown AndAlso c.GetType() Is GetType(ComboBox)))
                     box.Text = text
                 End Sub)
        f.BeginInvoke(Sub() CType(f.AcceptButton, IButtonControl).PerformClick())
        WaitUntil(Function() Not f.Visible)
    End Sub

    ''' <summary>Clicks what opens a file dialog, answering the message boxes before it with OK (all
    ''' but the last message) and it with path, and the last message box after it.</summary>
    Public Sub File(ByVal click As Action, ByVal path As String, ParamArray ByVal messages() As String)
        Later(click)
        For Each shown In messages.Take(messages.Length - 1)
            Press(Message(shown), "OK")
        Next
        Answer(Window(Of Form)(Function(f) f.GetType().Name = "DialogForm"), path)
        If messages.Any() Then Press(Message(messages.Last()), "OK")
    End Sub

    ''' <summary>Waits until the stand-in has printed a line holding text, e.g. "<- 04 TRLYSET M2|P01:1".</summary>
    Public Sub Heard(ByVal text As String)
        Dim line As String = Nothing
        Do
            Assert.True(StandIn.Lines.TryTake(line, 10000), "the stand-in did not get " & text)
        Loop Until line.Contains(text)
    End Sub

    ''' <summary>What a grid shows, a row a line, sorted.</summary>
    Public Function Rows(ByVal grid As DataGridView) As String()
        Return Program.OnUi(Function() (From r In grid.Rows.Cast(Of DataGridViewRow)()
                              Select String.Join("|", r.Cells.Cast(Of DataGridViewCell)().Select(Function(c) c.FormattedValue))).OrderBy(Function(s) s).ToArray())
    End Function

    ''' <summary>What a macro tree shows, a macro and its actions in order a line, sorted.</summary>
    Public Function Nodes(ByVal tree As TreeView) As String()
        Return Program.OnUi(Function() (From n In tree.Nodes.Cast(Of TreeNode)()
                              Select n.Text & ": " & String.Join(" / ", n.Nodes.Cast(Of TreeNode)().Select(Function(a) a.Text))).OrderBy(Function(s) s).ToArray())
    End Function

    ''' <summary>A private field of the main window, e.g. its schedule data set.</summary>
    Public Function Field(Of T)(ByVal name As String) As T
        Return CType(GetType(frmConfig).GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Main), T)
    End Function

End Class
