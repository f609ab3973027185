' Polls a measuring instrument over a serial port on each Timer1 tick, stores each reading as a
' numbered row in FVMdat, and shows it in labels, the grid, the progress bar and the status bar.
' Each poll sends RsChra, waits on a one-shot Timer4 that clears the shared TmFlg flag, and then
' reads a reply up to a carriage return. FLSOKUJO chooses the mode. Modes 0 and 3 store readings
' as given, mode 2 saves each full batch to a numbered CSV through hozon2 and starts another, and
' modes 1 and 4 store a moving average kept in HistoryValues. num01 counts stored rows,
' MYSOKUKAISU is the batch size, and SokuEndSw ends the run.
Option Strict Off
Option Explicit On
Partial Public Class FrmFVM80AMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Timer1 is stopped on entry so it cannot fire again while DoEvents runs the wait loops below.
    ''' Every exit then either restarts the timer or calls SokuEndSw.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim TemFin As Decimal
        Timer1.Stop()

        ' When MegStop is False the run is ended before anything is sent, and the timer is left
        ' stopped.
        If MegStop = False Then
            SokuEndSw()
            Exit Sub
        End If

        ' The reading buffers are cleared so a skipped poll cannot reuse the previous reading.
        ' BuffTime takes the current time before the command is sent, so each row is stamped with
        ' when its poll began.
        DatVis = ""
        DatTemp = ""
        BuffTime = ""
        ComBuffer = ""
        BuffTime = Now

        ' Continuous mode sets RestarNum to 1 after saving a batch, so the grid is emptied at the
        ' first poll of the next batch rather than right after the save.
        If RestarNum = 1 Then
            DataGridView1.Rows.Clear()
            RestarNum = 0
        End If

        If SerialPort1.IsOpen = False Then
            ComPortSet()
        End If

        ' A failed write skips this poll, and restarting the timer makes the next tick try again.
        Try
            SerialPort1.Write(RsChra)

        Catch ex As Exception
            Timer1.Start()
            Exit Sub
        End Try

        ' The wait ends when Timer4's tick clears TmFlg. DoEvents keeps the form responsive, so
        ' other handlers such as button clicks can run during the wait.
        Timer4.Enabled = True
        TmFlg = 1
        Do
            'プロセスが残っている場合は、処理を譲る
            Application.DoEvents()
        Loop Until TmFlg = 0

        Try
            ' Waits for a carriage return, which is not included in ComBuffer. On failure the
            ' command is sent once more with the same wait, and a failed resend or a second failure
            ' skips this poll.
            ComBuffer = SerialPort1.ReadTo(vbCr)
        Catch ex As Exception
            If SerialPort1.IsOpen = False Then
                ComPortSet()
            End If

            ComBuffer = ""
            Try
                SerialPort1.Write(RsChra)
            Catch ex2 As Exception
                Timer1.Start()
                Exit Sub
            End Try


            Timer4.Enabled = True
            TmFlg = 1
            Do
                'プロセスが残っている場合は、処理を譲る
                Application.DoEvents()
            Loop Until TmFlg = 0

            Try
                ComBuffer = SerialPort1.ReadTo(vbCr)
            Catch ex2 As Exception
                Timer1.Start()
                Exit Sub
            End Try

        End Try
       

        ' The status colors and text are reset only once a reply has been read, so a skipped poll
        ' leaves the previous status showing.
        StatusBar1_Panel1.BackColor = Color.White
        StatusBar1_Panel2.BackColor = Color.White
        StatusBar1_Panel1.ForeColor = Color.Black
        StatusBar1_Panel2.ForeColor = Color.Black
        StatusBar1_Panel1.Text = ""
        StatusBar1_Panel2.Text = ""

        ' A FLSOKUJO value outside 0 to 4 records nothing and only reschedules the poll at the
        ' end.
        Select Case FLSOKUJO

            Case 0, 3
                BUNRI()
                If MegStop = False Then
                    SokuEndSw()
                    Exit Sub
                End If

                ' num01 is 1-based. The first reading goes in FVMdat row 1, and column 1 holds the
                ' same number as text.
                num01 = num01 + 1
                FVMdat(num01, 1) = CStr(num01)
                FVMdat(num01, 2) = BuffTime
                FVMdat(num01, 3) = DatTemp
                FVMdat(num01, 4) = TempUNIT
                FVMdat(num01, 5) = DatVis
                FVMdat(num01, 6) = ViscoUNIT

                LabVisco.Text = DatVis
                LabTemp.Text = DatTemp
                LabNum.Text = CStr(num01)
                Label1(0).Text = ViscoUNIT
                LabTime.Text = BuffTime
                Label8.Text = TempUNIT

                AddGridRow()

                ProgressBar1.Value = num01
                ' With ContType 3 the temperature and its unit are left out of the status line.
                If ContType = 3 Then
                    StatusBar1_Panel2.Text = "data No. " & FVMdat(num01, 1) & "  " & FVMdat(num01, 2) & "  " & FVMdat(num01, 5) & "  " & FVMdat(num01, 6)

                Else
                    StatusBar1_Panel2.Text = "data No. " & FVMdat(num01, 1) & "  " & FVMdat(num01, 2) & "  " & FVMdat(num01, 3) & "  " & FVMdat(num01, 4) & "  " & FVMdat(num01, 5) & "  " & FVMdat(num01, 6)

                End If

                ' The batch is complete once num01 reaches MYSOKUKAISU. Exiting here skips the
                ' restart at the end, so polling stops.
                If num01 >= MYSOKUKAISU Then
                    SokuEndSw()
                    SokuEndSw()

                    Exit Sub
                End If

            Case 2  'Rensoku (continue)

                BUNRI()
                If MegStop = False Then
                    SokuEndSw()
                    Exit Sub
                End If

                num01 = num01 + 1
                FVMdat(num01, 1) = CStr(num01)
                FVMdat(num01, 2) = BuffTime
                FVMdat(num01, 3) = DatTemp
                FVMdat(num01, 4) = TempUNIT
                FVMdat(num01, 5) = DatVis
                FVMdat(num01, 6) = ViscoUNIT

                Labinfo.Text = "No_" & RenzokuKaisu
                LabVisco.Text = DatVis
                LabTemp.Text = DatTemp
                LabNum.Text = CStr(num01)
                Label1(0).Text = ViscoUNIT
                LabTime.Text = BuffTime
                Label8.Text = TempUNIT

                AddGridRow()
                ProgressBar1.Value = num01
                If ContType = 3 Then
                    StatusBar1_Panel2.Text = "data No. " & FVMdat(num01, 1) & "  " & FVMdat(num01, 2) & "  " & FVMdat(num01, 5) & "  " & FVMdat(num01, 6)

                Else
                    StatusBar1_Panel2.Text = "data No. " & FVMdat(num01, 1) & "  " & FVMdat(num01, 2) & "  " & FVMdat(num01, 3) & "  " & FVMdat(num01, 4) & "  " & FVMdat(num01, 5) & "  " & FVMdat(num01, 6)

                End If


                ' At the end of a batch, hozon2 saves it under the current RenzokuKaisu before
                ' that counter advances, so the file suffix matches the batch just finished. The
                ' run ends once the incremented counter passes 100.
                If num01 >= MYSOKUKAISU Then
                    StatusBar1_Panel1.Text = "Save No." & RenzokuKaisu

                    hozon2()
                    RenzokuKaisu += 1
                    RestarNum = 1
                    If RenzokuKaisu > 100 Then
                        SokuEndSw()

                        Exit Sub
                    End If
                    ' Otherwise DatClear runs, num01 restarts at 0 and Timer1 is re-enabled here.
                    ' Exit Sub then skips the restart at the end of the method.
                    DatClear()
                    num01 = 0

                    If SerialPort1.IsOpen = True Then
                        Timer1.Enabled = True
                    Else
                        SokuEndSw()

                    End If
                    Exit Sub
                End If


            Case 1, 4
                BUNRI()

                If MegStop = False Then
                    SokuEndSw()
                    Exit Sub
                End If

                ' Only these exact codes are screened. A matching reading is shown but not stored,
                ' num01 does not advance, the averaging history is left untouched, and the poll is
                ' rescheduled at the end.
                If DatVis = "ER-01" Or DatVis = "ER-02" Or DatVis = "ER-05" Or DatVis = "ER-06" Or DatVis = "ER-1" Or DatVis = "ER-2" Or DatVis = "ER-3" Or DatVis = "ERR01" Or DatVis = "ERR02" Or DatVis = "ERR05" Or DatVis = "ERR06" Or DatVis = "ERR08" Or DatVis = "ERR09" Or DatVis = "ERR03" Or DatVis = "ERR04" Or DatVis = "E001" Or DatVis = "E002" Or DatVis = "E003" Or DatVis = "E004" Or DatVis = "E005" Or DatVis = "E006" Or DatVis = "E008" Or DatVis = "E009" Then

                    LabVisco.Text = DatVis
                    LabTemp.Text = DatTemp
                    LabNum.Text = CStr(num01)
                    Label1(0).Text = ViscoUNIT
                    LabTime.Text = BuffTime
                    Label8.Text = TempUNIT

                    StatusBar1_Panel2.Text = "data : Visco error"

                Else

                    HEIKINNENDO = 0
                    HEIKINONDO = 0

                    ' HistoryValues is a ring of AveNum slots indexed by HEIKINSOKUKAISU, with
                    ' column 0 for viscosity and column 1 for temperature. The sum covers every
                    ' slot, while the divisor HEIKINSOKUKAISU2 grows by one per stored reading
                    ' until it reaches AveNum. Example: with AveNum 3, readings 6 and 9 in slots 1
                    ' and 2, slot 3 still zero and a divisor of 2, the average is 7.5.
                    HistoryValues(HEIKINSOKUKAISU, 0) = CDbl(DatVis)
                    For RowIndex = 1 To AveNum
                        HEIKINNENDO = HEIKINNENDO + HistoryValues(RowIndex, 0)
                    Next

                    Dim VisFin As Decimal = 0
                    VisFin = CDec(HEIKINNENDO / HEIKINSOKUKAISU2)
                    ' Fewer decimals are kept as the value grows: 3.456 becomes 3.46, 12.345
                    ' becomes 12.3 and 123.6 becomes 124. Math.Round on Decimal rounds halves to
                    ' even, so 2.345 becomes 2.34.
                    If VisFin < 10 Then
                        VisFin = Math.Round(VisFin, 2)
                    ElseIf VisFin < 100 Then
                        VisFin = Math.Round(VisFin, 1)
                    Else
                        VisFin = Math.Round(VisFin, 0)
                    End If


                    Dim TempErr As Decimal = 0
                    ' ContType 3 blanks the temperature so it always takes the error branch below.
                    ' No temperature is averaged, and the row stores the blank text.
                    If ContType = 3 Then
                        DatTemp = ""
                    End If

                    ' On a temperature error the temperature slot at this index is not
                    ' overwritten, so its earlier value still counts in later averages. The
                    ' viscosity slot is replaced as usual.
                    If DatTemp = "ER-03" Or DatTemp = "ER-04" Or DatTemp = "ERR03" Or DatTemp = "ERR04" Or DatTemp = " " Or DatTemp = "" Then
                        TempErr = 1
                        LabTemp.Text = DatTemp
                    Else

                        HistoryValues(HEIKINSOKUKAISU, 1) = CDbl(DatTemp)
                        For RowIndex = 1 To AveNum
                            HEIKINONDO = HEIKINONDO + HistoryValues(RowIndex, 1)
                        Next
                        TemFin = CDec(HEIKINONDO / HEIKINSOKUKAISU2)
                        If TemFin < 10 Then
                            TemFin = Math.Round(TemFin, 2)
                        ElseIf TemFin < 100 Then
                            TemFin = Math.Round(TemFin, 1)
                        Else
                            TemFin = Math.Round(TemFin, 0)
                        End If

                        LabTemp.text = TemFin
                    End If

                    ' The write index wraps from AveNum back to 1, so with AveNum 3 it cycles 1,
                    ' 2, 3, 1. Once the divisor reaches AveNum, the viscosity average covers the
                    ' last AveNum readings.
                    If HEIKINSOKUKAISU >= AveNum Then
                        HEIKINSOKUKAISU = 1
                    Else
                        HEIKINSOKUKAISU = HEIKINSOKUKAISU + 1
                    End If

                    If HEIKINSOKUKAISU2 < AveNum Then
                        HEIKINSOKUKAISU2 = HEIKINSOKUKAISU2 + 1
                    End If


                    num01 = num01 + 1
                    FVMdat(num01, 1) = CStr(num01)
                    FVMdat(num01, 2) = BuffTime
                    ' The row stores the rounded averages, except that an errored temperature is
                    ' stored as its raw text.
                    If 0 = TempErr Then       'temp Err = 0
                        FVMdat(num01, 3) = CStr(TemFin)
                    Else
                        FVMdat(num01, 3) = DatTemp
                    End If
                    FVMdat(num01, 4) = TempUNIT
                    FVMdat(num01, 5) = CStr(VisFin)
                    FVMdat(num01, 6) = ViscoUNIT

                    LabVisco.Text = VisFin
                    LabNum.Text = CStr(num01)
                    Label1(0).Text = ViscoUNIT
                    LabTime.Text = BuffTime
                    Label8.Text = TempUNIT


                    AddGridRow()
                    ProgressBar1.Value = num01

                    If ContType = 3 Then
                        StatusBar1_Panel2.Text = "data No. " & FVMdat(num01, 1) & "  " & FVMdat(num01, 2) & "  " & FVMdat(num01, 5) & "  " & FVMdat(num01, 6)

                    Else
                        StatusBar1_Panel2.Text = "data No. " & FVMdat(num01, 1) & "  " & FVMdat(num01, 2) & "  " & FVMdat(num01, 3) & "  " & FVMdat(num01, 4) & "  " & FVMdat(num01, 5) & "  " & FVMdat(num01, 6)

                    End If


                    ' Modes 1 and 4 end the run after MYSOKUKAISU stored averages. Screened error
                    ' readings do not count toward it.
                    If num01 >= MYSOKUKAISU Then
                        SokuEndSw()
                        Exit Sub

                    End If

                End If
        End Select

        ' The next poll is scheduled only while the port is open; otherwise the run ends.
        If SerialPort1.IsOpen = True Then
            Timer1.Start()
        Else
            SokuEndSw()

        End If


    End Sub

    ''' <summary>
    ''' Writes FVMdat rows 1 to num01 to datafile, replacing any existing file. WriteLine separates
    ''' fields with commas and quotes strings. The first line holds a blank field, the file name and
    ''' MYINTERVAL, so a num01 of 0 writes only that line. ContType 3 omits columns 3 and 4.
    ''' </summary>
    Private Sub hozon()
        FLen = Len(datafile)
        Dim FileNumber As Short = FreeFile()
        FileOpen(FileNumber, datafile, OpenMode.Output)


        WriteLine(FileNumber, " ", datafile, MYINTERVAL)

        If ContType = 3 Then
            For RowIndex = 1 To num01
                WriteLine(FileNumber, FVMdat(RowIndex, 1), FVMdat(RowIndex, 2), FVMdat(RowIndex, 5), FVMdat(RowIndex, 6))
            Next
        Else
            For RowIndex = 1 To num01
                WriteLine(FileNumber, FVMdat(RowIndex, 1), FVMdat(RowIndex, 2), FVMdat(RowIndex, 3), FVMdat(RowIndex, 4), FVMdat(RowIndex, 5), FVMdat(RowIndex, 6))
            Next
        End If

        FileClose(FileNumber)
    End Sub
    ''' <summary>
    ''' Saves a continuous-mode batch in the same layout as hozon, but to a numbered file. An empty
    ''' folder defaults to the application directory and an empty base name to NewdateFile, and
    ''' these defaults are written back for later batches. Example: base name run with RenzokuKaisu
    ''' 4 gives run_4.csv in that folder.
    ''' </summary>
    Public Sub hozon2()

        If RenPathCurent = "" Then
            RenPathCurent = My.Application.Info.DirectoryPath
        End If

        If Rensavefile = "" Then
            Rensavefile = NewdateFile
        End If

        Dim RenFile As String = Rensavefile & "_" & RenzokuKaisu & ".csv"
        Dim RenPath As String = RenPathCurent & "\" & RenFile

        Dim FileNumber As Short = FreeFile()

        FileOpen(FileNumber, RenPath, OpenMode.Output)

        WriteLine(FileNumber, " ", Rensavefile, MYINTERVAL)

        If ContType = 3 Then
            For RowIndex = 1 To num01
                WriteLine(FileNumber, FVMdat(RowIndex, 1), FVMdat(RowIndex, 2), FVMdat(RowIndex, 5), FVMdat(RowIndex, 6))
            Next
        Else
            For RowIndex = 1 To num01
                WriteLine(FileNumber, FVMdat(RowIndex, 1), FVMdat(RowIndex, 2), FVMdat(RowIndex, 3), FVMdat(RowIndex, 4), FVMdat(RowIndex, 5), FVMdat(RowIndex, 6))
            Next
        End If
        FileClose(FileNumber)

    End Sub
    ''' <summary>
    ''' Blinks the start button by alternating its color on each tick, with T2 toggling between 0
    ''' and 1. It also ends the run when MegStop is False.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        If MegStop = False Then
            SokuEndSw()
            Exit Sub
        End If

        If T2 = 0 Then
            StartB.BackColor = Color.DeepSkyBlue
            T2 += 1
        Else
            StartB.BackColor = Color.Yellow
            T2 = 0
        End If
    End Sub

    ''' <summary>
    ''' Prints with fresh default page settings once the print dialog is confirmed. Any exception is
    ''' shown in a message box instead of propagating.
    ''' </summary>
    Private Sub mnuPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim pdef As New Printing.PageSettings
        Try
            PrintDocument1.DefaultPageSettings = pdef
            If PrintDialog1.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                PrintDocument1.Print()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)

        End Try


    End Sub

    Private Sub mnuPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        PrintPreviewDialog1.ClientSize = New System.Drawing.Size(650, 600)
        PrintPreviewDialog1.ShowDialog()

    End Sub

    Private Sub mnuPageset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ''----- "Page setup" dialog box
        PageSetupDialog1.ShowDialog()

    End Sub

    ''' <summary>
    ''' Sets millimetre units and reads the page-setup margins. Setting HasMorePages to False makes
    ''' this the only page.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim pMargins As Printing.Margins
        Dim g As System.Drawing.Graphics

        ''----- margin setting
        pMargins = PageSetupDialog1.PageSettings.Margins
        ''----- new graphic object
        g = e.Graphics
        g.PageUnit = GraphicsUnit.Millimeter

        e.HasMorePages = False

    End Sub

  
    ''' <summary>
    ''' Timers 3, 4 and 5 are one-shot: each disables itself and clears TmFlg, which releases any
    ''' DoEvents loop waiting on that flag. Timer1_Tick waits on Timer4.
    ''' </summary>
    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        Timer3.Enabled = False
        TmFlg = 0
    End Sub

    Private Sub Timer4_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer4.Tick
        Timer4.Enabled = False
        TmFlg = 0
    End Sub

    Private Sub Timer5_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer5.Tick
        Timer5.Enabled = False
        TmFlg = 0
    End Sub

    ''' <summary>
    ''' Asks for confirmation before emptying the grid and resetting the labels to the configured
    ''' interval and count.
    ''' </summary>
    Private Sub ClearB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearB.Click
        Dim Msg As String
        Msg = "The data will delete. OK？"
        Dim RC As Object

        RC = MsgBox(Msg, MsgBoxStyle.YesNo, "Clear")
        ' Only the grid and labels are cleared; FVMdat and num01 keep their values.
        If RC = vbYes Then
            DataGridView1.Rows.Clear()
            IntervalLabel.text = MYINTERVAL
            LabNumTim.text = MYSOKUKAISU
            LabNum.Text = ""
            LabTime.Text = ""
        Else
            Exit Sub      '  is no
        End If

    End Sub

 
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged

    End Sub
End Class
