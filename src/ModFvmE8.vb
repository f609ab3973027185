' Holds the program's shared state as module-level globals: serial settings, reading arrays and
' the latest parsed reading. Its routines open the serial port on FrmFVM80AMain, stop a
' measurement, load and save settings through My.Settings, clear stored readings, autosave them to
' a CSV file, and split a device reply into value and unit strings. SetiRead fills the globals
' from My.Settings and MDIExit writes the same set back, so the two must be kept in step. When the
' port fails to open, ComPortSet falls into SokuEndSw, which in turn calls DataSave2. BUNRI reads
' only ComBuffer and ContType, so ComBuffer must hold a reply before it is called.
Option Explicit On
Module ModFvmE8
    ''' <summary>
    ''' ANSI entry point of the Win32 INI writer, so strings are marshalled as single-byte text.
    ''' </summary>
    Public Declare Function WritePrivateProfileString Lib "kernel32" Alias "WritePrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Integer

    ''' <summary>
    ''' The API writes into lpReturnedString, so the caller must pass a string already at least
    ''' nSize characters long.
    ''' </summary>
    Public Declare Function GetPrivateProfileString Lib "kernel32" Alias "GetPrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As String, ByVal nSize As Integer, ByVal lpFileName As String) As Integer
    ''' <summary>
    ''' In VB.NET every name in this list is a Short. RowIndex is the loop counter in SokuEndSw,
    ''' DatClear and DataSave2, so running one of those inside another's loop would overwrite it.
    ''' num01 sets how many rows DatClear and DataSave2 touch.
    ''' </summary>
    Public SensorIndex, RowIndex, SampleCount, GraphIndex, FileIndex, sokukai, syurui, num01, num01ALL, chnum As Short
    Public buffer01 As String
    Public rowstr(10) As String
    Public sokuteiset1 As Single
    Public ComBuffer As String
    Public CommSpeed As String
    Public Parity As String
    Public DataBits As String
    Public StopBits As String
    Public Settings As String
    Public datafile As String
    Public vmFileName As String
    Public NewdateFile As String
    ''' <summary>
    ''' Set once when the module is first used, including the trailing space, and never refreshed
    ''' afterwards.
    ''' </summary>
    Public mesure_date As String = Date.Now.ToString("yyyy/MM/dd ")

    Public dsavefile As String
    'ini
    Public HEIKINNENDO, HEIKINONDO As Double
    Public HEIKINSOKUKAISU As Short
    Public HEIKINSOKUKAISU2 As Short
    Public RenPathCurent As String
    Public RsPort1 As Byte
    Public RsPort2 As Byte
    Public PortName As String
    Public MYINTERVAL As Short
    Public MYSOKUKAISU As Short
    Public TimeCount As Short
    Public FLSOKUJO As Byte
    Public chViewFlg As Byte
    Public chView As Byte
    Public Flgkaku As Byte
    Public ChFlg As Byte
    Public SetS1 As Short
    Public SetM1 As Short
    Public SetH1 As Short
    Public ComInterval As Byte
    Public vmHFileName As String
    Public HdataFile As String
    Public YomiKankaku As String
    Public YomiDate As String '測定日時表示用
    Public YomiName As String
    Public YomiKaisu As String
    Public Hensyu As Byte
    Public MusButton As Short
    Public MusShift As Short
    Public MusX As Short
    Public MusY As Short
    Public Syokika As Byte
    Public ActHensyu As Byte
    Public ActGhensyu As Byte
    Public BVisco As Double
    Public ViscoHDat As Single
    Public TimeLCDInt As Short
    Public TimeCont As Short
    Public BuffTime As String
    Public RenzokuKaisu As Byte
    Public FLen As Byte

    Public numR01 As Byte
    ''' <summary>
    ''' Bounds are inclusive, so this array has 8 elements, indexes 0 to 7.
    ''' </summary>
    Public ChannelChecks(7) As Byte
    Public RsChrKazu As Short
    Public RsChra As String
    Public chViewFlgA As Byte
    Public chViewFlgC As Byte
    Public YomiChanel As Byte
    Public ChNumber As Byte
    Public ViscoHTDat As Single
    Public IntCountNumA As Short

    ''' <summary>
    ''' Indexed as (sensor, row, field). DatClear uses sensors 1-8, rows 1 to num01 and fields 1-6,
    ''' so index 0 and fields 7-8 are never cleared there.
    ''' </summary>
    Public Fvm8Records(8, 20001, 8) As String
    ''' <summary>
    ''' Rows run 1 to num01 and columns 1-6 are the ones cleared and saved, so num01 must not exceed
    ''' 20001.
    ''' </summary>
    Public FVMdat(20001, 10) As String
    ''' <summary>
    ''' 101 rows of two values; SokuEndSw zeroes every entry.
    ''' </summary>
    Public HistoryValues(100, 1) As Double
    Public ActChanle(10) As Byte
    Public ComChanelDat(10) As String
    Public GrafCheck As Byte
    Public FgrdRow As Short
    Public Temptype As Short
    Public FVM70Achset As Short
    Public ContType As Byte
    Public SokuHaniH As Single
    Public SokuHaniL As Single
    Public Flash1 As Byte
    Public Comtype As Short
    Public RSch As Byte
    Public VMDAT(20001, 3) As String
    Public AveNum As Short
    Public Rensavefile As String
    Public RestarNum As Byte
    Public TmFlg As Byte
    Public VunitType As Byte '0=mPa.s 1=Pa.s
    Public DatVis As String
    Public DatVisRen As Double
    Public DatTemp As String
    Public DatTempRen As Double
    Public ViscoUNIT As String
    Public TempUNIT As String
    Public T2 As Byte
    Public vmdatafile As String
    Public File1 As String
    Public Drive1 As String
    Public KeisokuDate As String
    Public AutoScroll1 As Byte
    Public MegStop As Byte
    Public Openset As Byte
    Public Startset As Byte
    Public BaudRate As Single
    '個別

    Public Const IniFileName As String = "grafunojiku"
    Public GRPSCHGT As String
    Public GRPSCWID As String
    Public GRPBOTOMX As String '期間
    Public GRPBOTOMY As String
    Public GRPSELECT As String
    Public GRPSELSIKI As String
    '横軸表示時に使う粘度データ
    Public TGMITUDO As Single

    Public GrafNoTemp As Byte
    Public GrafmaxPoint As Short
    '
    '   ComPortオープン
    '
    Public Sub ComPortSet()
        ' Built from the port number, so RsPort1 = 3 gives "COM3".
        PortName = "COM" & RsPort1

        ' Stopped before the interval change and the port reopen so no tick runs against a closed
        ' port. ComPortSet never re-enables it.
        FrmFVM80AMain.Timer1.Enabled = False '必要
        ' ComInterval 0 counts MYINTERVAL in seconds, otherwise in minutes, minus 1400 ms.
        ' MYINTERVAL 5 gives 3600 ms or 298600 ms.
        If ComInterval = 0 Then
            FrmFVM80AMain.Timer1.Interval = (MYINTERVAL * 1000) - 1400
        Else
            FrmFVM80AMain.Timer1.Interval = (MYINTERVAL * 60000) - 1400
        End If
        ' SerialPort does not allow PortName to change while the port is open, so it is closed
        ' first.
        If FrmFVM80AMain.SerialPort1.IsOpen = True Then     'シリアルポートが開いているか調べる
            FrmFVM80AMain.SerialPort1.Close()     'シリアルポートを閉じる
        End If
        FrmFVM80AMain.SerialPort1.PortName = PortName
        ' On failure SokuEndSw resets the screen, closes the port and autosaves. IsOpen below is
        ' then False, so its "Stop measurement" status text stays.
        Try
            FrmFVM80AMain.SerialPort1.Open()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Call SokuEndSw()
        End Try
        If FrmFVM80AMain.SerialPort1.IsOpen = True Then     'シリアルポートが開いているか調べる
            FrmFVM80AMain.StatusBar1_Panel1.Text = "COM" & RsPort1 & " is open."

        End If

    End Sub
    '
    '   測定終了時の処理
    '
    Public Sub SokuEndSw()
        ' Menus and port settings are unlocked again once measuring stops.
        FrmFVM80AMain.mnuFileSave1.Enabled = True
        FrmFVM80AMain.mnuFileSave2.Enabled = True
        FrmFVM80AMain.mnuOption.Enabled = True

        FrmFVM80AMain.mnuFile.Enabled = True
        FrmFVM80AMain.mnusave.Enabled = True
        FrmFVM80AMain.PortSetB.Enabled = True

        ' After a stop, Start is greyed out while End and Clear stay available.
        FrmFVM80AMain.StartB.Enabled = False
        FrmFVM80AMain.StartB.BackColor = System.Drawing.Color.DeepSkyBlue
        FrmFVM80AMain.EndB.Enabled = True
        FrmFVM80AMain.ClearB.Enabled = True

        ' All three timers stop and the progress bar is hidden, so no further polling or progress
        ' updates happen.
        FrmFVM80AMain.Timer1.Enabled = False
        FrmFVM80AMain.Timer2.Enabled = False
        FrmFVM80AMain.Timer5.Enabled = False
        FrmFVM80AMain.ProgressBar1.Value = 0
        FrmFVM80AMain.ProgressBar1.Visible = False

        If FrmFVM80AMain.SerialPort1.IsOpen = True Then     'シリアルポートが開いているか調べる
            FrmFVM80AMain.SerialPort1.Close()     'シリアルポートを閉じる
        End If
        ' Counters go back to 1, not 0, for the next run.
        RenzokuKaisu = 1
        Syokika = 1
        HEIKINSOKUKAISU = 1
        HEIKINSOKUKAISU2 = 1
        MegStop = 0
        ' 0 to 100 covers every row of HistoryValues.
        For RowIndex = 0 To 100
            HistoryValues(RowIndex, 0) = 0
            HistoryValues(RowIndex, 1) = 0
        Next RowIndex
        ' The stored rows are written to the autosave file before the reply buffer and labels are
        ' wiped. FVMdat itself is not cleared here; DatClear does that.
        Call DataSave2()
        FrmFVM80AMain.StatusBar1_Panel1.Text = "Stop  measurement"
        FrmFVM80AMain.StatusBar1_Panel2.Text = ""
        ComBuffer = ""
        FrmFVM80AMain.LabVisco.Text = ""
        FrmFVM80AMain.LabTemp.Text = ""

    End Sub
    ''' <summary>
    ''' Copies the globals into My.Settings, and Save persists them to the user settings file. Any
    ''' field added here needs its matching read in SetiRead.
    ''' </summary>
    Public Sub MDIExit()
        My.Settings.RsPort1 = RsPort1
        My.Settings.Rsport2 = RsPort2

        My.Settings.MYINTERVAL = MYINTERVAL
        My.Settings.MYSOKUKAISU = MYSOKUKAISU
        My.Settings.ComInterval = ComInterval
        My.Settings.Temptype = Temptype '温度
        My.Settings.FVM70Achset = FVM70Achset
        My.Settings.ContType = ContType '機種
        My.Settings.RSch = RSch
        My.Settings.AveNum = AveNum
        My.Settings.FLSOKUJO = FLSOKUJO
        My.Settings.VunitType = VunitType
        My.Settings.RenPathCurent = RenPathCurent
        My.Settings.AutoScroll1 = AutoScroll1
        My.Settings.Openset = Openset
        My.Settings.Startset = Startset
        My.Settings.BaudRate = BaudRate


        My.Settings.Save()

    End Sub
    '初期設定読込
    Public Sub SetiRead()
        ' Reverse of MDIExit: each global is loaded from the setting of the same name.
        RsPort1 = My.Settings.RsPort1
        RsPort2 = My.Settings.Rsport2

        MYINTERVAL = My.Settings.MYINTERVAL
        MYSOKUKAISU = My.Settings.MYSOKUKAISU
        ComInterval = My.Settings.ComInterval
        Temptype = My.Settings.Temptype
        FVM70Achset = My.Settings.FVM70Achset
        ContType = My.Settings.ContType '機種
        RSch = My.Settings.RSch
        AveNum = My.Settings.AveNum
        FLSOKUJO = My.Settings.FLSOKUJO
        VunitType = My.Settings.VunitType
        RenPathCurent = My.Settings.RenPathCurent
        AutoScroll1 = My.Settings.AutoScroll1
        Openset = My.Settings.Openset
        Startset = My.Settings.Startset
        BaudRate = My.Settings.BaudRate

        ' Startset 0 marks a first run, so the save folder defaults to UserAppDataPath. Startset
        ' stays 0 for Load to show the welcome dialog, whose Close sets it to 1 for MDIExit to save.
        If Startset = 0 Then
            RenPathCurent = Application.UserAppDataPath
        End If
    End Sub

    ''' <summary>
    ''' Blanks fields 1-6 of rows 1 to num01. ContType 2 clears every sensor's block in Fvm8Records,
    ''' and all other types clear FVMdat. num01 itself is not reset, and a num01 of 0 clears
    ''' nothing.
    ''' </summary>
    Public Sub DatClear()
        For RowIndex = 1 To num01
            If ContType = 2 Then
                ' Each of the 8 sensors has its own row block for ContType 2.
                For SensorIndex = 1 To 8 '測定項目クルクル
                    Fvm8Records(SensorIndex, RowIndex, 1) = ""
                    Fvm8Records(SensorIndex, RowIndex, 2) = ""
                    Fvm8Records(SensorIndex, RowIndex, 3) = ""
                    Fvm8Records(SensorIndex, RowIndex, 4) = ""
                    Fvm8Records(SensorIndex, RowIndex, 5) = ""
                    Fvm8Records(SensorIndex, RowIndex, 6) = ""
                Next SensorIndex
            Else
                FVMdat(RowIndex, 1) = ""
                FVMdat(RowIndex, 2) = ""
                FVMdat(RowIndex, 3) = ""
                FVMdat(RowIndex, 4) = ""
                FVMdat(RowIndex, 5) = ""
                FVMdat(RowIndex, 6) = ""
            End If
        Next RowIndex

    End Sub

    ''' <summary>
    ''' Writes the stored rows to FVMSDATA.csv in the user application data folder, replacing the
    ''' file on every call.
    ''' </summary>
    Public Sub DataSave2()

        Dim afile, Pas, savefile As String
        Dim Fno As Short
        Const AutoSaveName = "FVMSDATA"


        Pas = Application.UserAppDataPath

        ' Adds a backslash only when the folder path lacks one, so the separator is never doubled.
        If Right(Pas, 1) = "\" Then
            savefile = Pas & AutoSaveName & ".csv"
        Else
            savefile = Pas & "\" & AutoSaveName & ".csv"

        End If
        ' Cutting the four-character ".csv" off and adding it back leaves afile equal to savefile.
        FLen = Len(savefile)
        ' FreeFile returns a file number not currently in use.
        Fno = FreeFile()
        afile = Left(savefile, FLen - 4)
        afile = afile & ".csv"
        ' Output mode creates the file or truncates an existing one.
        FileOpen(Fno, afile, OpenMode.Output)


        '各測定項目データをセット
        WriteLine(Fno, " ", afile, num01, MYINTERVAL)
        ' ContType 3 writes four columns (1, 2, 5, 6), leaving out 3 and 4. When num01 is 0, only
        ' the header is written.
        If ContType = 3 Then '機種
            For RowIndex = 1 To num01
                '粘性測定
                WriteLine(Fno, FVMdat(RowIndex, 1), FVMdat(RowIndex, 2), FVMdat(RowIndex, 5), FVMdat(RowIndex, 6))
            Next
        Else
            For RowIndex = 1 To num01
                '粘性測定
                WriteLine(Fno, FVMdat(RowIndex, 1), FVMdat(RowIndex, 2), FVMdat(RowIndex, 3), FVMdat(RowIndex, 4), FVMdat(RowIndex, 5), FVMdat(RowIndex, 6))
            Next
        End If
        ' Releases the file number so later FileOpen calls can reuse it.
        FileClose(Fno)

    End Sub

    '測定した値を単位別に分離する

    Public Sub BUNRI()

        ' Cuts ComBuffer at fixed 1-based positions set by ContType. DatVis gets a number or an
        ' error code, DatTemp likewise, and the unit strings are cleared for any failed value. Val
        ' reads the leading number and ignores spaces, so Mid giving "  12.5" stores "12.5". A
        ' reply too short gives "" and then "0".
        Select Case ContType
            Case 0
                ViscoUNIT = "mPa･s"
                TempUNIT = "degC"
                ' A reply-wide error (ER-05/ER-06 at chars 18-22) blanks both values. Otherwise
                ' viscosity and temperature are checked on their own, so one can show an error
                ' while the other shows a number.
                If Mid(ComBuffer, 18, 5) = "ER-05" Then

                    DatVis = "ER-05"
                    DatTemp = ""
                    ViscoUNIT = ""
                    TempUNIT = ""
                ElseIf Mid(ComBuffer, 18, 5) = "ER-06" Then

                    DatVis = "ER-06"
                    DatTemp = ""
                    ViscoUNIT = ""
                    TempUNIT = ""
                Else
                    If Mid(ComBuffer, 5, 5) = "ER-01" Then
                        DatVis = "ER-01"
                        ViscoUNIT = ""
                    ElseIf Mid(ComBuffer, 5, 5) = "ER-02" Then
                        DatVis = "ER-02"
                        ViscoUNIT = ""
                    Else
                        ' Viscosity comes from chars 1-6 and temperature from chars 16-20.
                        DatVis = Mid(ComBuffer, 1, 6)
                        DatVis = Val(DatVis)

                    End If
                    If Mid(ComBuffer, 18, 5) = "ER-03" Then
                        DatTemp = "ER-03"
                        TempUNIT = ""
                    ElseIf Mid(ComBuffer, 18, 5) = "ER-04" Then
                        DatTemp = "ER-04"
                        TempUNIT = ""
                    Else
                        DatTemp = Mid(ComBuffer, 16, 5)
                        DatTemp = Val(DatTemp)
                    End If
                End If
            Case 1

                ' The unit follows VunitType (0 gives mPa･s, anything else Pa･s). Error codes are
                ' five characters starting at char 4.
                If VunitType = 0 Then
                    ViscoUNIT = "mPa･s"
                Else
                    ViscoUNIT = "Pa･s"
                End If
                TempUNIT = "degC"
                If Mid(ComBuffer, 4, 5) = "ERR09" Then
                    DatVis = "ERR09"
                    DatTemp = ""
                    ViscoUNIT = ""
                    TempUNIT = ""
                ElseIf Mid(ComBuffer, 4, 5) = "ERR08" Then
                    DatVis = "ERR08"
                    DatTemp = ""

                    ViscoUNIT = ""
                    TempUNIT = ""

                ElseIf Mid(ComBuffer, 4, 5) = "ERR05" Then
                    DatVis = "ERR05"
                    DatTemp = ""
                    ViscoUNIT = ""
                    TempUNIT = ""

                ElseIf Mid(ComBuffer, 4, 5) = "ERR06" Then
                    DatVis = "ERR06"
                    DatTemp = ""
                    ViscoUNIT = ""
                    TempUNIT = ""
                Else
                    If Mid(ComBuffer, 4, 5) = "ERR01" Then
                        DatVis = "ERR01"
                        ViscoUNIT = ""
                    ElseIf Mid(ComBuffer, 4, 5) = "ERR02" Then
                        DatVis = "ERR02"
                        ViscoUNIT = ""
                    Else
                        ' Viscosity comes from chars 4-8.
                        DatVis = Mid(ComBuffer, 4, 5)
                        DatVis = Val(DatVis)
                    End If
                    If Mid(ComBuffer, 4, 5) = "ERR03" Then
                        DatVis = "ERR03"
                        DatTemp = ""
                        ViscoUNIT = ""
                        TempUNIT = ""
                    ElseIf Mid(ComBuffer, 4, 5) = "ERR04" Then
                        DatVis = "ERR04"
                        DatTemp = ""
                        ViscoUNIT = ""
                        TempUNIT = ""
                    Else
                        ' Temperature comes from chars 9-13.
                        DatTemp = Mid(ComBuffer, 9, 5)
                        DatTemp = Val(DatTemp)

                    End If
                End If
            Case 2
                ' Here codes are four characters starting at char 3.
                If VunitType = 0 Then
                    ViscoUNIT = "mPa･s"
                Else
                    ViscoUNIT = "Pa･s"
                End If
                TempUNIT = "degC"
                If Mid(ComBuffer, 3, 4) = "E009" Then
                    DatVis = "E009"
                    DatTemp = ""

                    ViscoUNIT = ""
                    TempUNIT = ""

                ElseIf Mid(ComBuffer, 3, 4) = "E008" Then
                    DatVis = "E008"
                    DatTemp = ""
                    ViscoUNIT = ""
                    TempUNIT = ""

                ElseIf Mid(ComBuffer, 3, 4) = "E005" Then
                    DatVis = "E005"
                    DatTemp = ""
                    ViscoUNIT = ""
                    TempUNIT = ""
                ElseIf Mid(ComBuffer, 3, 4) = "E006" Then
                    DatVis = "E006"
                    DatTemp = ""
                    ViscoUNIT = ""
                    TempUNIT = ""

                Else
                    If Mid(ComBuffer, 3, 4) = "E001" Then
                        DatVis = "E001"
                        ViscoUNIT = ""
                    ElseIf Mid(ComBuffer, 3, 4) = "E002" Then
                        DatVis = "E002"
                        ViscoUNIT = ""
                    Else
                        ' Viscosity comes from chars 3-7.
                        DatVis = Mid(ComBuffer, 3, 5)
                        DatVis = Val(DatVis)
                    End If

                    If Mid(ComBuffer, 3, 4) = "E003" Then
                        DatVis = "E003"
                        DatTemp = ""
                        ViscoUNIT = ""
                        TempUNIT = ""
                    ElseIf Mid(ComBuffer, 3, 4) = "E004" Then
                        DatVis = "E004"
                        DatTemp = ""
                        ViscoUNIT = ""
                        TempUNIT = ""

                    Else
                        ' Temperature comes from the six characters starting at char 8.
                        DatTemp = Mid(ComBuffer, 8, 6)
                        DatTemp = Val(DatTemp)
                    End If
                End If
            Case 3
                DatTemp = ""
                TempUNIT = ""
                ' The unit text comes from chars 10-14 of the reply; anything other than mPa･s, or
                ' mPa?s as the port decodes it, is shown as " Pa･s". This model gives no
                ' temperature, so DatTemp stays empty.
                ViscoUNIT = Mid(ComBuffer, 10, 5)
                If ViscoUNIT = "mPa･s" Or ViscoUNIT = "mPa?s" Then
                    ViscoUNIT = "mPa･s"
                    FrmFVM80AMain.Label1_0.Text = ViscoUNIT
                Else
                    ViscoUNIT = " Pa･s"
                    FrmFVM80AMain.Label1_0.Text = ViscoUNIT
                End If
                ' Error codes sit at the start of the reply, so these checks come before the
                ' number is read.
                If Mid(ComBuffer, 1, 4) = "ER-1" Then
                    DatVis = "ER-1"
                    ViscoUNIT = ""
                ElseIf Mid(ComBuffer, 1, 4) = "ER-2" Then
                    DatVis = "ER-2"
                    ViscoUNIT = ""
                ElseIf Mid(ComBuffer, 1, 4) = "ER-3" Then
                    DatVis = "ER-3"
                    ViscoUNIT = ""
                Else
                    ' Chars 1-8 hold the reading, so " 0012.50" becomes "12.5".
                    DatVis = Mid(ComBuffer, 1, 8)
                    DatVis = Val(DatVis)
                End If
            Case 4

                ' The unit text in chars 10-14 is mapped in both its "?" and "･" forms to mPa･s or
                ' Pa･s. Any other text keeps the raw five characters and leaves Label1_0
                ' unchanged.
                ViscoUNIT = Mid(ComBuffer, 10, 5)
                If ViscoUNIT = "mPa?s" Then
                    ViscoUNIT = "mPa･s"
                    FrmFVM80AMain.Label1_0.Text = ViscoUNIT
                ElseIf ViscoUNIT = "mPa･s" Then
                    ViscoUNIT = "mPa･s"
                    FrmFVM80AMain.Label1_0.Text = ViscoUNIT
                ElseIf ViscoUNIT = " Pa?s" Then
                    ViscoUNIT = "Pa･s"
                    FrmFVM80AMain.Label1_0.Text = ViscoUNIT
                ElseIf ViscoUNIT = " Pa･s" Then
                    ViscoUNIT = "Pa･s"
                    FrmFVM80AMain.Label1_0.Text = ViscoUNIT
                End If


                TempUNIT = "degC"
                ' The reply-wide error is at char 16, viscosity errors are at char 6, and the
                ' viscosity number comes from chars 2-6.
                If Mid(ComBuffer, 16, 5) = "ER-05" Then
                    DatVis = "ER-05"
                    DatTemp = ""
                    ViscoUNIT = ""
                    TempUNIT = ""

                ElseIf Mid(ComBuffer, 16, 5) = "ER-06" Then

                    DatVis = "ER-06"
                    DatTemp = ""
                    ViscoUNIT = ""
                    TempUNIT = ""
                Else
                    If Mid(ComBuffer, 6, 5) = "ER-01" Then
                        DatVis = "ER-01"
                        ViscoUNIT = ""
                    ElseIf Mid(ComBuffer, 6, 5) = "ER-02" Then
                        DatVis = "ER-02"
                        ViscoUNIT = ""
                    Else
                        DatVis = Mid(ComBuffer, 2, 5)
                        DatVis = Val(DatVis)

                    End If
                    If Mid(ComBuffer, 16, 5) = "ER-03" Then
                        DatTemp = "ER-03"
                        TempUNIT = ""
                    ElseIf Mid(ComBuffer, 16, 5) = "ER-04" Then
                        DatTemp = "ER-04"
                        TempUNIT = ""
                    Else
                        ' Temperature comes from chars 16-20, the same field checked for
                        ' ER-03/ER-04.
                        DatTemp = Mid(ComBuffer, 16, 5)
                        DatTemp = Val(DatTemp)
                    End If
                End If
            Case 5
                ' Codes here are six characters with a leading space starting at char 4; the
                ' stored code drops that space.
                If VunitType = 0 Then
                    ViscoUNIT = "mPa･s"
                Else
                    ViscoUNIT = "Pa･s"
                End If
                TempUNIT = "degC"
                If Mid(ComBuffer, 4, 6) = " ER-05" Then
                    DatVis = "ER-05"
                    DatTemp = ""
                    ViscoUNIT = ""
                    TempUNIT = ""
                ElseIf Mid(ComBuffer, 4, 6) = " ER-06" Then
                    DatVis = "ER-06"
                    DatTemp = ""
                    ViscoUNIT = ""
                    TempUNIT = ""
                Else
                    If Mid(ComBuffer, 4, 6) = " ER-01" Then
                        DatVis = "ER-01"
                        ViscoUNIT = ""
                    ElseIf Mid(ComBuffer, 4, 6) = " ER-02" Then
                        DatVis = "ER-02"
                        ViscoUNIT = ""
                    Else
                        ' Viscosity comes from chars 4-9 and temperature from chars 11-15.
                        DatVis = Mid(ComBuffer, 4, 6)
                        DatVis = Val(DatVis)
                    End If
                    If Mid(ComBuffer, 11, 5) = "ER-03" Then
                        DatTemp = "ER-03"
                        TempUNIT = ""
                    ElseIf Mid(ComBuffer, 11, 5) = "ER-04" Then
                        DatTemp = "ER-04"
                        TempUNIT = ""
                    Else
                        DatTemp = Mid(ComBuffer, 11, 5)
                        DatTemp = Val(DatTemp)
                    End If
                End If
            Case 6
                ' Viscosity comes from chars 4-8 and temperature from chars 10-14.
                If VunitType = 0 Then
                    ViscoUNIT = "mPa･s"
                Else
                    ViscoUNIT = "Pa･s"
                End If
                TempUNIT = "degC"
                If Mid(ComBuffer, 4, 5) = "ER-05" Then
                    DatVis = "ER-05"
                    DatTemp = ""
                    ViscoUNIT = ""
                    TempUNIT = ""
                ElseIf Mid(ComBuffer, 4, 5) = "ER-06" Then
                    DatVis = "ER-06"
                    DatTemp = ""
                    ViscoUNIT = ""
                    TempUNIT = ""
                Else
                    If Mid(ComBuffer, 4, 5) = "ER-01" Then
                        DatVis = "ER-01"
                        ViscoUNIT = ""
                    ElseIf Mid(ComBuffer, 4, 5) = "ER-02" Then
                        DatVis = "ER-02"
                        ViscoUNIT = ""
                    Else
                        DatVis = Mid(ComBuffer, 4, 5)
                        DatVis = Val(DatVis)
                    End If
                    If Mid(ComBuffer, 10, 5) = "ER-03" Then
                        DatTemp = "ER-03"
                        TempUNIT = ""
                    ElseIf Mid(ComBuffer, 10, 5) = "ER-04" Then
                        DatTemp = "ER-04"
                        TempUNIT = ""
                    Else
                        ' Temperature is kept as raw text without Val, so any padding in the reply
                        ' stays.
                        DatTemp = Mid(ComBuffer, 10, 5)
                    End If
                End If
            ' For any other ContType the values and units from the previous call are left as they
            ' were.
            Case Else


        End Select
    End Sub


End Module
