Imports System.Windows.Forms

''' <summary>
''' Exit: unsaved rules or schedules are asked about (No keeps the window), and the window's place is saved on
''' exit and restored at the next start.
''' </summary>
Public Class ExitTests

    <Fact>
    Public Sub UnsavedWorkIsAskedAboutAndThePlaceComesBack()
        Using program As New TheProgram()
            Dim rules As DataSet = program.Field("m_DSRules")
            Dim schedules As DataSet = program.Field("m_DSSchedules")
            program.OnUi(Sub() rules.Tables("Rule").Rows.Add("10.207.0.2", "02", "Lights"))
            program.Main.BeginInvoke(New Action(AddressOf program.Main.mnuExit.PerformClick))
            TheProgram.Answer(DialogResult.No, "Modification to Rules has not been saved")
            program.OnUi(Sub() rules.AcceptChanges())
            program.OnUi(Sub() schedules.Tables("Macro").Rows.Add("10.207.0.2", "02", 1, "Morning"))
            program.Main.BeginInvoke(New Action(AddressOf program.Main.Close))
            TheProgram.Answer(DialogResult.No, "Modification to Schedule has not been saved")
            Assert.True(program.OnUi(Function() program.Main.Visible))
            program.OnUi(Sub() program.Main.Location = New Drawing.Point(60, 40))
            program.Main.BeginInvoke(New Action(AddressOf program.Main.Close))
            TheProgram.Answer(DialogResult.Yes, "Modification to Schedule has not been saved")
        End Using

        ' Saved to disk at the program's shutdown (SaveMySettingsOnExit); in this test process only the first run does.
        Assert.Equal(New Drawing.Point(60, 40), SystemCommander.My.Settings.StartupFormLocation)
        Using program As New TheProgram()
            Assert.Equal(New Drawing.Point(60, 40), program.OnUi(Function() program.Main.Location))
        End Using
    End Sub

End Class
