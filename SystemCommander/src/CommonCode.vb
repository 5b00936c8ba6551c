Imports System.Net
Imports System.Text
Imports System.IO
Imports System.Text.RegularExpressions
Imports System.Xml
Imports System.Reflection
Imports System.Net.NetworkInformation
Imports System.Web.Script.Serialization
Imports System.Threading

Imports CrashReporterDotNET

Module CommonCode

    'This module contains code that is used across all forms in the application

    Public g_SystemName As String 'Project System Name
    Public DeviceLibrary As New DeviceLib

    Public ProjectDS As DataSet 'Dataset to hold project table
    Public ErrorDS As New DataSet 'Dataset to hold the errors
    Public PortCount As Integer = 0 'The number of defined ports in the project
    Public Scanning As Boolean = False
    Public UploadingFirmware As Boolean = False

    Public WithEvents CFLinkUDP As New UDPComms 'The CFLink UDP Communications Class 
    Public WithEvents CFLinkTCP As New TCPCComms  'The CFLink TCP Communications Class
    Public WithEvents CFLinkSerial As SerialComms
    Private reportCrash As ReportCrash
    ''' <summary>
    ''' Per-user roaming AppData folder. It ends with a separator, so the paths below append folder
    ''' names directly.
    ''' </summary>
    Public appDataPath As String = System.Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) & IO.Path.DirectorySeparatorChar & "QuameDex" & IO.Path.DirectorySeparatorChar & "SystemCommander" & IO.Path.DirectorySeparatorChar
    Public firmwareDataPath As String = appDataPath & "firmware" & IO.Path.DirectorySeparatorChar
    Public discoveryDataPath As String = appDataPath & "discovery" & IO.Path.DirectorySeparatorChar


    'Load and Return a module class from XML
    Public Function LoadModule(moduleNode As XmlElement) As DeviceModuleBase
        ' An unknown model returns Nothing. A missing "model" or "number" attribute throws, and so
        ' does a non-numeric number.
        Dim newModule As New DeviceModuleBase

        Select Case moduleNode.Attributes("model").Value

            Case "MOD-HRY2"
                newModule = New DeviceMOD_HRY2(moduleNode)

            Case "MOD-NRY2"
                newModule = New DeviceMOD_NRY2(moduleNode)

            Case "MOD-SSRY4"
                newModule = New DeviceMOD_SSRY4(moduleNode)

            Case "MOD-RY4"
                newModule = New DeviceMOD_RY4(moduleNode)

            Case "MOD-LRY8"
                newModule = New DeviceMOD_LRY8(moduleNode)

            ' These three models are built without the XML node, so only the Model and
            ' ModuleNumber set below come from the XML.
            Case "MOD-IR4"
                newModule = New DeviceMOD_IR8

            Case "MOD-IO8"
                newModule = New DeviceMOD_IO8

            Case "MOD-COM4"
                newModule = New DeviceMOD_COM4

            Case Else
                Return Nothing
        End Select

        ' Set after construction for every model, overriding whatever the constructor assigned.
        newModule.Model = moduleNode.Attributes("model").Value
        newModule.ModuleNumber = CInt(moduleNode.Attributes("number").Value)

        Return newModule

    End Function

    'Load the error list into a dataset
    Public Sub LoadErrorList()

        Dim fls As FileStream = Nothing
        Dim sr As Xml.XmlTextReader = Nothing
        Try
            fls = New FileStream((Application.StartupPath & "\ErrorList.XML"), FileMode.Open)
            sr = New Xml.XmlTextReader(fls)


            ' Cleared first so that a reload replaces the table rather than adding to it.
            ErrorDS.Clear()
            ErrorDS.ReadXml(sr)

        Catch myex As Exception
            MessageBox.Show(myex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

        Finally
            ' Runs on success and on failure, so the cursor is always restored.
            If sr IsNot Nothing Then sr.Close()
            If fls IsNot Nothing Then fls.Close()
            Cursor.Current = Cursors.Default
        End Try


    End Sub

    'Calculate broadcast address given the IP and SM
    Public Function GetBroadcastAddress(ByVal ipAddress As IPAddress, ByVal subnetMask As IPAddress) As IPAddress
        Dim ipAdressBytes As Byte() = ipAddress.GetAddressBytes()
        Dim subnetMaskBytes As Byte() = subnetMask.GetAddressBytes()

        ' An IPv4 address (4 bytes) paired with an IPv6 mask (16 bytes), or the reverse, is
        ' rejected here.
        If ipAdressBytes.Length <> subnetMaskBytes.Length Then
            Throw New ArgumentException("Both IP address and subnet mask sholud be of the same length")
        End If

        Dim broadcastAddress As Byte() = New Byte(ipAdressBytes.Length - 1) {}
        For i = 0 To broadcastAddress.Length - 1 Step 1
            broadcastAddress(i) = CByte(ipAdressBytes(i) Or (subnetMaskBytes(i) Xor &HFF))
        Next

        Return New IPAddress(broadcastAddress)
    End Function

    'Return the subnetmask given an IP based of local adapter configuration
    Public Function GetSubnetMask(ByVal ipAddress As String) As IPAddress
        Dim adapters As NetworkInterface() = NetworkInterface.GetAllNetworkInterfaces()
        For Each adapter In adapters
            If adapter.NetworkInterfaceType = NetworkInterfaceType.Loopback Then
                Continue For
            End If

            Console.WriteLine(adapter.Description)
            Dim uniAddresses As UnicastIPAddressInformationCollection = adapter.GetIPProperties().UnicastAddresses
            For Each uniAddress As UnicastIPAddressInformation In uniAddresses
                ' Matches on the text form of the address. Loopback adapters are skipped, and
                ' Nothing is returned if no adapter holds the address.
                If uniAddress.Address.ToString() = ipAddress Then
                    Return uniAddress.IPv4Mask
                End If
            Next
        Next
        Return Nothing
    End Function

    'Return the local network adapter with the given name
    Public Function GetAdapterByName(ByVal adapterName As String) As NetworkInterface
        Dim adapters As NetworkInterface() = NetworkInterface.GetAllNetworkInterfaces()
        For Each adapter In adapters
            If adapter.Name = adapterName Then
                Return adapter
            End If
        Next
        Return Nothing
    End Function

    'Get the IP of an adapter
    Public Function GetAdapterIPAddress(ByVal adapter As NetworkInterface) As IPAddress
        If Not adapter Is Nothing Then
            For Each ipInfo As IPAddressInformation In adapter.GetIPProperties().UnicastAddresses
                'If a length of 15 then return as it is IPV4
                If ipInfo.Address.ToString().Length <= 15 Then
                    Return ipInfo.Address
                End If
            Next
        End If
        Return Nothing
    End Function

    'Validate a IP address
    Public Function IsValidIP(ByVal addr As String) As Boolean
        Dim valid As Boolean = False

        'create our match pattern
        Dim pattern As String = "^(([01]?\d\d?|2[0-4]\d|25[0-5])\.){3}([01]?\d\d?|25[0-5]|2[0-4]\d)$"
        'create our Regular Expression object
        Dim check As New Regex(pattern)
        'check to make sure an ip address was provided
        If String.IsNullOrEmpty(addr) Then
            'no address provided so return false
            valid = False
        Else
            'address provided so use the IsMatch Method
            'of the Regular Expression object
            If check.IsMatch(addr) Then
                'use IPAddress object to validate
                'create temp object to validate with
                Dim newip As IPAddress = Nothing
                'check the address and set valid boolean accordingly
                valid = System.Net.IPAddress.TryParse(addr, newip)
            End If
        End If
        'return the results
        Return valid
    End Function

    'Validate an IP Port
    Public Function IsValidIPPort(ByVal port As String) As Boolean
        ' Accepts whole ports from 1 to 65535.
        Dim isvalid As Boolean = True
        If String.IsNullOrEmpty(port) Then
            isvalid = False
        ElseIf Not IsNumeric(port) Then
            isvalid = False
        ElseIf CInt(port) < 1 Or CInt(port) > 65535 Then
            isvalid = False
        End If
        Return isvalid
    End Function

    'Validate a timeout value
    Public Function IsValidTimeout(ByVal Timeout As String) As Boolean
        ' Zero is allowed, negatives are rejected, and there is no upper limit.
        Dim isvalid As Boolean = True
        If String.IsNullOrEmpty(Timeout) Then
            isvalid = False
        ElseIf Not IsNumeric(Timeout) Then
            isvalid = False
        ElseIf CInt(Timeout) < 0 Then
            isvalid = False
        End If
        Return isvalid
    End Function

    'Validate a Max Conenctions value
    Public Function IsValidMaxConn(ByVal MaxConn As String) As Boolean
        ' Accepted range is 1 to 25.
        Dim isvalid As Boolean = True
        If String.IsNullOrEmpty(MaxConn) Then
            isvalid = False
        ElseIf Not IsNumeric(MaxConn) Then
            isvalid = False
        ElseIf CInt(MaxConn) < 0 Then
            isvalid = False
        ElseIf CInt(MaxConn) < 1 Or CInt(MaxConn) > 25 Then
            isvalid = False
        End If
        Return isvalid
    End Function

    'Validate a minimum change value
    Public Function IsValidMinChange(ByVal MinChange As String) As Boolean
        ' Accepted range is 0.1 to 10 inclusive, compared as Decimal.
        Dim isvalid As Boolean = True
        If String.IsNullOrEmpty(MinChange) Then
            isvalid = False
        ElseIf Not IsNumeric(MinChange) Then
            isvalid = False

        ElseIf CDec(MinChange) < 0.1 Then
            isvalid = False
        ElseIf CDec(MinChange) > 10 Then
            isvalid = False
        End If
        Return isvalid
    End Function

    'Convert an integer value to a hex value
    Public Function Integer2HexString(ByVal CFLinkID As Integer) As String
        Try
            ' Uppercase hex, padded to at least two digits. For example, 10 gives "0A", 255 gives
            ' "FF" and 300 gives "12C".
            Return Convert.ToString(CFLinkID, 16).PadLeft(2, "0").ToUpper
        Catch ex As Exception
            Return ""
        End Try

    End Function


    'Convert a Hex string to a decimal value
    Public Function HexString2Integer(ByVal CFLinkID As String) As Integer
        Try
            ' Accepts bare hex digits without a "0x" prefix, so "1F" gives 31. Any failure returns
            ' 0, which cannot be told apart from "00".
            Return Integer.Parse(CFLinkID, System.Globalization.NumberStyles.HexNumber)
        Catch ex As Exception
            Return 0
        End Try
    End Function

    'Given a number return a letter (A = 0 and increment using Chr)
    Public Function Number2Letter(ByVal TheNum As Integer) As Char
        ' 0 gives "A" and 2 gives "C"; 26 gives "[" because the value simply continues past "Z".
        Return Chr(Asc("A") + TheNum)
    End Function

    'Check if the string contains only Hex Characters
    Public Function ValidHexChars(ByRef theString As String) As Boolean
        ValidHexChars = False
        If theString <> String.Empty Then
            If Regex.IsMatch(theString, "\A[A-Fa-f0-9]+\z", RegexOptions.IgnoreCase) Then
                ValidHexChars = True
            End If
        End If

    End Function

    'Build a CFLink command given a CFlink ID, command code and optional data.  Retunrs a string containing ascii characters in the \xFF format
    Public Function BuildCFLinkCommand(ByVal CFLinkID As Integer, ByVal Command As String, Optional ByVal Data As String = "") As String
        Dim Msg As String = ""
        ' ID 0 is sent as \xFF. Other IDs must be 1 to 255, because a larger ID gives three hex
        ' digits, which the two-digit \x form cannot hold.
        If CFLinkID <> 0 Then
            Msg = "\x" & Integer2HexString(CFLinkID)
        Else
            Msg = "\xFF"
        End If
        ' Frame layout is \xF2, the ID, \xF3, the command, \xF4, the data and then \xF5\xF5. This
        ' form wraps the data in Å characters, and the RAW form below does not. For example, ID
        ' 10, command "TEST" and no data give "\xF2\x0A\xF3TEST\xF4ÅÅ\xF5\xF5".
        Return "\xF2" & Msg & "\xF3" & Command & "\xF4Å" & Data & "Å\xF5\xF5"
    End Function

    'Build a CFLink command given a CFlink ID, command code and optional data.  Retunrs a string containing ascii characters in the \xFF format
    Public Function BuildCFLinkCommandRAW(ByVal CFLinkID As Integer, ByVal Command As String, Optional ByVal Data As String = "") As String
        Dim Msg As String = ""
        If CFLinkID <> 0 Then
            Msg = "\x" & Integer2HexString(CFLinkID)
        Else
            Msg = "\xFF"
        End If
        Return "\xF2" & Msg & "\xF3" & Command & "\xF4" & Data & "\xF5\xF5"
    End Function

    'Convert a Byte Array to a "pseudo ascii" character string. Also, create a string representation of Hex Values
    Public Sub GenerateReadable(ByVal bytes As Byte(), ByRef readable As String, ByRef hexonly As String)

        'Convert the bytes to a string using the ASCII Encoding
        Dim msg As String = Encoding.ASCII.GetString(bytes)
        ' Encoding.ASCII gives one character per byte, so index a stays aligned between msg and
        ' bytes.
        Dim a As Integer = 0
        ' readable is reset here, but hexonly is appended to, so callers pass it empty to get only
        ' this message.
        readable = ""
        For Each b As Byte In bytes
            ' If the byte is in the ASCII printable range (i.e. 32 - 126) then use that char - otherwise use \xFF Format
            If Integer.Parse(b) >= 32 And Integer.Parse(b) < 127 Then
                readable += msg(a)
            Else
                ' Hex gives uppercase digits, padded to two. For example, byte 13 becomes "\x0D".
                readable = readable & "\x" & Hex(b).PadLeft(2, "0")
            End If

            'Add the Byte Hex value to the hexonly string
            hexonly += Hex(b).PadLeft(2, "0")
            a += 1
        Next


    End Sub

    'Convert a string message to a pseudo ascii character message.  Ascii characters are left as is, other characters built using \xff format
    Public Function GenerateReadableFromString(ByVal Msg As String) As String
        'First convert the string to a byte array using actual ASCII (there is no Latin-1 ascii, so 128 - 255 are "code page dependent"(1252). Win default is Ñ á é ñ ó Š ÿ Ù Ú Û Ü Ý Þ ß à á â ã ä å æ ç è)  
        Dim bytes As Byte() = Encoding.GetEncoding(1252).GetBytes(Msg)
        ' Code page 1252 is single-byte, so byte index a matches character index a in Msg. For
        ' example, "Hi" followed by a carriage return gives "Hi\x0D".
        Dim a As Integer = 0
        Dim readable As String = ""
        For Each b As Byte In bytes
            ' If the byte is in the ASCII printable range (i.e. 32 - 126) then use that char - otherwise use \xFF Format
            If Integer.Parse(b) >= 32 And Integer.Parse(b) < 127 Then
                readable += Msg(a)
            Else
                readable = readable & "\x" & Hex(b).PadLeft(2, "0")
            End If
            a += 1
        Next
        Return readable
    End Function

    'Convert an "Escaped String" into a byte array for sending
    Public Function GenerateByteArray(ByVal msg As String) As Byte()
        Dim theBytes As New List(Of Byte)
        'Loop through all the message characters
        For a As Integer = 0 To msg.Length - 1
            'Check for an escape string
            If msg(a) = "\" AndAlso a + 3 < msg.Length AndAlso msg(a + 1) = "x" Then
                Dim hex As String = msg(a + 2) & msg(a + 3)
                theBytes.Add(Byte.Parse(hex, System.Globalization.NumberStyles.HexNumber))
                ' Skips the "x" and the first hex digit; Next then moves past the second. For
                ' example, "A\x0D" gives the bytes 41 0D. Byte.Parse throws on a non-hex pair such
                ' as "\xZZ".
                a += 3
                'Get the Ascii equiv char
            Else
                ' ASCII encoding maps characters 0-127 to themselves and turns any other character
                ' into 3F ("?"), so higher values must be written as \x escapes.
                theBytes.Add(Encoding.ASCII.GetBytes(msg(a))(0))
            End If
        Next
        'Convert the List to an Array and return
        Dim sendBytes(0 To theBytes.Count - 1) As Byte
        ' For an empty message the bounds 0 To -1 give a zero-length array.
        theBytes.CopyTo(sendBytes)
        Return sendBytes
    End Function

    'Convert a string to Ascii
    Public Function ToAscii(ByVal Data As String) As String
        ' Characters outside ASCII become "?" in the result.
        Return Encoding.ASCII.GetString(Encoding.Convert(Encoding.Unicode, Encoding.ASCII, Encoding.Unicode.GetBytes(Data)))
    End Function

    'Convert a byte array to ascii
    Public Function BytesToAscii(ByVal Data As Byte()) As String
        ' Convert the byte array into a string using Latin-1 encoding
        Return Encoding.GetEncoding(1252).GetString(Data)
    End Function

    'Convert a bool to an Integer
    Public Function BooleanToInt(ByVal value As Boolean) As Integer
        If value Then
            Return 1
        Else
            Return 0
        End If
    End Function

    'Check if a string contains only hex chars
    Public Function IsHex(str As String) As Boolean
        Try
            ' The "&H" prefix makes CLng read str as hex; values beyond the Long range throw and
            ' return False.
            Dim decOut As Long = CLng("&H" & str)
            Return True
        Catch ex As Exception
            Return False ' if we get here, str has invalid hex syntax
        End Try
    End Function

    'Popup a notification window
    Public Sub ShowNotification(ByVal title As String, ByVal content As String)
        Dim Popup As New NotificationWindow.PopupNotifier
        Popup.ShowGrip = False
        Popup.BodyColor = Color.Black
        Popup.ContentColor = Color.White
        Popup.ContentHoverColor = Color.White
        Popup.ContentPadding = New Padding(5)
        Popup.ContentFont = New Font("Arial", 9.0!)
        Popup.TitlePadding = New Padding(5)
        Popup.Size = New Size(260, 110)
        Popup.TitleText = title
        Popup.ContentText = content

        Popup.Image = My.Resources.logo_60x60_whitetext
        Popup.ImageSize = New Size(60, 60)
        Popup.ImagePadding = New Padding(3)
        Popup.Delay = 5000
        Popup.Popup()
    End Sub

    'Function to return a textual name, or code given either.
    '
    'Command Type
    '0 = Once Off
    '1 = Daily
    '2 = Weekly
    '3 = Monthly Type II
    '4 = Monthly Type I
    '5 = Multi Date (holiday date)
    '
    'Action Type
    '68 = Send CF Command
    '77 = Trigger a macro
    'v_Option = type of lookup to do, setting v_Option to TYPENAME will do return value based on v_Code.
    '                                 setting v_Option to TYPECode will do a reverse lookup and return the numeric code based on v_Code.
    '                                 setting v_Option to TYPECodeText will return a character value based on v_Code
    Public Function mfGetName(ByVal v_Option As String, ByVal v_Code As String)

        ' Returns Nothing for an unknown option or code. Both monthly types map to "Monthly" or
        ' "M", and "M" maps back only to MONTHLY_BY_DAY, so a MONTHLY_BY_DAY_OF_WEEK value does not
        ' round-trip.
        Select Case v_Option

            Case "SCHEDULETYPE"
                Select Case v_Code
                    Case QuameDex.SchProcessor.SCHEDULER_TYPE.ONCE
                        Return "Once Off"

                    Case QuameDex.SchProcessor.SCHEDULER_TYPE.DAILY
                        Return "Daily"

                    Case QuameDex.SchProcessor.SCHEDULER_TYPE.WEEKLY
                        Return "Weekly"

                    Case QuameDex.SchProcessor.SCHEDULER_TYPE.MONTHLY_BY_DAY, QuameDex.SchProcessor.SCHEDULER_TYPE.MONTHLY_BY_DAY_OF_WEEK
                        Return "Monthly"

                    Case QuameDex.SchProcessor.SCHEDULER_TYPE.HOLIDAY
                        Return "Holiday"
                End Select

            Case "SCHEDULETYPECHAR"
                Select Case v_Code
                    Case QuameDex.SchProcessor.SCHEDULER_TYPE.ONCE
                        Return "O"

                    Case QuameDex.SchProcessor.SCHEDULER_TYPE.DAILY
                        Return "D"

                    Case QuameDex.SchProcessor.SCHEDULER_TYPE.WEEKLY
                        Return "W"

                    Case QuameDex.SchProcessor.SCHEDULER_TYPE.HOLIDAY
                        Return "H"

                    Case QuameDex.SchProcessor.SCHEDULER_TYPE.MONTHLY_BY_DAY, QuameDex.SchProcessor.SCHEDULER_TYPE.MONTHLY_BY_DAY_OF_WEEK
                        Return "M"
                End Select


            Case "SCHEDULETYPEINT"
                Select Case v_Code
                    Case "O"
                        Return QuameDex.SchProcessor.SCHEDULER_TYPE.ONCE

                    Case "D"
                        Return QuameDex.SchProcessor.SCHEDULER_TYPE.DAILY

                    Case "W"
                        Return QuameDex.SchProcessor.SCHEDULER_TYPE.WEEKLY

                    Case "H"
                        Return QuameDex.SchProcessor.SCHEDULER_TYPE.HOLIDAY

                    Case "M"
                        Return QuameDex.SchProcessor.SCHEDULER_TYPE.MONTHLY_BY_DAY

                End Select

            Case "ACTIONTYPE"
                Select Case v_Code
                    Case QuameDex.SchProcessor.ACTION_TYPE.DIRECT_CMD
                        Return "Send Command"
                    Case QuameDex.SchProcessor.ACTION_TYPE.MACRO
                        Return "Trigger Macro"
                End Select

        End Select

        'Return appropriate Name or Code
        Return Nothing

    End Function

    'Exception Handling
    Public Sub MYExceptionHandler(ByVal sender As Object, ByVal e As UnhandledExceptionEventArgs)
        Dim ex As Exception = e.ExceptionObject
        ' Written before the crash report is sent, so the entry exists even if sending fails.
        WriteToLog("CRITICAL ERROR: " & ex.ToString, True)
        DoReportCrash(ex)
    End Sub

    'Thread Handling
    Public Sub MYThreadHandler(ByVal sender As Object, ByVal e As ThreadExceptionEventArgs)
        WriteToLog("CRITICAL ERROR: " & e.Exception.ToString, True)
        DoReportCrash(e.Exception)
    End Sub

    Public Sub DoReportCrash(ex As Exception)
        'Execute this if we experience a problem
        reportCrash = New ReportCrash With {
            .FromEmail = "crashreport@mailhost.example",
            .ToEmail = "support@mailhost.example",
            .SMTPHost = "smtp.mailhost.example",
            .Port = 465,
            .UserName = "crashreport@mailhost.example",
            .Password = "<SMTP_PASSWORD>",
            .EnableSSL = True
        }

        reportCrash.Send(ex)
    End Sub

    'Write a new entry to the log
    Public Sub WriteToLog(ByVal msg As String, Optional ByVal Append As Boolean = True)

        ' Write to the Log
        Dim log As StreamWriter

        ' With Append = False, a log under 3 MB (3,145,728 bytes) is still appended to. At or
        ' above that size it is copied to "log_<day>-<month>-<year>_<hours><minutes>.txt",
        ' unpadded, and then overwritten.
        If File.Exists(Path.GetDirectoryName(Assembly.GetExecutingAssembly.Location) & "\log.txt") And Append = False Then
            Dim thefile As New FileInfo(Path.GetDirectoryName(Assembly.GetExecutingAssembly.Location) & "\log.txt")
            If thefile.Length < 1024 * 1024 * 3 Then
                Append = True
            Else
                'Backup & Rename the log file
                File.Copy(Path.GetDirectoryName(Assembly.GetExecutingAssembly.Location) & "\log.txt", Path.GetDirectoryName(Assembly.GetExecutingAssembly.Location) & "\log_" & Now.Day & "-" & Now.Month & "-" & Now.Year & "_" & Now.TimeOfDay.Hours & Now.TimeOfDay.Minutes & ".txt", True)
            End If
        End If

        ' Append = True adds to the file and False truncates it; the log sits beside the executing
        ' assembly.
        log = New StreamWriter(Path.GetDirectoryName(Assembly.GetExecutingAssembly.Location) & "\log.txt", Append)

        log.WriteLine("[" & Now() & "] " & msg)
        log.Close()

    End Sub

End Module

''' <summary>
''' Prints out a JSON text in a pretty formatting by adding indentations etc.
''' </summary>
Class JSON_PrettyPrinter
    Implements IDisposable

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Processes the JSONtext to add newlines and indentations to produce a pretty output.
    ''' </summary>
    ''' <param name="inputText">Text to process</param>
    ''' <returns>Processed text</returns>
    Public Function Process(ByVal inputText As String) As String
        Dim curInd As Integer = 0

        Dim inQuotes As Boolean = False
        Dim escaping = False
        Dim charsProcessed As Integer = 0

        Dim levelIndStack As New Stack(Of Integer)

        Dim res As New Text.StringBuilder

        'go through input text char by character
        For Each c In inputText

            'handle escaping
            If escaping Then
                'nothing special to do
                escaping = False
                ' The character after a backslash is copied without being examined, so \" inside a
                ' string does not toggle inQuotes.
                res.Append(c)
                charsProcessed += 1
                Continue For
            Else
                'start escaping if this char is \
                If c = "\"c Then
                    escaping = True
                    res.Append(c)
                    charsProcessed += 1
                    Continue For
                End If
            End If

            'handle quotes
            If c = """"c Then
                'toggle quote state
                inQuotes = Not inQuotes

                res.Append(c)
                charsProcessed += 1
                Continue For
            End If

            'don't touch anything inside quotes
            If inQuotes Then
                res.Append(c)
                charsProcessed += 1
                Continue For
            End If

            'handle , [ { } ]
            If c = ","c Then
                res.Append(c)
                res.Append(vbCrLf)
                ' charsProcessed counts the characters on the current output line, so it restarts
                ' after the newline and then counts the indent spaces.
                charsProcessed = 0
                'create previous identation
                For i = 0 To curInd - 1
                    res.Append(" ")
                    charsProcessed += 1
                Next
                Continue For
            End If

            If c = "["c OrElse c = "{"c Then

                'handle a dangling { 
                If c = "{"c Then
                    ' Only "{" starts on a new line; "[" stays on the line of its key.
                    res.Append(vbCrLf)
                    For i = 0 To curInd - 1
                        res.Append(" ")
                    Next
                End If

                res.Append(c)
                res.Append(vbCrLf)
                'increment identation level
                levelIndStack.Push(curInd)
                ' Inner lines are indented by the value of charsProcessed when the bracket is
                ' reached. The enclosing indent is pushed so the matching closing bracket can
                ' restore it.
                curInd = charsProcessed
                For i = 0 To curInd - 1
                    res.Append(" ")
                Next

                Continue For
            End If
            If c = "]"c OrElse c = "}"c Then

                res.Append(vbCrLf)
                'decrement identation level
                curInd = levelIndStack.Pop()
                For i = 0 To curInd - 1
                    res.Append(" ")
                Next

                res.Append(c)

                Continue For
            End If

            'handle :
            If c = ":"c Then
                res.Append(c)
                ' The space after ":" is not counted in charsProcessed.
                res.Append(" "c)
                charsProcessed += 1
                Continue For
            End If

            'handle everything else
            res.Append(c)
            charsProcessed += 1
        Next


        Return res.ToString()
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
    End Sub
End Class

Public Class ConnectionSlot 'This is a slot in one of the ports

    Public Sub New()
    End Sub

    Public Number As Integer = 1
    Public ConnType As String = "OFF"

    ''' <summary>
    ''' Each mode is stored as a single character: S, C, U, B or M.
    ''' </summary>
    Public NotInheritable Class ConnModes 'There are 5 supported Slot Modes here 
        Public Shared TCPServer As Char = "S"
        Public Shared TCPClient As Char = "C"
        Public Shared UDPUnicast As Char = "U"
        Public Shared UDPBroadcast As Char = "B"
        Public Shared UDPMulticast As Char = "M"
    End Class


    Public ConnMode As Char = ConnModes.TCPServer
    Public IP As String
    Public Port As Integer
    Public MaxConnections As Integer = 0
    ''' <summary>
    ''' Timeout is in seconds.
    ''' </summary>
    Public Timeout As Integer = 0 'Seconds  
    Public Echo As Boolean = False
End Class
