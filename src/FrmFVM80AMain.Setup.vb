' Prepares the main measurement form when it loads and when the port-setup button is pressed. Load
' first resets shared fields to defaults and calls SetiRead, then pumps window messages until
' TmFlg is cleared, then may show a modal welcome or setup dialog. After that it reads the
' resulting fields to fill the status labels and to choose the device command string, the data
' file names, the serial port settings and the grid columns. The port-setup handler locks most of
' the interface before handing off to ComPortSet, and it is the only code here that turns StartB
' on.
Option Strict Off
Option Explicit On

Imports System.IO.Ports

Partial Public Class FrmFVM80AMain
    Inherits System.Windows.Forms.Form

    Private Sub FrmFVM80AMain_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' Captured once, so every file name built below from this text uses the same moment.
        KeisokuDate = Now.ToString("yyyy/MM/dd HH:mm:ss", Globalization.CultureInfo.InvariantCulture)
        RenPathCurent = My.Application.Info.DirectoryPath

        Temptype = 0
        ComInterval = 0
        FVM70Achset = 1

        RenzokuKaisu = 1
        MYINTERVAL = 2
        MYSOKUKAISU = 100
        AveNum = 2
        RsChra = "*" & vbCr
        chnum = 1
        T2 = 0
        Label1(0).Text = "mPas"
        ViscoUNIT = "mPas"
        TempUNIT = "degC"
        sokukai = 0
        FLSOKUJO = 0

        ' dsavefile takes NewdateFile as it stands now, before the date-based name is built
        ' further down.
        dsavefile = NewdateFile

        ' StartB stays off until PortSetB_Click runs.
        StartB.Enabled = False
        RestarNum = 0
        VunitType = 0
        ProgressBar1.Value = 0
        ProgressBar1.Visible = False
        StatusBar1_Panel1.Text = ""

        TmFlg = 0

        Timer1.Enabled = False
        Timer2.Enabled = False
        Timer3.Enabled = False
        Timer4.Enabled = False
        Timer5.Enabled = False

        HEIKINSOKUKAISU = 1
        HEIKINSOKUKAISU2 = 1
        AutoScroll1 = 1

        MegStop = 0
        Openset = 0
        Startset = 0

        BaudRate = 9600

        ' The values assigned above are only defaults. Anything SetiRead assigns replaces them,
        ' and every later check reads the result.
        Call SetiRead()

        Timer3.Enabled = True

        ' Setting TmFlg to 1 after Timer3 starts makes the loop below wait until something clears
        ' the flag.
        TmFlg = 1

        ' DoEvents lets timer ticks and other queued events run while Load is still in progress.
        ' The loop only ends when some handler sets TmFlg back to 0, so the rest of Load waits for
        ' that.
        While True
            Application.DoEvents()
            If TmFlg = 0 Then Exit While
        End While

        ' A Startset of 0 shows the welcome dialog. Otherwise an Openset of 0 shows the setup
        ' dialog. When both are nonzero neither dialog appears, and both are modal.
        If Startset = 0 Then
            Welcome2012.ShowDialog()
        ElseIf Openset = 0 Then
            FrmSetFVM80A2012.ShowDialog()
        End If

        ' These labels are filled after the dialogs close, so they show any interval or count
        ' changed there.
        IntervalLabel.Text = CStr(MYINTERVAL)
        LabNumTim.Text = CStr(MYSOKUKAISU)

        ' Only FLSOKUJO values 0 to 4 are handled. Any other value leaves both labels as they
        ' were.
        Select Case FLSOKUJO
            Case 0
                Labhouhou.Text = "Second time"
                Labinfo.Text = ""
            Case 1
                Labhouhou.Text = "Moving average(second)"
                Labinfo.Text = "Average number " & CStr(AveNum)
            Case 2
                Labhouhou.Text = "Continuation"
                Labinfo.Text = "No_" & CStr(RenzokuKaisu)
            Case 3
                Labhouhou.Text = "Minute time"
                Labinfo.Text = ""
            Case 4
                Labhouhou.Text = "Moving average(minute)"
                Labinfo.Text = "Average number " & CStr(AveNum)
        End Select

        ' ComInterval 0 shows seconds and 1 shows minutes. Any other value leaves LabUnit
        ' untouched.
        If ComInterval = 0 Then LabUnit.Text = "s" Else If ComInterval = 1 Then LabUnit.Text = "m"

        ' ContType decides the command string sent as RsChra, the file name prefix, whether
        ' temperature labels show and how the port is configured. Types 0 to 4 use 9600 baud with
        ' RTS handshaking, while 5 and 6 take BaudRate with no handshake. An unlisted ContType
        ' changes none of these.
        If ContType = 0 Then
            RsChra = "*" & vbCr
            LabTYPE.Text = "FVM80A"
            ' KeisokuDate is shaped "yyyy/MM/dd ..." whatever the culture. Characters 1-4, 6-7 and
            ' 9-10 then give "FVMyyyyMMdd".
            NewdateFile = "FVM" & Mid$(KeisokuDate, 1, 4) & Mid$(KeisokuDate, 6, 2) & Mid$(KeisokuDate, 9, 2)
            ' The CSV name and Rensavefile share the same dated stem.
            datafile = NewdateFile & ".csv"
            Rensavefile = NewdateFile
            LabTemp.Visible = True
            Label8.Visible = True
            SerialPort1.BaudRate = 9600
            SerialPort1.Handshake = Handshake.RequestToSend
            SerialPort1.RtsEnable = True
        ElseIf ContType = 1 Then
            RsChra = "1" & vbCr
            LabTYPE.Text = "FVM80A-EX1"
            NewdateFile = "FVM" & Mid$(KeisokuDate, 1, 4) & Mid$(KeisokuDate, 6, 2) & Mid$(KeisokuDate, 9, 2)
            datafile = NewdateFile & ".csv"
            Rensavefile = NewdateFile
            LabTemp.Visible = True
            Label8.Visible = True
            SerialPort1.BaudRate = 9600
            SerialPort1.Handshake = Handshake.RequestToSend
            SerialPort1.RtsEnable = True
        ElseIf ContType = 2 Then
            LabTYPE.Text = "FVM80A-EX8 " & CStr(RSch) & "CH"
            ' Channels 1 to 8 become a single digit plus carriage return. Any other RSch leaves
            ' RsChra at its earlier value.
            Select Case RSch
                Case 1
                    RsChra = "1" & vbCr
                Case 2
                    RsChra = "2" & vbCr
                Case 3
                    RsChra = "3" & vbCr
                Case 4
                    RsChra = "4" & vbCr
                Case 5
                    RsChra = "5" & vbCr
                Case 6
                    RsChra = "6" & vbCr
                Case 7
                    RsChra = "7" & vbCr
                Case 8
                    RsChra = "8" & vbCr
            End Select
            NewdateFile = "FVM" & Mid$(KeisokuDate, 1, 4) & Mid$(KeisokuDate, 6, 2) & Mid$(KeisokuDate, 9, 2)
            datafile = NewdateFile & ".csv"
            Rensavefile = NewdateFile
            LabTemp.Visible = True
            Label8.Visible = True
            SerialPort1.BaudRate = 9600
            SerialPort1.Handshake = Handshake.RequestToSend
            SerialPort1.RtsEnable = True
        ElseIf ContType = 3 Then        'VM10
            RsChra = "*" & vbCr
            LabTYPE.Text = "VM10"
            ' This type uses its own "(VM10)" prefix and hides the temperature labels, because its
            ' grid below has no temperature column.
            NewdateFile = "(VM10)" & Mid$(KeisokuDate, 1, 4) & Mid$(KeisokuDate, 6, 2) & Mid$(KeisokuDate, 9, 2)
            datafile = NewdateFile & ".csv"
            Rensavefile = NewdateFile
            LabTemp.Visible = False
            Label8.Visible = False
            SerialPort1.BaudRate = 9600
            SerialPort1.Handshake = Handshake.RequestToSend
            SerialPort1.RtsEnable = True
        ElseIf ContType = 4 Then        'VM100,200
            RsChra = "*" & vbCr
            LabTYPE.Text = "VM100,200"
            NewdateFile = "VM" & Mid$(KeisokuDate, 1, 4) & Mid$(KeisokuDate, 6, 2) & Mid$(KeisokuDate, 9, 2)
            datafile = NewdateFile & ".csv"
            Rensavefile = NewdateFile
            LabTemp.Visible = True
            Label8.Visible = True
            SerialPort1.BaudRate = 9600
            SerialPort1.Handshake = Handshake.RequestToSend
            SerialPort1.RtsEnable = True
        ElseIf ContType = 5 Then        'FEM-1000V
            LabTYPE.Text = "FEM-1000V "
            ' Channel numbers up to 9 are zero-padded to two digits, so RSch 3 gives "*03Md" and
            ' RSch 12 gives "*12Md", each followed by a carriage return.
            If RSch <= 9 Then
                RsChra = "*0" & CStr(RSch) & "Md" & vbCr
            Else
                RsChra = "*" & CStr(RSch) & "Md" & vbCr
            End If

            NewdateFile = "FVM" & Mid$(KeisokuDate, 1, 4) & Mid$(KeisokuDate, 6, 2) & Mid$(KeisokuDate, 9, 2)
            datafile = NewdateFile & ".csv"
            Rensavefile = NewdateFile
            LabTemp.Visible = True
            Label8.Visible = True
            ' BaudRate is 9600 unless SetiRead or a dialog changed it, and CInt converts it for
            ' the port.
            SerialPort1.BaudRate = CInt(BaudRate)
            SerialPort1.Handshake = Handshake.None
            SerialPort1.RtsEnable = False
        ElseIf ContType = 6 Then        'FVM70A
            LabTYPE.Text = "FVM70A " & CStr(RSch) & "CH"
            If RSch <= 9 Then
                RsChra = "*0" & CStr(RSch) & "Md" & vbCr
            Else
                RsChra = "*" & CStr(RSch) & "Md" & vbCr
            End If
            NewdateFile = "FVM" & Mid$(KeisokuDate, 1, 4) & Mid$(KeisokuDate, 6, 2) & Mid$(KeisokuDate, 9, 2)
            datafile = NewdateFile & ".csv"
            Rensavefile = NewdateFile
            LabTemp.Visible = True
            Label8.Visible = True
            SerialPort1.BaudRate = CInt(BaudRate)
            SerialPort1.Handshake = Handshake.None
            SerialPort1.RtsEnable = False
        End If

        ' Only VunitType values 0 and 1 change the unit. Any other value keeps ViscoUNIT as it
        ' already was.
        If VunitType = 0 Then
            ViscoUNIT = "mPas"
            Label1_0.Text = "mPas"
        End If
        If VunitType = 1 Then
            ViscoUNIT = "Pas"
            Label1_0.Text = "Pas"
        End If

        ' AutoScroll1 equal to 0 ticks the box, and any other value, including the default 1,
        ' clears it.
        If AutoScroll1 = 0 Then
            CheckBox1.Checked = True
        Else
            CheckBox1.Checked = False
        End If
        ' Both branches size the grid to six columns. The ContType 3 branch skips the temperature
        ' pair, so Visco and its unit move to columns 2 and 3, while other types put Temp and its
        ' unit before Visco.
        If ContType = 3 Then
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
        Else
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

    End Sub
    ''' <summary>
    ''' Menus and the other buttons are disabled, and the status panels cleared, before ComPortSet
    ''' runs, so nothing else can be started while the port is being set up. StartB becomes the one
    ''' available next step.
    ''' </summary>
    Private Sub PortSetB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PortSetB.Click
        mnuFileSave1.Enabled = False
        mnuFileSave2.Enabled = False
        mnuOption.Enabled = False
        mnuFile.Enabled = False
        StartB.Enabled = True
        PortSetB.Enabled = False
        ClearB.Enabled = False
        EndB.Enabled = False
        StatusBar1_Panel1.BackColor = Color.White
        StatusBar1_Panel2.BackColor = Color.White
        StatusBar1_Panel1.Text = ""
        StatusBar1_Panel2.Text = ""
        Call ComPortSet()
    End Sub
End Class
