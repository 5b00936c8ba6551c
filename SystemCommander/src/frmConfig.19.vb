' Converts IR code files between a JSON file on disk and in-memory IRFile and IRDeviceFile
' objects, sends an IR command for the selected tree node, and keeps an in-memory DataSet of
' rules, macros and macro actions. ConvertIRDeviceFileToIRFile reads the JSON through late-bound
' indexing, and ConvertIRFileToIRDeviceFile maps the result onto the device-file shape. The rule
' and macro routines pick an operation from an option string and work on tables that msInitRulesDS
' creates, so that method must run first. The rename options find their row through m_OldRuleName
' or m_OldMacroName, which callers must set before calling. Shared form state used here includes
' m_DSRules, m_SelectedNode and CurrentNetwork.
#Region "Imports"
Imports System.IO
Imports System.Xml.XPath
Imports System.Xml.XPath.XPathNavigator
Imports CFLink
Imports IxdeNex
Imports System.Web.HttpUtility
Imports RestSharp
Imports Newtonsoft.Json

#End Region

Partial Public Class frmConfig
    Inherits System.Windows.Forms.Form

#Region "Form Variables"

    '** Network Variable used to refer to the current network as all windows deal with a single network

    '** The selected tree node

#End Region

#Region "Card-Relay Code"

    ''' <summary>
    ''' Builds an IRFile from a JSON file with a "RemoteInfo" object and a "RemoteFunctions" array.
    ''' A missing file or a read or parse failure returns Nothing. A missing header field is only
    ''' logged and left at its default. A malformed function entry is logged and skipped, so the
    ''' result can hold fewer functions than the file.
    ''' </summary>
    Public Function ConvertIRDeviceFileToIRFile(filename As String) As IRFile

        Dim NewIRFile As New IRFile

        ' Read and convert to IR File format
        Dim TheFile As FileInfo = New FileInfo(filename)

        Try
            ' A missing file shows a message and returns Nothing without writing to the log.
            If Not System.IO.File.Exists(filename) Then
                MsgBox("The QuameDex IR File '" & filename & "' could not be found.")
                Return Nothing
            Else

                ' Without a target type this yields a parsed JSON token held as Object, so the
                ' lookups below are late-bound. A key that is absent gives Nothing, and the
                ' following index or .Value then throws.
                Dim deviceobject = JsonConvert.DeserializeObject(System.IO.File.ReadAllText(filename))

                ' Each header field has its own Try so that one missing field does not stop the
                ' others from being read.
                Try
                    NewIRFile.DeviceFamily = deviceobject("RemoteInfo")("DeviceFamily").Value
                Catch ex As Exception
                    WriteToLog("ERROR OPENING IR FILE: Device Family information could not be found", True)
                End Try
                Try
                    NewIRFile.Manufacturer = deviceobject("RemoteInfo")("Manufacturer").Value
                Catch ex As Exception
                    WriteToLog("ERROR OPENING IR FILE: Manufacturer information could not be found", True)
                End Try
                Try
                    NewIRFile.DeviceModel = deviceobject("RemoteInfo")("DeviceModel").Value
                Catch ex As Exception
                    WriteToLog("ERROR OPENING IR FILE: Device Model information could not be found", True)
                End Try
                Try
                    NewIRFile.RemoteModel = deviceobject("RemoteInfo")("RemoteModel").Value
                Catch ex As Exception
                    WriteToLog("ERROR OPENING IR FILE: Remote Model information could not be found", True)
                End Try
                Try
                    ' The JSON key "RemoteID" fills the DeviceID property;
                    ' ConvertIRFileToIRDeviceFile maps it back to RemoteID.
                    NewIRFile.DeviceID = deviceobject("RemoteInfo")("RemoteID").Value
                Catch ex As Exception
                    WriteToLog("ERROR OPENING IR FILE: Remote ID information could not be found", True)
                End Try


                Try
                    NewIRFile.Description = deviceobject("RemoteInfo")("Description").Value
                Catch ex As Exception
                    WriteToLog("ERROR OPENING IR FILE: Description information could not be found", True)
                End Try

                ' The list is created before the loop, so a file whose "RemoteFunctions" array is
                ' empty gives an empty list rather than Nothing.
                NewIRFile.IRFunctions = New List(Of IRFunction)

                ' If "RemoteFunctions" is absent, .Count fails and the outer Catch returns Nothing
                ' for the whole file.
                For i As Integer = 0 To deviceobject("RemoteFunctions").Count - 1
                    Dim TmpFunct As New IRFunction
                    ' All five fields must read before Add runs, so a failing entry is dropped
                    ' whole rather than added half-filled.
                    Try
                        TmpFunct.FunctionID = deviceobject("RemoteFunctions")(i)("ID").Value
                        TmpFunct.IRData.Header = deviceobject("RemoteFunctions")(i)("HeaderData").Value
                        TmpFunct.IRData.Repeater = deviceobject("RemoteFunctions")(i)("RepeaterData").Value
                        TmpFunct.MinRepeats = deviceobject("RemoteFunctions")(i)("MinRepeats").Value
                        TmpFunct.wFrqDiv = deviceobject("RemoteFunctions")(i)("FreqDivider").Value

                        NewIRFile.IRFunctions.Add(TmpFunct)
                    Catch ex As Exception
                        WriteToLog("ERROR OPENING IR FILE: A function was incorrectly formatted", True)
                        ' This shows one dialog per bad entry, so a file with many bad entries
                        ' raises many dialogs.
                        MsgBox(ex.ToString)
                    End Try
                Next
            End If

        Catch ex As Exception
            ' Reached only for failures outside the per-field guards, such as a read or JSON parse
            ' error.
            MsgBox("An error occurred opening the IR File. See log.txt for details.")
            WriteToLog("ERROR OPENING IR FILE: " & ex.ToString, True)
            Return Nothing
        End Try

        Return NewIRFile

    End Function

    ''' <summary>
    ''' Copies the header fields into an IRDeviceFile. IRFunctions is a reference assignment, so
    ''' both objects share one list and changes through either are seen by both. A Nothing argument
    ''' throws on first access and is reported in a message box; the method then returns Nothing.
    ''' </summary>
    Public Function ConvertIRFileToIRDeviceFile(ByVal v_IRFile As IRFile) As IRDeviceFile

        Dim NewIRDeviceFile As New IRDeviceFile

        Try

            NewIRDeviceFile.DeviceFamily = v_IRFile.DeviceFamily
            NewIRDeviceFile.Manufacturer = v_IRFile.Manufacturer
            NewIRDeviceFile.DeviceModel = v_IRFile.DeviceModel
            NewIRDeviceFile.RemoteModel = v_IRFile.RemoteModel
            NewIRDeviceFile.RemoteID = v_IRFile.DeviceID
            NewIRDeviceFile.Description = v_IRFile.Description
            NewIRDeviceFile.IRFunctions = v_IRFile.IRFunctions

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

            Return Nothing
        Finally

        End Try

        Return NewIRDeviceFile

    End Function


#End Region

#Region "IRMini Tab"
    ''' <summary>
    ''' The slot, port and send controls are enabled only while function text is present, so the
    ''' send button cannot fire with a blank function.
    ''' </summary>
    Private Sub txtIRMFunction_TextChanged(sender As Object, e As System.EventArgs) Handles txtIRMFunction.TextChanged
        If txtIRMFunction.Text = "" Then
            cboIRMSlot.Enabled = False
            cboIRMPort.Enabled = False
            btnIRMSendCmd.Enabled = False
        Else
            cboIRMSlot.Enabled = True
            cboIRMPort.Enabled = True
            btnIRMSendCmd.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Chooses the command verb and format from the selected node's model. For example, with port
    ''' "1", device ID "TV" and function "PWR", "CFMini" sends "1:MEM:TV:PWR" under TIRXSND and
    ''' "IRBlaster" sends the same under TIRBSND. Any other model adds the slot, so slot "2" gives
    ''' "M2|1:MEM:TV:PWR" under TIRXSND.
    ''' </summary>
    Private Sub btnIRMSendCmd_Click(sender As System.Object, e As System.EventArgs) Handles btnIRMSendCmd.Click

        Dim Command As String = ""
        'See if this is a CFMini or a CFLink.

        Select Case (m_SelectedNode.Tag.Model)
            Case "CFMini"
                Command = cboIRMPort.Text & ":MEM:" & txtIRMDeviceID.Text & ":" & txtIRMFunction.Text
                SendToCFLink(BuildCFLinkCommand(m_SelectedNode.Tag.CFLinkID, "TIRXSND", Command), False)
            Case "IRBlaster"
                Command = cboIRMPort.Text & ":MEM:" & txtIRMDeviceID.Text & ":" & txtIRMFunction.Text
                SendToCFLink(BuildCFLinkCommand(m_SelectedNode.Tag.CFLinkID, "TIRBSND", Command), False)
            Case Else
                Command = "M" & cboIRMSlot.Text & "|" & cboIRMPort.Text & ":MEM:" & txtIRMDeviceID.Text & ":" & txtIRMFunction.Text
                SendToCFLink(BuildCFLinkCommand(m_SelectedNode.Tag.CFLinkID, "TIRXSND", Command), False)
        End Select

    End Sub

#End Region

#Region "Rule DataSet Routines"

    ''' <summary>
    ''' Adds the Rule, Macro and Action tables to m_DSRules. Because tables are added by name, a
    ''' second call on the same DataSet would throw on the duplicate table name.
    ''' </summary>
    Private Sub msInitRulesDS()
        'Initialize the dataset to hold rules info and add tables
        Dim keyColumnsRule(3) As DataColumn
        Dim keyColumnsMacro(3) As DataColumn
        Dim keyColumnsAction(4) As DataColumn
        m_DSRules.Tables.Add("Rule")            'Creates Rule table
        'Creates columns
        m_DSRules.Tables("Rule").Columns.Add("NetworkName", Type.GetType("System.String"))
        m_DSRules.Tables("Rule").Columns.Add("DeviceID", Type.GetType("System.String"))
        m_DSRules.Tables("Rule").Columns.Add("RuleName", Type.GetType("System.String"))
        m_DSRules.Tables("Rule").Columns.Add("SearchString", Type.GetType("System.String"))
        m_DSRules.Tables("Rule").Columns.Add("MacroName", Type.GetType("System.String"))
        keyColumnsRule(0) = m_DSRules.Tables("Rule").Columns("NetworkName")     'Key constraint
        keyColumnsRule(1) = m_DSRules.Tables("Rule").Columns("DeviceID")
        keyColumnsRule(2) = m_DSRules.Tables("Rule").Columns("RuleName")
        ' The key is NetworkName, DeviceID and RuleName, so adding a rule that repeats all three
        ' throws a constraint error.
        m_DSRules.Tables("Rule").PrimaryKey = keyColumnsRule            'Adds key constraint

        m_DSRules.Tables.Add("Macro")           'Creates Macro table
        'Creates columns
        m_DSRules.Tables("Macro").Columns.Add("NetworkName", Type.GetType("System.String"))
        m_DSRules.Tables("Macro").Columns.Add("DeviceID", Type.GetType("System.String"))
        m_DSRules.Tables("Macro").Columns.Add("MacroName", Type.GetType("System.String"))
        keyColumnsMacro(0) = m_DSRules.Tables("Macro").Columns("NetworkName")   'Key constraint
        keyColumnsMacro(1) = m_DSRules.Tables("Macro").Columns("DeviceID")
        keyColumnsMacro(2) = m_DSRules.Tables("Macro").Columns("MacroName")
        ' Macro names are unique per network and device.
        m_DSRules.Tables("Macro").PrimaryKey = keyColumnsMacro          'Adds key constraint

        m_DSRules.Tables.Add("Action")           'Creates Actions table
        'Creates columns
        m_DSRules.Tables("Action").Columns.Add("NetworkName", Type.GetType("System.String"))
        m_DSRules.Tables("Action").Columns.Add("DeviceID", Type.GetType("System.String"))
        m_DSRules.Tables("Action").Columns.Add("MacroName", Type.GetType("System.String"))
        m_DSRules.Tables("Action").Columns.Add("ActionID", Type.GetType("System.Decimal"))
        ' ActionSeq is not part of the key, so two actions of one macro may share a sequence
        ' value; only ActionID must differ.
        m_DSRules.Tables("Action").Columns.Add("ActionSeq", Type.GetType("System.Decimal"))
        m_DSRules.Tables("Action").Columns.Add("Delay", Type.GetType("System.Decimal"))
        m_DSRules.Tables("Action").Columns.Add("Command", Type.GetType("System.String"))
        keyColumnsAction(0) = m_DSRules.Tables("Action").Columns("NetworkName")
        keyColumnsAction(1) = m_DSRules.Tables("Action").Columns("DeviceID")
        keyColumnsAction(2) = m_DSRules.Tables("Action").Columns("MacroName")
        keyColumnsAction(3) = m_DSRules.Tables("Action").Columns("ActionID")
        m_DSRules.Tables("Action").PrimaryKey = keyColumnsAction

    End Sub

    ''' <summary>
    ''' Runs one change on the Rule table, chosen by v_Option; an unrecognised option does nothing.
    ''' Every filter doubles single quotes so that names can sit inside the quoted filter literals;
    ''' for example, O'Neil becomes 'O''Neil'.
    ''' </summary>
    Private Sub msNonQueryRule(ByVal v_Option As String, ByVal v_NetworkName As String, ByVal v_CFLinkID As String, Optional v_RuleName As String = "", Optional v_SearchString As String = "", Optional v_MacroName As String = "")
        'This works against the Rules dataset for processing rule interactions
        'Procedures allowed: ADD, UPDATE, UPDATE-MACRONAME, DELETE, CLEAR-DEVICE

        Select Case v_Option
            Case "ADD"
                m_DSRules.Tables("Rule").Rows.Add(v_NetworkName, v_CFLinkID, v_RuleName, v_SearchString, v_MacroName)
            Case "UPDATE"
                ' The row is found by m_OldRuleName rather than v_RuleName, so the caller must set
                ' the old name first. When no row matches, nothing changes.
                Dim RuleNameFilter As String = "NetworkName = '" & Replace(v_NetworkName, "'", "''") & "' AND DeviceID = '" & Replace(v_CFLinkID, "'", "''") & "' AND RuleName = '" & Replace(m_OldRuleName, "'", "''") & "'"
                Dim uRules As DataRow() = m_DSRules.Tables("Rule").Select(RuleNameFilter)
                If uRules.Length > 0 Then
                    ' These names differ in case from the declared columns; DataRow column lookup
                    ' falls back to a case-insensitive match. Renaming onto an existing key raises
                    ' a constraint error.
                    uRules(0)("RULENAME") = v_RuleName
                    uRules(0)("SEARCHSTRING") = v_SearchString
                    uRules(0)("MACRONAME") = v_MacroName
                End If
            Case "UPDATE-MACRONAME"
                ' Points every rule of this device that used the old macro name at the new name;
                ' it pairs with a macro rename.
                Dim RuleNameFilter As String = "NetworkName = '" & Replace(v_NetworkName, "'", "''") & "' AND DeviceID = '" & Replace(v_CFLinkID, "'", "''") & "' AND MacroName = '" & Replace(m_OldMacroName, "'", "''") & "'"
                Dim uRules As DataRow() = m_DSRules.Tables("Rule").Select(RuleNameFilter)
                For Each ruleRow As DataRow In uRules
                    ruleRow("MACRONAME") = v_MacroName
                Next
            Case "DELETE"
                ' The key values must follow the primary-key order: NetworkName, DeviceID,
                ' RuleName. A missing row is ignored.
                Dim rowkey(2) As Object             'Find key to delete using properties from class
                rowkey(0) = v_NetworkName
                rowkey(1) = v_CFLinkID
                rowkey(2) = v_RuleName
                Dim drow As DataRow                 'Declare datarow to hold row to delete
                drow = m_DSRules.Tables("Rule").Rows.Find(rowkey)       'Find row based on key
                If Not IsNothing(drow) Then m_DSRules.Tables("Rule").Rows.Remove(drow)      'delete row
            Case "CLEAR-DEVICE"
                Dim RuleNameFilter As String = "NetworkName = '" & Replace(v_NetworkName, "'", "''") & "' AND DeviceID = '" & Replace(v_CFLinkID, "'", "''") & "'"
                ' Select returns an array, so removing rows while looping over it does not disturb
                ' the loop.
                Dim uRules As DataRow() = m_DSRules.Tables("Rule").Select(RuleNameFilter)
                For Each ruleRow As DataRow In uRules
                    m_DSRules.Tables("Rule").Rows.Remove(ruleRow)
                Next
        End Select

    End Sub

    ''' <summary>
    ''' Runs one change on the Macro table, or opens a test dialog for a macro, chosen by v_Option.
    ''' Apart from TEST, which reads the Action table, this routine changes only the Macro table.
    ''' </summary>
    Private Sub msNonQueryMacro(ByVal v_Option As String, ByVal v_NetworkName As String, ByVal v_CFLinkID As String, Optional v_MacroName As String = "")
        'This works against the Macro dataset for processing macro interactions
        'Procedures allowed: ADD, UPDATE, DELETE, CLEAR-DEVICE, TEST

        Select Case v_Option
            Case "ADD"
                m_DSRules.Tables("Macro").Rows.Add(v_NetworkName, v_CFLinkID, v_MacroName)
            Case "UPDATE"
                Dim rowkey(2) As Object             'Find key to update using properties from class
                rowkey(0) = v_NetworkName
                rowkey(1) = v_CFLinkID
                ' UPDATE looks up the row by m_OldMacroName, so that field must hold the name
                ' before the rename.
                rowkey(2) = m_OldMacroName
                Dim drow As DataRow                 'Declare datarow to hold row to update
                drow = m_DSRules.Tables("Macro").Rows.Find(rowkey)       'Find row based on key
                If Not IsNothing(drow) Then
                    drow("MACRONAME") = v_MacroName
                End If
            Case "DELETE"
                Dim rowkey(2) As Object             'Find key to delete using properties from class
                rowkey(0) = v_NetworkName
                rowkey(1) = v_CFLinkID
                rowkey(2) = v_MacroName
                Dim drow As DataRow                 'Declare datarow to hold row to delete
                drow = m_DSRules.Tables("Macro").Rows.Find(rowkey)       'Find row based on key
                If Not IsNothing(drow) Then m_DSRules.Tables("Macro").Rows.Remove(drow)      'delete row
            Case "CLEAR-DEVICE"
                ' Removes every macro row for the device; Select gives a snapshot array, so the
                ' removals are safe to make inside the loop.
                Dim MacroFilter As String = "NetworkName = '" & Replace(v_NetworkName, "'", "''") & "' AND DeviceID = '" & Replace(v_CFLinkID, "'", "''") & "'"
                Dim uMacros As DataRow() = m_DSRules.Tables("Macro").Select(MacroFilter)
                For Each macroRow As DataRow In uMacros
                    m_DSRules.Tables("Macro").Rows.Remove(macroRow)
                Next
            Case "TEST"
                ' Gathers the macro's actions from the Action table and loads each one's delay and
                ' command into the test dialog's grid, with the first column left blank.
                Dim ActionFilter As String = "NetworkName = '" & Replace(v_NetworkName, "'", "''") & "' AND DeviceID = '" & Replace(v_CFLinkID, "'", "''") & "' AND MacroName = '" & Replace(v_MacroName, "'", "''") & "'"
                Dim uActions As DataRow() = m_DSRules.Tables("Action").Select(ActionFilter)
                Dim frmMT As New frmMacroTest
                For Each actionRow As DataRow In uActions
                    frmMT.dgvActions.Rows.Add("", actionRow("Delay"), actionRow("Command"))
                Next
                frmMT.CurrentNetwork = CurrentNetwork
                ' The handler is attached only while the modal dialog is open, so commands the
                ' dialog raises pass through this form's OutgoingCFLink. It is removed after the
                ' dialog closes, before the dialog is disposed.
                AddHandler frmMT.OutgoingCFLink, AddressOf OutgoingCFLink
                ' The dialog's existing title gets the macro name appended to it.
                frmMT.Text &= v_MacroName
                frmMT.ShowDialog()
                RemoveHandler frmMT.OutgoingCFLink, AddressOf OutgoingCFLink
                frmMT.Dispose()

        End Select
    End Sub

#End Region

End Class
