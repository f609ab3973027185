' Runs a measurement over SerialPort1 from the main form, and saves, reloads and edits its
' readings. Starting a run sends RsChra, waits until TmFlg returns to 0, reads one reply up to a
' carriage return and calls BUNRI. It then reads DatTemp, DatVis, TempUNIT and ViscoUNIT into
' FVMdat row num01, and AddGridRow copies that row into the grid. ContType sets the layout
' throughout: type 3 keeps four fields (No., time, viscosity, unit) and the other types keep six.
' The save handlers build a default name from KeisokuDate and then call hozon, and the open
' handler reads such a file back into FVMdat.
Option Strict Off
Option Explicit On
Partial Public Class FrmFVM80AMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes the first reading of a run, then hands on to Timer1 and Timer2. If a reading already
    ''' exists (sokukai is 1 or more), the old data is cleared only after the user confirms. Any
    ''' send or receive failure shows a message and calls SokuEndSw.
    ''' </summary>
    Private Sub StartB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StartB.Click
        StartB.Enabled = False
        MegStop = 1

        Dim strMsg As String
        ' Locks the file, option, save and clear commands as the measurement starts.
        mnuFileSave1.Enabled = False
        mnuFileSave2.Enabled = False
        mnuOption.Enabled = False
        mnuFile.Enabled = False
        mnusave.Enabled = False
        StartB.Enabled = False
        ClearB.Enabled = False

        ' Resets the run counters to their start values. When FLSOKUJO is 2, the info label shows
        ' the first entry name.
        TimeCount = 0
        RenzokuKaisu = 1
        If FLSOKUJO = 2 Then
            Labinfo.Text = "No_1"
        End If


        '--------start   ﾃﾞｰﾀｸﾞﾘｯﾄﾞﾋﾞｭｰ1列目をセットする------------
        If ContType = 3 Then
            ' Both layouts have six columns. For ContType 3 the last two have empty names and
            ' headers, because AddGridRow fills only rowstr(0) to rowstr(3) for that type, so a
            ' row reads No., Date, Visco, Unit.
            DataGridView1.ColumnCount = 6
            DataGridView1.Columns(0).Name = "No.Name"
            DataGridView1.Columns(0).HeaderText = "No."
            DataGridView1.Columns(0).Width = 50

            DataGridView1.Columns(1).Name = "Data.Name"
            DataGridView1.Columns(1).Width = 143
            DataGridView1.Columns(1).HeaderText = "Date"
            DataGridView1.Columns(2).Name = "V.Name"
            DataGridView1.Columns(2).Width = 70
            DataGridView1.Columns(2).HeaderText = "Visco"

            DataGridView1.Columns(3).Name = "VUnit.Name"
            DataGridView1.Columns(3).Width = 70
            DataGridView1.Columns(3).HeaderText = "Unit"

            DataGridView1.Columns(4).Name = ""
            DataGridView1.Columns(4).Width = 70
            DataGridView1.Columns(4).HeaderText = ""

            DataGridView1.Columns(5).Name = ""
            DataGridView1.Columns(5).Width = 70
            DataGridView1.Columns(5).HeaderText = ""
        Else
            ' For the other types the six columns match FVMdat fields 1 to 6 in order, so each
            ' column lines up with rowstr(0) to rowstr(5) in AddGridRow.
            DataGridView1.ColumnCount = 6
            DataGridView1.Columns(0).Name = "No.Name"
            DataGridView1.Columns(0).HeaderText = "No."
            DataGridView1.Columns(0).Width = 50

            DataGridView1.Columns(1).Name = "Data.Name"
            DataGridView1.Columns(1).Width = 143
            DataGridView1.Columns(1).HeaderText = "Date"
            DataGridView1.Columns(2).Name = "Temp.Name"
            DataGridView1.Columns(2).Width = 70
            DataGridView1.Columns(2).HeaderText = "Temp"

            DataGridView1.Columns(3).Name = "TUnit.Name"
            DataGridView1.Columns(3).Width = 70
            DataGridView1.Columns(3).HeaderText = "Unit"

            DataGridView1.Columns(4).Name = "V.Name"
            DataGridView1.Columns(4).Width = 70
            DataGridView1.Columns(4).HeaderText = "Visco"

            DataGridView1.Columns(5).Name = "VUnit.Name"
            DataGridView1.Columns(5).Width = 70
            DataGridView1.Columns(5).HeaderText = "Unit"

        End If
        '--------start   ﾃﾞｰﾀｸﾞﾘｯﾄﾞﾋﾞｭｰ1列目をセットする------------

        ''---------------------start  既に測定していた時 -------------------------------
        If sokukai >= 1 Then  ''測定(sokukaiは1つ測定後なっている)1つ測定後
            'データをかき消す
            strMsg = "To delete the data. OK?" & vbCr
            ' Answering No skips the clear and the read and calls SokuEndSw, so the old readings
            ' stay in FVMdat and in the grid.
            If MsgBox(strMsg, MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Cautions message") = vbYes Then
                '２回目の測定のとき
                DatClear()    '初期化
                DataGridView1.Rows.Clear()
                ' Restarts the reading index at 1, so this run's first reading overwrites FVMdat
                ' row 1. It also shows the first reading on the progress bar.
                num01 = 1
                Syokika = 0
                sokukai += 1                                        '１つ測定後sokukai=2となる
                StatusBar1_Panel1.Text = "This will start the measurement"
                ProgressBar1.Visible = True
                ' ProgressBar.Value must lie between Minimum and Maximum, so MYSOKUKAISU has to be
                ' at least 1. Otherwise setting Value to 1 throws.
                ProgressBar1.Maximum = MYSOKUKAISU
                ProgressBar1.Value = num01
                DatVis = ""
                DatTemp = ""
                BuffTime = ""
                StatusBar1_Panel1.BackColor = Color.White
                StatusBar1_Panel2.BackColor = Color.White
                StatusBar1_Panel1.ForeColor = Color.Black
                StatusBar1_Panel2.ForeColor = Color.Black
                StatusBar1_Panel1.Text = ""
                StatusBar1_Panel2.Text = ""
                ComBuffer = ""
                ' The port is opened through ComPortSet only when it is closed, so a port that is
                ' already open is reused without reconfiguring it.
                If SerialPort1.IsOpen = False Then ComPortSet()

                Try
                    SerialPort1.Write(RsChra)   'ENQを送る
                Catch ex As Exception
                    strMsg = "The date cannot transmit"
                    MsgBox(strMsg, MsgBoxStyle.OkOnly, "Error")
                    SokuEndSw()
                    Exit Sub
                End Try
                ' The loop pumps window messages until TmFlg is set back to 0 by code reached
                ' through those events. Nothing in this loop changes TmFlg itself, so it never
                ' ends without that reset. Other handlers can also run during the wait.
                Timer4.Enabled = True
                TmFlg = 1
                Do
                    Application.DoEvents()
                Loop Until TmFlg = 0
                ComBuffer = ""
                Try
                    ' ReadTo blocks until a carriage return arrives and throws if the port is
                    ' closed or a read timeout expires. On that first failure the ENQ is sent once
                    ' more and the read is retried one time; a failed resend or a second failure
                    ' shows an error and ends the run.
                    ComBuffer = SerialPort1.ReadTo(vbCr)     'データをRead
                Catch ex As Exception
                    ' The retry reopens the port first, because a ReadTo failure may have come
                    ' from the port being closed.
                    If SerialPort1.IsOpen = False Then ComPortSet()
                    Try
                        SerialPort1.Write(RsChra)   'もう一回ENQを送る
                    Catch ex2 As Exception
                        strMsg = "The date cannot transmit"
                        MsgBox(strMsg, MsgBoxStyle.OkOnly, "Error")
                        SokuEndSw()
                        Exit Sub
                    End Try
                    Timer4.Enabled = True
                    TmFlg = 1
                    Do
                        Application.DoEvents()
                    Loop Until TmFlg = 0
                    Try
                        ComBuffer = SerialPort1.ReadTo(vbCr)     'データをRead
                    Catch ex1 As Exception
                        strMsg = "The date cannot receive"
                        MsgBox(strMsg, MsgBoxStyle.OkOnly, "Error")
                        SokuEndSw()
                        Exit Sub
                    End Try
                End Try
                ''---------   buff   vs  VIS

                BuffTime = Now
                ' BuffTime is stamped just before BUNRI runs, so the stored time is the moment the
                ' reply was received, not the moment RsChra was sent.
                BUNRI()
                ' Only the repeat-run branch copies num01 into num01ALL; the first-run branch
                ' below leaves num01ALL unchanged.
                num01ALL = num01
                ' Row num01 of FVMdat holds one reading: 1 = No., 2 = time, 3 = temperature, 4 =
                ' its unit, 5 = viscosity, 6 = its unit. It must be filled before AddGridRow()
                ' is called, since the grid row is copied from it.
                FVMdat(num01, 1) = num01
                FVMdat(num01, 2) = BuffTime
                FVMdat(num01, 3) = DatTemp
                FVMdat(num01, 4) = TempUNIT
                FVMdat(num01, 5) = DatVis
                FVMdat(num01, 6) = ViscoUNIT

                ' The live labels show the newest reading. LabNum shows num01, which is 1 here.
                LabVisco.Text = DatVis
                LabTemp.Text = DatTemp
                LabNum.Text = num01
                Label1(0).Text = ViscoUNIT    '20100809追加

                LabTime.Text = BuffTime
                ' データグリッドにタイムリー表示
                AddGridRow()
                ' ContType 3 leaves fields 3 and 4 out of the status text. With the reading number
                ' 1, it shows "data No. 1", then the time, the viscosity and its unit, separated
                ' by two spaces.
                If ContType = 3 Then
                    StatusBar1_Panel2.Text = "data No. " & FVMdat(num01, 1) & "  " & FVMdat(num01, 2) & "  " & FVMdat(num01, 5) & "  " & FVMdat(num01, 6)
                Else
                    StatusBar1_Panel2.Text = "data No. " & FVMdat(num01, 1) & "  " & FVMdat(num01, 2) & "  " & FVMdat(num01, 3) & "  " & FVMdat(num01, 4) & "  " & FVMdat(num01, 5) & "  " & FVMdat(num01, 6)
                End If
                ' The timers start only if the port is still open after the read; otherwise
                ' SokuEndSw ends the run here.
                If SerialPort1.IsOpen = True Then     ''2010.09.29追加
                    Timer1.Enabled = True
                    Timer2.Enabled = True
                Else
                    SokuEndSw()
                End If    ''2010.09.29追加
            Else
                SokuEndSw()           '20090903追加
            End If
        Else
            ' First run, with no confirmation. Unlike the repeat branch, this branch does not call
            ' DatClear or reset Syokika. It also sets LabNumTim to the planned count and adds a
            ' Timer5 wait before the timers are enabled.
            DataGridView1.Rows.Clear()
            num01 = 1
            ProgressBar1.Visible = True
            ProgressBar1.Maximum = MYSOKUKAISU
            ProgressBar1.Value = num01
            sokukai += 1
            StatusBar1_Panel1.Text = "This will start the measurement"
            LabNumTim.Text = MYSOKUKAISU
            DatVis = ""
            DatTemp = ""
            BuffTime = ""
            StatusBar1_Panel1.BackColor = Color.White
            StatusBar1_Panel2.BackColor = Color.White
            StatusBar1_Panel1.ForeColor = Color.Black
            StatusBar1_Panel2.ForeColor = Color.Black
            StatusBar1_Panel1.Text = ""
            StatusBar1_Panel2.Text = ""
            ComBuffer = ""

            ' The send, wait, read and single-retry sequence is the same as in the repeat branch
            ' above, including the reopen through ComPortSet before the resend.
            If SerialPort1.IsOpen = False Then ComPortSet()
            Try
                SerialPort1.Write(RsChra)   'ENQを送る
            Catch ex As Exception
                strMsg = "The date cannot transmit"
                MsgBox(strMsg, MsgBoxStyle.OkOnly, "Error")
                SokuEndSw()
                Exit Sub
            End Try
            Timer4.Enabled = True
            TmFlg = 1
            Do
                Application.DoEvents()
            Loop Until TmFlg = 0
            Try
                ComBuffer = SerialPort1.ReadTo(vbCr)     'データをRead
            Catch ex As Exception
                If SerialPort1.IsOpen = False Then ComPortSet()
                Try
                    SerialPort1.Write(RsChra)   'もう一回ENQを送る
                Catch ex2 As Exception
                    strMsg = "The date cannot transmit"
                    MsgBox(strMsg, MsgBoxStyle.OkOnly, "Error")
                    SokuEndSw()
                    Exit Sub
                End Try
                Timer4.Enabled = True
                TmFlg = 1
                Do
                    Application.DoEvents()
                Loop Until TmFlg = 0
                ' The buffer is cleared before the second read. In the first attempt above, it was
                ' last cleared at the start of this branch.
                ComBuffer = ""
                Try
                    ComBuffer = SerialPort1.ReadTo(vbCr)     'データをRead
                Catch ex1 As Exception
                    strMsg = "The date cannot receive"
                    MsgBox(strMsg, MsgBoxStyle.OkOnly, "Error")
                    SokuEndSw()
                    Exit Sub
                End Try
            End Try
            ''---------   buff   vs  VIS
            BuffTime = Now
            BUNRI()
            ' Fills FVMdat row 1 with the same six-field layout as the repeat branch, before
            ' AddGridRow copies it.
            FVMdat(num01, 1) = num01
            FVMdat(num01, 2) = BuffTime
            FVMdat(num01, 3) = DatTemp
            FVMdat(num01, 4) = TempUNIT
            FVMdat(num01, 5) = DatVis
            FVMdat(num01, 6) = ViscoUNIT


            LabVisco.Text = DatVis
            LabTemp.Text = DatTemp
            LabNum.Text = num01
            Label1(0).Text = ViscoUNIT    '20100809追加

            LabTime.Text = BuffTime
            ' データグリッドにタイムリー表示
            AddGridRow()
            ' A second TmFlg wait, this time started through Timer5, follows the first grid row.
            ' The same rule holds: the loop waits until TmFlg returns to 0.
            Timer5.Enabled = True        '###0928
            TmFlg = 1
            Do
                Application.DoEvents()
            Loop Until TmFlg = 0               '###0928

            ' In this branch the status text is written after the timers are enabled or SokuEndSw
            ' has run, so it shows even when the run has just ended.
            If SerialPort1.IsOpen = True Then     ''2010.09.29追加
                Timer1.Enabled = True
                Timer2.Enabled = True
            Else
                SokuEndSw()
            End If
            If ContType = 3 Then
                StatusBar1_Panel2.Text = "data No. " & FVMdat(num01, 1) & "  " & FVMdat(num01, 2) & "  " & FVMdat(num01, 5) & "  " & FVMdat(num01, 6)
            Else
                StatusBar1_Panel2.Text = "data No. " & FVMdat(num01, 1) & "  " & FVMdat(num01, 2) & "  " & FVMdat(num01, 3) & "  " & FVMdat(num01, 4) & "  " & FVMdat(num01, 5) & "  " & FVMdat(num01, 6)
            End If
        End If

    End Sub


    Private Sub StopB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StopB.Click
        SokuEndSw()
        SokuEndSw()
    End Sub

    Private Sub EndB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EndB.Click
        ' The CheckBox1 auto-scroll state is stored in AutoScroll1 as 0 when checked and 1 when
        ' unchecked, before MDIExit runs.
        If CheckBox1.Checked = True Then

            AutoScroll1 = 0             ' 0  ＯＮ'20150119追加
        Else
            AutoScroll1 = 1             ' 1  ＯＦＦ'20150119追加
        End If
        MDIExit()
        ' End stops the program right after the form closes, so no code after this handler runs.
        Me.Close()
        End
    End Sub
    Public Sub mnuFileExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileExit.Click
        ' Unlike EndB_Click, this exit does not store AutoScroll1 and does not call MDIExit before
        ' End stops the program.
        Me.Close()
        End
    End Sub
    Public Sub mnuFilesave1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileSave1.Click
        Dim strMsg As String
        If ContType = 3 Then
            ' Mid is 1-based, so characters 1-4, 6-7 and 9-10 of KeisokuDate are kept. For
            ' example, "yyyy/mm/dd" becomes "yyyymmdd", and ContType 3 gives "(VM10)yyyymmdd.csv".
            ' If KeisokuDate is shorter, Mid returns less text or "" instead of throwing.
            NewdateFile = "(VM10)" & Mid(KeisokuDate, 1, 4) & Mid(KeisokuDate, 6, 2) & Mid(KeisokuDate, 9, 2)
            datafile = NewdateFile & ".csv"
        ElseIf ContType = 4 Then
            NewdateFile = "VM" & Mid(KeisokuDate, 1, 4) & Mid(KeisokuDate, 6, 2) & Mid(KeisokuDate, 9, 2)
            datafile = NewdateFile & ".csv"
        Else
            NewdateFile = "FVM" & Mid(KeisokuDate, 1, 4) & Mid(KeisokuDate, 6, 2) & Mid(KeisokuDate, 9, 2)
            datafile = NewdateFile & ".csv"
        End If

        Try

            ' The dialog opens with the default name filled in. Cancelling the dialog or answering
            ' No exits before hozon runs. Otherwise the chosen full path replaces datafile and is
            ' also kept in vmFileName.
            SaveFileDialog1.FileName = datafile
            If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                strMsg = SaveFileDialog1.FileName & " The file will save. OK？"
                If MsgBox(strMsg, MsgBoxStyle.YesNo, "Save as") = MsgBoxResult.Yes Then
                    vmFileName = SaveFileDialog1.FileName
                    datafile = vmFileName
                Else
                    Exit Sub
                End If
            Else
                Exit Sub
            End If
            hozon()

        Catch ex As Exception
            ' Any exception from the dialog or from hozon is shown as a message box instead of
            ' being passed up.
            Windows.Forms.MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Saves without a file dialog. The default name is built the same way as in
    ''' mnuFilesave1_Click, and datafile holds only that name, with no folder.
    ''' </summary>
    Public Sub mnuFileSave2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileSave2.Click
        Dim strMsg As String
        If ContType = 3 Then
            NewdateFile = "(VM10)" & Mid(KeisokuDate, 1, 4) & Mid(KeisokuDate, 6, 2) & Mid(KeisokuDate, 9, 2)
            datafile = NewdateFile & ".csv"
        ElseIf ContType = 4 Then
            NewdateFile = "VM" & Mid(KeisokuDate, 1, 4) & Mid(KeisokuDate, 6, 2) & Mid(KeisokuDate, 9, 2)
            datafile = NewdateFile & ".csv"
        Else
            NewdateFile = "FVM" & Mid(KeisokuDate, 1, 4) & Mid(KeisokuDate, 6, 2) & Mid(KeisokuDate, 9, 2)
            datafile = NewdateFile & ".csv"
        End If
        Try
            strMsg = datafile & " The file will save. OK？"
            If MsgBox(strMsg, MsgBoxStyle.YesNo, "Save") = MsgBoxResult.Yes Then
                hozon()
            End If
        Catch ex As Exception
            Windows.Forms.MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Reads a file written by hozon back into FVMdat and the grid: the name and interval line,
    ''' then one reading a line, with four fields for ContType 3 and six for the others.
    ''' </summary>
    Public Sub mnuFileOpen_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileOpen.Click
        Dim Head As String = ""
        Dim Col As Integer
        If OpenFileDialog1.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        Try
            Dim FileNumber As Short = FreeFile()
            FileOpen(FileNumber, OpenFileDialog1.FileName, OpenMode.Input)
            ' Input reads one comma- or line-delimited field per call, so these three calls read
            ' the header fields and discard them.
            Input(FileNumber, Head)
            Input(FileNumber, Head)
            Input(FileNumber, Head)
            DataGridView1.Rows.Clear()
            ' num01 starts at 0 and is incremented before each row, so the first reading goes to
            ' FVMdat row 1 and num01 ends equal to the number of readings read.
            num01 = 0
            Do Until EOF(FileNumber)
                num01 += 1
                ' For ContType 3 only fields 1, 2, 5 and 6 are read, so fields 3 and 4 of each row
                ' keep whatever values they held before.
                For Each Col In If(ContType = 3, New Integer() {1, 2, 5, 6}, New Integer() {1, 2, 3, 4, 5, 6})
                    ' EOF is checked once per row only. A file that ends partway through a row
                    ' makes Input throw, and the message box in the Catch shows that error.
                    Input(FileNumber, FVMdat(num01, Col))
                Next
                AddGridRow()
            Loop
            FileClose(FileNumber)
        Catch ex As Exception
            Windows.Forms.MessageBox.Show(ex.Message)
        End Try
    End Sub
    Public Sub mnuHelpAbout_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuHelpAbout.Click
        frmAbout.ShowDialog()
    End Sub
    ''' <summary>
    ''' Copies FVMdat row num01 into rowstr and appends it to the grid, so callers must set num01
    ''' and fill that row first. For ContType 3, FVMdat fields 1, 2, 5 and 6 go into rowstr(0) to
    ''' rowstr(3).
    ''' </summary>
    Private Sub AddGridRow()
        If ContType = 3 Then
            rowstr(0) = FVMdat(num01, 1)


            rowstr(1) = FVMdat(num01, 2)
            rowstr(2) = FVMdat(num01, 5)
            rowstr(3) = FVMdat(num01, 6)

            DataGridView1.Rows.Add(rowstr)


        Else
            rowstr(0) = FVMdat(num01, 1)
            rowstr(1) = FVMdat(num01, 2)
            rowstr(2) = FVMdat(num01, 3)
            rowstr(3) = FVMdat(num01, 4)
            rowstr(4) = FVMdat(num01, 5)
            rowstr(5) = FVMdat(num01, 6)
            DataGridView1.Rows.Add(rowstr)
            ' Only the six-field layout auto-sizes its columns; ContType 3 keeps the widths set in
            ' StartB_Click.
            DataGridView1.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCells)
        End If

        ' When CheckBox1 is checked, the grid scrolls so that the newest row is the first one
        ' shown.
        If CheckBox1.Checked = True Then DataGridView1.FirstDisplayedScrollingRowIndex = DataGridView1.RowCount() - 1   ''20100830
    End Sub
    ''' <summary>
    ''' Deletes the selected grid rows after confirmation. FVMdat and num01 are not changed, so only
    ''' the grid is edited.
    ''' </summary>
    Private Sub mnuCut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCut2.Click
        Dim yn, i As Short
        Dim dBeginRowIndex, dEndRowIndex, dCount1 As Integer
        yn = MsgBox("To edit the data will delete. OK？", MsgBoxStyle.YesNo, "delete")
        If yn = vbYes Then
            dCount1 = DataGridView1.SelectedRows.Count
            If dCount1 <> 0 Then
                ' SelectedRows lists rows in the order they were selected, so its first and last
                ' entries can be the top or the bottom of the selection.
                dBeginRowIndex = DataGridView1.SelectedRows(0).Index
                dEndRowIndex = DataGridView1.SelectedRows(dCount1 - 1).Index
            End If
            ' Each RemoveAt shifts the later rows up, so removing dCount1 times at the lower of
            ' the two indices deletes a run of rows from that point down. For example, if the
            ' selection is listed as 5, 4, 3, removing at index 3 three times deletes rows 3, 4
            ' and 5. With no selection, dCount1 is 0 and nothing is removed.
            If dBeginRowIndex >= dEndRowIndex Then
                For i = 1 To dCount1
                    DataGridView1.Rows.RemoveAt(dEndRowIndex)
                Next
            ElseIf dBeginRowIndex < dEndRowIndex Then
                For i = 1 To dCount1
                    DataGridView1.Rows.RemoveAt(dBeginRowIndex)
                Next
            End If
        Else
            Exit Sub
        End If

    End Sub
    ''' <summary>
    ''' Has the same body as mnuCut_Click: after confirmation it deletes dCount1 rows starting at
    ''' the lower selected index.
    ''' </summary>
    Private Sub mnuCut2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim yn, i As Short
        Dim dBeginRowIndex, dEndRowIndex, dCount1 As Integer
        yn = MsgBox("To edit the data will delete. OK？", MsgBoxStyle.YesNo, "delete")
        If yn = vbYes Then
            dCount1 = DataGridView1.SelectedRows.Count
            If dCount1 <> 0 Then
                dBeginRowIndex = DataGridView1.SelectedRows(0).Index
                dEndRowIndex = DataGridView1.SelectedRows(dCount1 - 1).Index
            End If
            If dBeginRowIndex >= dEndRowIndex Then
                For i = 1 To dCount1
                    DataGridView1.Rows.RemoveAt(dEndRowIndex)
                Next
            ElseIf dBeginRowIndex < dEndRowIndex Then
                For i = 1 To dCount1
                    DataGridView1.Rows.RemoveAt(dBeginRowIndex)
                Next
            End If
        Else
            Exit Sub
        End If

    End Sub
    ''' <summary>
    ''' Shows FrmRsSelect as a modal dialog, so this handler resumes only after that dialog closes.
    ''' </summary>
    Private Sub mnuInterval_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInterval.Click
        Me.Opacity = 50
        FVM_RSComPro2012.FrmRsSelect.ShowDialog()
    End Sub
    ''' <summary>
    ''' Shows FrmSetFVM80A2012 as a modal dialog, so this handler resumes only after that dialog
    ''' closes.
    ''' </summary>
    Private Sub mnuSetChanel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSetChanel.Click
        Me.Opacity = 50
        FVM_RSComPro2012.FrmSetFVM80A2012.ShowDialog()
    End Sub
End Class
