' Measuring from the window against the stand-in meter: Port set, Start in each method, Stop.
Public Class MeasureTests

    ''' <summary>An FVM80A reply: viscosity in characters 1-6, temperature in 16-20.</summary>
    Friend Shared Function Fvm80a(ByVal Visco As String, ByVal Temp As String) As String
        ' Pads the viscosity to six characters and the temperature to five around a fixed
        ' nine-character middle, so Fvm80a("100.0", "25.0") gives " 100.0 mPa s    25.0 C", 22
        ' characters, with the temperature in columns 16 to 20.
        Return Visco.PadLeft(6) & " mPa s   " & Temp.PadLeft(5) & " C"
    End Function

    ''' <summary>
    ''' Reads the first six cells of a grid row as text; across these tests, index 0 holds the
    ''' reading's number, 2 the temperature, 3 "degC", 4 the viscosity and 5 its unit.
    ''' </summary>
    Private Shared Function Row(ByVal Index As Integer) As String()
        Return Main.DataGridView1.Rows(Index).Cells.Cast(Of DataGridViewCell).Take(6).Select(Function(C) CStr(C.Value)).ToArray()
    End Function

    <Fact>
    Public Sub PortSetOpensTheMetersPort()
        OnUiThread(Sub()
                       ' Each test uses its own port number, so the replies, log and COM files in
                       ' the current folder never mix between tests.
                       Using Meter As New StandInMeter(11, Fvm80a("100.0", "25.0"))
                           ShowMain(Sub(Saved) Saved.RsPort1 = 11)
                           Main.PortSetB.PerformClick()
                           Assert.True(Main.SerialPort1.IsOpen)
                           Assert.Equal("COM11 is open.", Main.StatusBar1_Panel1.Text)
                           Assert.True(Main.StartB.Enabled)
                       End Using
                   End Sub)
    End Sub

    <Fact>
    Public Sub PortSetWithNoMeterShowsTheErrorAndStops()
        OnUiThread(Sub()
                       ' Port 19 has no StandInMeter behind it, so opening it fails; the single
                       ' expected dialog is the error box, answered OK, after which Start stays
                       ' off and Port set stays on.
                       ShowMain(Sub(Saved) Saved.RsPort1 = 19)
                       ' Armed before the click, because the click returns only once the modal box
                       ' has closed, and the helper's timer ticks inside that box's message loop.
                       Answer(DialogResult.OK)
                       Main.PortSetB.PerformClick()
                       Assert.Single(Answered)
                       Assert.False(Main.SerialPort1.IsOpen)
                       Assert.Equal("Stop  measurement", Main.StatusBar1_Panel1.Text)
                       Assert.False(Main.StartB.Enabled)
                       Assert.True(Main.PortSetB.Enabled)
                   End Sub)
    End Sub

    <Fact>
    Public Sub SecondTimeRunStopsByItselfAtTheCount()
        OnUiThread(Sub()
                       ' With MYSOKUKAISU at 3 the run ends on its own after three readings, one
                       ' "*" query each, and closes the port; row 0 takes the first reply's 25.3
                       ' and 123.4, and row 2 the third reply's values.
                       Using Meter As New StandInMeter(12, Fvm80a("123.4", "25.3"), Fvm80a("130.0", "25.5"), Fvm80a("140.6", "25.7"))
                           ShowMain(Sub(Saved)
                                        Saved.RsPort1 = 12
                                        Saved.MYSOKUKAISU = 3
                                    End Sub)
                           MeasureToEnd()
                           Assert.Equal(New String() {"*", "*", "*"}, Meter.Log)
                           Assert.Equal(3, Main.DataGridView1.RowCount)
                           Assert.Equal(New String() {"1", ModFvmE8.FVMdat(1, 2), "25.3", "degC", "123.4", "mPa･s"}, Row(0))
                           Assert.Equal(New String() {"3", ModFvmE8.FVMdat(3, 2), "25.7", "degC", "140.6", "mPa･s"}, Row(2))
                           Assert.Equal("3", Main.LabNum.Text)
                           Assert.Equal("Stop  measurement", Main.StatusBar1_Panel1.Text)
                           Assert.False(Main.SerialPort1.IsOpen)
                       End Using
                   End Sub)
    End Sub

    <Fact>
    Public Sub MinuteTimeRunPollsEveryMinute()
        OnUiThread(Sub()
                       Using Meter As New StandInMeter(13, Fvm80a("123.4", "25.3"))
                           ShowMain(Sub(Saved)
                                        ' FLSOKUJO 3 shows "Minute time"; with ComInterval and
                                        ' MYINTERVAL at 1, Port set sets Timer1 to 60000 - 1400 =
                                        ' 58600 ms.
                                        Saved.RsPort1 = 13
                                        Saved.FLSOKUJO = 3
                                        Saved.ComInterval = 1
                                        Saved.MYINTERVAL = 1
                                    End Sub)
                           Assert.Equal("Minute time", Main.Labhouhou.Text)
                           Main.PortSetB.PerformClick()
                           Assert.Equal(60000 - 1400, Main.Timer1.Interval)
                           ' Start takes one reading at once and leaves Timer1 running for the
                           ' next, so the test checks that first row without waiting a minute.
                           Main.StartB.PerformClick()
                           Assert.True(Main.Timer1.Enabled)
                           Assert.Equal("123.4", Main.LabVisco.Text)
                           Assert.Equal(1, Main.DataGridView1.RowCount)
                       End Using
                   End Sub)
    End Sub

    <Fact>
    Public Sub StopEndsTheRunAndWritesTheAutosaveFile()
        ' Deleted first so that the file read after the run can only be this run's; it is read
        ' outside OnUiThread, once every form has been disposed.
        Dim Autosave = Path.Combine(Application.UserAppDataPath, "FVMSDATA.csv")
        File.Delete(Autosave)
        OnUiThread(Sub()
                       Using Meter As New StandInMeter(14, Fvm80a("123.4", "25.3"), Fvm80a("130.0", "25.5"))
                           ShowMain(Sub(Saved) Saved.RsPort1 = 14)
                           Main.PortSetB.PerformClick()
                           Main.StartB.PerformClick()
                           PumpUntil(Function() Main.DataGridView1.RowCount = 2)
                           Main.StopB.PerformClick()
                           Assert.False(Main.Timer1.Enabled)
                           Assert.False(Main.SerialPort1.IsOpen)
                           Assert.True(Main.PortSetB.Enabled)
                       End Using
                   End Sub)
        Dim Lines = File.ReadAllLines(Autosave)
        ' Three lines for two readings put the second reading at Lines(2); its reply "130.0" is
        ' expected written as "130".
        Assert.Equal(3, Lines.Length)
        Assert.StartsWith("""2"",", Lines(2))
        Assert.EndsWith(",""25.5"",""degC"",""130"",""mPa･s""", Lines(2))
    End Sub

    <Fact>
    Public Sub StopWhileWaitingForAnUnpluggedMeterEndsTheRun()
        OnUiThread(Sub()
                       Using Meter As New StandInMeter(10, Fvm80a("123.4", "25.3"))
                           ShowMain(Sub(Saved) Saved.RsPort1 = 10)
                           Main.PortSetB.PerformClick()
                           Main.StartB.PerformClick()
                           ' Unplug removes itself on the first Timer4 tick, so it acts once: it
                           ' kills the meter process and presses Stop while the window still waits
                           ' for a reply; it is declared before it is assigned so the lambda can
                           ' name itself in RemoveHandler.
                           Dim Unplug As EventHandler = Nothing
                           Unplug = Sub()
                                        RemoveHandler Main.Timer4.Tick, Unplug
                                        Meter.Dispose()
                                        Main.StopB.PerformClick()
                                    End Sub
                           AddHandler Main.Timer4.Tick, Unplug
                           Answer(DialogResult.OK)
                           PumpUntil(Function() Answered.Count = 1 AndAlso Not Main.Timer1.Enabled)
                           Assert.Equal("Stop  measurement", Main.StatusBar1_Panel1.Text)
                           Assert.True(Main.PortSetB.Enabled)
                       End Using
                   End Sub)
    End Sub

    <Fact>
    Public Sub MovingAverageAveragesAndLeavesErrorsOut()
        OnUiThread(Sub()
                       ' The replies are in the "V1" form used with ContType 1, and the fourth is
                       ' an error, so five queries go out for four stored readings.
                       Using Meter As New StandInMeter(15, "V1  10.0 20.0", "V1  20.0 22.0", "V1  30.0 24.0", "V1 ERR03", "V1 45.55 26.5")
                           ShowMain(Sub(Saved)
                                        Saved.RsPort1 = 15
                                        Saved.ContType = 1
                                        Saved.FLSOKUJO = 1
                                        Saved.MYSOKUKAISU = 4
                                    End Sub)
                           MeasureToEnd()
                           Assert.Equal(5, Meter.Log.Length)
                           ' From the third row on, the expected values are the mean of the last
                           ' two good readings with ERR03 skipped: (20.0 + 30.0) / 2 = 25 and
                           ' (30.0 + 45.55) / 2 = 37.775, expected as 37.8; the first two rows are
                           ' the raw readings.
                           Assert.Equal(New String() {"10", "20", "25", "37.8"}, Enumerable.Range(1, 4).Select(Function(I) ModFvmE8.FVMdat(I, 5)).ToArray())
                           ' The temperatures follow the same pattern: (22.0 + 24.0) / 2 = 23 and
                           ' (24.0 + 26.5) / 2 = 25.25, expected as 25.2.
                           Assert.Equal(New String() {"20", "22", "23", "25.2"}, Enumerable.Range(1, 4).Select(Function(I) ModFvmE8.FVMdat(I, 3)).ToArray())
                           Assert.Equal(4, Main.DataGridView1.RowCount)
                       End Using
                   End Sub)
    End Sub

    <Fact>
    Public Sub ContinuationWritesEachFullBatchToItsOwnFile()
        Dim Folder = Environment.CurrentDirectory
        ' Old run_*.csv files are removed so that the wait below cannot be met by a file left from
        ' an earlier run.
        For Each Old In Directory.GetFiles(Folder, "run_*.csv") : File.Delete(Old) : Next
        OnUiThread(Sub()
                       Using Meter As New StandInMeter(16, Fvm80a("1.0", "21.0"), Fvm80a("2.0", "22.0"), Fvm80a("3.0", "23.0"))
                           ShowMain(Sub(Saved)
                                        Saved.RsPort1 = 16
                                        Saved.FLSOKUJO = 2
                                        Saved.MYSOKUKAISU = 2
                                        Saved.RenPathCurent = Folder
                                    End Sub)
                           ' Rensavefile is set after ShowMain, once the window has loaded; with
                           ' it set to "run", the batches of MYSOKUKAISU = 2 readings are expected
                           ' in run_1.csv and run_2.csv in RenPathCurent.
                           ModFvmE8.Rensavefile = "run"
                           Main.PortSetB.PerformClick()
                           Main.StartB.PerformClick()
                           PumpUntil(Function() File.Exists(Path.Combine(Folder, "run_2.csv")))
                           Assert.Equal("No_2", Main.Labinfo.Text)
                           Main.StopB.PerformClick()
                       End Using
                   End Sub)
        Dim First = File.ReadAllLines(Path.Combine(Folder, "run_1.csv"))
        ' The first line holds a blank field, the file name and the count 2; the readings follow,
        ' with the viscosity as the fifth comma-separated field.
        Assert.Equal(""" "",""run"",2", First(0))
        Assert.Equal(New String() {"1", "2"}, First.Skip(1).Select(Function(L) L.Split(","c)(4).Trim(""""c)).ToArray())
        Dim Second = File.ReadAllLines(Path.Combine(Folder, "run_2.csv"))
        ' The fourth reading is 1 again, so the meter's three replies come round from the first;
        ' "1.0" is expected written as "1".
        Assert.Equal(New String() {"3", "1"}, Second.Skip(1).Select(Function(L) L.Split(","c)(4).Trim(""""c)).ToArray())
    End Sub

    <Fact>
    Public Sub SecondStartAsksAndStartsAfresh()
        OnUiThread(Sub()
                       Using Meter As New StandInMeter(17, Fvm80a("1.0", "21.0"), Fvm80a("2.0", "22.0"), Fvm80a("3.0", "23.0"))
                           ShowMain(Sub(Saved)
                                        Saved.RsPort1 = 17
                                        Saved.MYSOKUKAISU = 2
                                    End Sub)
                           MeasureToEnd()
                           ' Armed between the two runs: the second Start asks in a "Cautions
                           ' message" box, and Yes clears the grid, so only the second run's two
                           ' rows remain, readings 3 and then 1 as the replies come round.
                           Answer(DialogResult.Yes)
                           MeasureToEnd()
                           Assert.Equal(New String() {"Cautions message"}, Answered.ToArray())
                           Assert.Equal(2, Main.DataGridView1.RowCount)
                           Assert.Equal("3", Row(0)(4))
                           Assert.Equal("1", Row(1)(4))
                       End Using
                   End Sub)
    End Sub

    <Fact>
    Public Sub SilentMeterEndsInAnErrorWithoutHanging()
        OnUiThread(Sub()
                       ' No replies are given, so every query goes unanswered; Start returns after
                       ' the meter has received two queries, with one "Error" box and no rows.
                       Using Meter As New StandInMeter(18)
                           ShowMain(Sub(Saved) Saved.RsPort1 = 18)
                           Answer(DialogResult.OK)
                           Main.PortSetB.PerformClick()
                           Main.StartB.PerformClick()
                           Assert.Equal(New String() {"Error"}, Answered.ToArray())
                           Assert.Equal(2, Meter.Log.Length)
                           Assert.Equal(0, Main.DataGridView1.RowCount)
                           Assert.Equal("Stop  measurement", Main.StatusBar1_Panel1.Text)
                       End Using
                   End Sub)
    End Sub

    <Theory>
    <InlineData(2, 3, "3", "01123.4 25.30", " 25.3")>
    <InlineData(6, 12, "*12Md", "*12123.4, 25.3", " 25.3")>
    Public Sub ChannelTypesAskTheirChannel(ByVal ContType As Byte, ByVal Channel As Byte, ByVal Query As String, ByVal Reply As String, ByVal Temp As String)
        OnUiThread(Sub()
                       Using Meter As New StandInMeter(20 + ContType, Reply)
                           ShowMain(Sub(Saved)
                                        Saved.RsPort1 = 20 + ContType
                                        Saved.ContType = ContType
                                        Saved.RSch = Channel
                                        Saved.MYSOKUKAISU = 2
                                    End Sub)
                           MeasureToEnd()
                           ' Both queries of the two-reading run are answered by the one reply,
                           ' and both types give viscosity 123.4 with "mPa･s" and "degC".
                           Assert.Equal(New String() {Query, Query}, Meter.Log)
                           Assert.Equal(New String() {"123.4", "mPa･s", "degC"}, {Row(0)(4), Row(0)(5), Row(0)(3)})
                           ' Compared trimmed, so only the digits of the temperature must match.
                           Assert.Equal(Temp.Trim(), Row(0)(2).Trim())
                       End Using
                   End Sub)
    End Sub

End Class
