' The window's work on the readings of a run: Save, Save As, Open, Clear, Cut and auto scroll.
Public Class FileTests

    ''' <summary>A run of Count readings from the stand-in meter on COM(Port).</summary>
    Private Shared Sub Run(ByVal Port As Integer, ByVal Count As Short)
        ' The meter cycles through these three replies, so reading n carries viscosity n for the
        ' first three readings.
        Using Meter As New StandInMeter(Port, MeasureTests.Fvm80a("1.0", "21.0"), MeasureTests.Fvm80a("2.0", "22.0"), MeasureTests.Fvm80a("3.0", "23.0"))
            ' Settings are applied through the saved-settings callback before the window shows, so
            ' the run uses this port and count.
            ShowMain(Sub(Saved)
                         Saved.RsPort1 = Port
                         Saved.MYSOKUKAISU = Count
                     End Sub)
            MeasureToEnd()
        End Using
    End Sub

    Private Shared Function Viscosities(ByVal Lines As IEnumerable(Of String)) As String()
        ' Returns the fifth comma-separated field with its quotes trimmed. In the six-field rows
        ' that hozon and hozon2 write, this is the viscosity, FVMdat column 5.
        Return Lines.Select(Function(L) L.Split(","c)(4).Trim(""""c)).ToArray()
    End Function

    <Theory>
    <InlineData("ja-JP")>
    <InlineData("en-US")>
    Public Sub SaveWritesTheDatedFile(ByVal Culture As String)
        ' The file name is relative, so it resolves against the current directory.
        Dim Dated = "FVM" & Date.Now.ToString("yyyyMMdd") & ".csv"
        File.Delete(Dated)
        OnUiThread(Sub()
                       ' Both cultures must give the same name and contents, because the name's
                       ' date format is fixed to yyyyMMdd.
                       Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo(Culture)
                       Run(31, 2)
                       Answer(DialogResult.Yes)
                       Main.mnuFileSave2.PerformClick()
                   End Sub)
        Dim Lines = File.ReadAllLines(Dated)
        ' The header follows the first WriteLine of hozon: strings in quotes and the interval
        ' bare.
        Assert.Equal(""" "",""" & Dated & """,2", Lines(0))
        ' Skip(1) drops the header, leaving one row per reading of the two-reading run.
        Assert.Equal(New String() {"1", "2"}, Viscosities(Lines.Skip(1)))
    End Sub

    <Fact>
    Public Sub SaveAsWritesTheFileChosenInItsDialog()
        ' The path is absolute so the file dialog's choice can point at it exactly.
        Dim Chosen = Path.Combine(Environment.CurrentDirectory, "chosen.csv")
        File.Delete(Chosen)
        OnUiThread(Sub()
                       Run(32, 2)
                       ' The handlers follow the order of the dialogs: the file is chosen first,
                       ' then a Yes answer is given.
                       OnDialogs(Sub(D) ChooseFile(D, Chosen), Sub(D) D.DialogResult = DialogResult.Yes)
                       Main.mnuFileSave1.PerformClick()
                   End Sub)
        Assert.Equal(New String() {"1", "2"}, Viscosities(File.ReadAllLines(Chosen).Skip(1)))
    End Sub

    <Fact>
    Public Sub OpenReadsASavedFileBackIntoTheGrid()
        Dim Saved = Path.Combine(Environment.CurrentDirectory, "FVM" & Date.Now.ToString("yyyyMMdd") & ".csv")
        OnUiThread(Sub()
                       ShowMain()
                       For Row = 1 To 3
                           For Col = 1 To 6
                               ' Each cell holds "row.col", so a value read back shows where it
                               ' came from. For example, "2.5" is row 2's viscosity.
                               ModFvmE8.FVMdat(Row, Col) = $"{Row}.{Col}"
                           Next
                       Next
                       ' Saving writes rows 1 to num01, so this count limits the file to the three
                       ' filled rows.
                       ModFvmE8.num01 = 3
                       Answer(DialogResult.Yes)
                       Main.mnuFileSave2.PerformClick()
                       ' Emptying the readings means any values found after Open can only have
                       ' come from the file.
                       ModFvmE8.DatClear()
                       ' A cancelled Open must leave the grid and FVMdat empty.
                       Answer(DialogResult.Cancel)
                       Main.mnuFileOpen.PerformClick()
                       Assert.Equal(0, Main.DataGridView1.RowCount)
                       Assert.Equal("", ModFvmE8.FVMdat(1, 5))
                       OnDialogs(Sub(D) ChooseFile(D, Saved))
                       Main.mnuFileOpen.PerformClick()
                       Assert.Equal(3, CInt(ModFvmE8.num01))
                       Assert.Equal(3, Main.DataGridView1.RowCount)
                       ' Grid rows and cells start at 0, so Rows(1).Cells(4) is reading 2, column
                       ' 5.
                       Assert.Equal("2.5", Main.DataGridView1.Rows(1).Cells(4).Value)
                       Assert.Equal("3.6", ModFvmE8.FVMdat(3, 6))
                   End Sub)
    End Sub

    <Fact>
    Public Sub ClearEmptiesTheGridAndKeepsTheReadings()
        OnUiThread(Sub()
                       Run(33, 2)
                       Answer(DialogResult.Yes)
                       Main.ClearB.PerformClick()
                       ' The grid and labels are emptied, while FVMdat keeps reading 2's
                       ' viscosity.
                       Assert.Equal(0, Main.DataGridView1.RowCount)
                       Assert.Equal("", Main.LabNum.Text)
                       Assert.Equal("2", ModFvmE8.FVMdat(2, 5))
                   End Sub)
    End Sub

    <Fact>
    Public Sub CutRemovesTheSelectedRows()
        OnUiThread(Sub()
                       Run(34, 3)
                       Main.DataGridView1.ClearSelection()
                       ' The rows are selected in reverse order, and both must still be removed.
                       Main.DataGridView1.Rows(1).Selected = True
                       Main.DataGridView1.Rows(0).Selected = True
                       Answer(DialogResult.Yes)
                       Main.mnuCut2.PerformClick()
                       Assert.Equal(1, Main.DataGridView1.RowCount)
                       ' Only reading 3 remains, now at grid row 0.
                       Assert.Equal("3", Main.DataGridView1.Rows(0).Cells(4).Value)
                   End Sub)
    End Sub

    <Fact>
    Public Sub AutoScrollKeepsTheNewestRowInView()
        OnUiThread(Sub()
                       Using Meter As New StandInMeter(35, MeasureTests.Fvm80a("1.0", "21.0"))
                           ShowMain(Sub(Saved)
                                        Saved.RsPort1 = 35
                                        Saved.MYSOKUKAISU = 5
                                        Saved.AutoScroll1 = 0
                                    End Sub)
                           Assert.True(Main.CheckBox1.Checked)
                           ' At this height only some of the five rows fit, so the grid has to
                           ' scroll.
                           Main.DataGridView1.Height = 80
                           MeasureToEnd()
                           ' Index 4 is the fifth and last row, brought into view as it is added.
                           Assert.Equal(4, Main.DataGridView1.FirstDisplayedScrollingRowIndex)
                       End Using
                   End Sub)
    End Sub

End Class
