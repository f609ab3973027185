' Loads the stored measurement settings (file name, average number, interval, reading count and
' one of five modes) from ModFvmE8 into this form's controls. On the end button it writes them
' back, updates the main form's labels and sets its Timer1 period. Each mode's CheckedChanged
' handler sets ComInterval (0 for seconds, 1 for minutes) and the lower limits of the interval and
' count boxes. The other handlers estimate when a run would end and let the user pick a save
' folder.
Option Strict Off
Option Explicit On

Friend Class FrmRsSelect
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' txtvmtime.Minimum is set before its Value in each branch, since a NumericUpDown raises an
    ''' exception when given a value below its Minimum.
    ''' </summary>
    Private Sub FrmRsSelect_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        txtfname.Text = ModFvmE8.Rensavefile

        UpDownAve.Value = ModFvmE8.AveNum

        If ModFvmE8.ComInterval = 0 Then
            txtvmtime.Minimum = 2
            txtvmtime.Value = ModFvmE8.MYINTERVAL
            lblrssel_3.Text = "s"
        Else
            txtvmtime.Minimum = 1
            txtvmtime.Value = ModFvmE8.MYINTERVAL
            lblrssel(3).Text = "m"
        End If


        ' Checking a button fires that mode's CheckedChanged handler, which sets the limits before
        ' the count is restored below. A stored value outside 0 to 4 leaves no mode checked.
        Select Case ModFvmE8.FLSOKUJO
            Case 0
                optsoku_0.Checked = True
            Case 1
                optsoku_1.Checked = True
            Case 2
                optsoku_2.Checked = True
            Case 3
                optsoku_3.Checked = True
            Case 4
                optsoku_4.Checked = True
        End Select

        ' The count is set after the mode, whose handler leaves the Minimum of the stored mode;
        ' the one left by a mode chosen and not stored would refuse it.
        txtvmnum.Value = ModFvmE8.MYSOKUKAISU

        ' Both estimated start and end times stay blank until cmdtimemade is pressed.
        lblitumade_0.Text = ""
        lblitumade_1.Text = ""

    End Sub

    ''' <summary>
    ''' The values are stored first, then the mode branch sets ComInterval, and only then is the
    ''' timer period worked out, so the unit always matches the chosen mode.
    ''' </summary>
    Private Sub cmdend_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdend.Click

        ' With Option Strict Off, the Text of each box is converted implicitly on assignment.
        ModFvmE8.MYINTERVAL = txtvmtime.Text
        FVM_RSComPro2012.FrmFVM80AMain.IntervalLabel.Text = ModFvmE8.MYINTERVAL

        ModFvmE8.MYSOKUKAISU = txtvmnum.Text
        FVM_RSComPro2012.FrmFVM80AMain.LabNumTim.Text = ModFvmE8.MYSOKUKAISU

        ' AveNum is stored before the mode branch because the two moving average branches print it
        ' into Labinfo.
        ModFvmE8.AveNum = UpDownAve.Value

        ModFvmE8.Rensavefile = txtfname.Text


        ' Modes 0, 1 and 2 count in seconds and modes 3 and 4 in minutes. Modes 1 and 4 are the
        ' moving average modes, which also show the average number.
        If optsoku_0.Checked = True Then
            ModFvmE8.FLSOKUJO = 0
            ModFvmE8.ComInterval = 0
            FrmFVM80AMain.LabUnit.Text = "s"

            FrmFVM80AMain.lblsokukaisu.Text = ""
            FrmFVM80AMain.Labhouhou.Text = "Second time"
            FrmFVM80AMain.Labinfo.Text = ""

        ElseIf optsoku_1.Checked = True Then
            ModFvmE8.FLSOKUJO = 1
            ModFvmE8.ComInterval = 0
            FrmFVM80AMain.LabUnit.Text = "s"
            FrmFVM80AMain.lblsokukaisu.Text = ""
            FrmFVM80AMain.Labhouhou.Text = "Moving average(second)"
            FrmFVM80AMain.Labinfo.Text = "Average number " & ModFvmE8.AveNum
        ElseIf optsoku_2.Checked = True Then
            ModFvmE8.FLSOKUJO = 2
            ModFvmE8.ComInterval = 0

            FrmFVM80AMain.LabUnit.Text = "s"
            ' This branch leaves lblsokukaisu as it is and sets a fixed Labinfo text instead of
            ' clearing it.
            FrmFVM80AMain.Labhouhou.Text = "Continuation"
            FrmFVM80AMain.Labinfo.Text = "No_1"

        ElseIf optsoku_3.Checked = True Then
            ModFvmE8.FLSOKUJO = 3
            ModFvmE8.ComInterval = 1
            FrmFVM80AMain.LabUnit.Text = "m"
            FrmFVM80AMain.lblsokukaisu.Text = ""
            FrmFVM80AMain.Labhouhou.Text = "Minute time"
            FrmFVM80AMain.Labinfo.Text = ""

        ElseIf optsoku_4.Checked = True Then
            ModFvmE8.FLSOKUJO = 4
            ModFvmE8.ComInterval = 1
            FrmFVM80AMain.LabUnit.Text = "m"
            FrmFVM80AMain.lblsokukaisu.Text = ""
            FrmFVM80AMain.Labhouhou.Text = "Moving average(minute)"
            FrmFVM80AMain.Labinfo.Text = "Average number " & ModFvmE8.AveNum
        End If


        ' Timer1.Interval is in milliseconds. For example, 5 in a seconds mode gives 5000, and 2
        ' in a minutes mode gives 120000.
        If ModFvmE8.ComInterval = 0 Then
            FrmFVM80AMain.Timer1.Interval = ModFvmE8.MYINTERVAL * 1000
        Else
            FrmFVM80AMain.Timer1.Interval = ModFvmE8.MYINTERVAL * 60000

        End If

        Me.Close()

    End Sub

    ''' <summary>
    ''' Empties the file name and puts the cursor there so a new name can be typed at once.
    ''' </summary>
    Private Sub cmdkuria_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        txtfname.Text = ""

        txtfname.Focus()

    End Sub

    ''' <summary>
    ''' Estimates a run's start and end from the boxes' current values without storing anything. The
    ''' span is the interval times one less than the count, in the unit of the checked mode.
    ''' </summary>
    Private Sub cmdtimemade_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdtimemade.Click

        Dim StartTime As Date


        StartTime = Date.Now

        Dim SpanSeconds As Single
        Dim EndTime As Date

        Dim SpanMinutes As Single

        '開始時間をセット

        If optsoku_0.Checked = True Then

            lblitumade(0).Text = Now
            ' For example, an interval of 10 s and a count of 7 give 60 seconds, so the end time
            ' shown is one minute after now.
            SpanSeconds = (txtvmtime.Value * (txtvmnum.Value - 1))

            EndTime = StartTime.AddSeconds(SpanSeconds)
            lblitumade(1).Text = EndTime
        ElseIf optsoku_1.Checked = True Then
            lblitumade(0).Text = Now
            SpanSeconds = (txtvmtime.Value * (txtvmnum.Value - 1))

            EndTime = StartTime.AddSeconds(SpanSeconds)
            lblitumade(1).Text = EndTime
        ElseIf optsoku_2.Checked = True Then
            lblitumade(0).Text = Now
            SpanSeconds = (txtvmtime.Value * (txtvmnum.Value - 1))

            EndTime = StartTime.AddSeconds(SpanSeconds)
            lblitumade(1).Text = EndTime
        ElseIf optsoku_3.Checked = True Then
            lblitumade(0).Text = Now

            ' In the minute modes the same product is taken as minutes. For example, 2 and 4 give
            ' 6 minutes.
            SpanMinutes = (txtvmtime.Value * (txtvmnum.Value - 1))

            EndTime = StartTime.AddMinutes(SpanMinutes)
            lblitumade(1).Text = EndTime
        ElseIf optsoku_4.Checked = True Then
            lblitumade(0).Text = Now

            SpanMinutes = (txtvmtime.Value * (txtvmnum.Value - 1))

            EndTime = StartTime.AddMinutes(SpanMinutes)
            lblitumade(1).Text = EndTime
        End If

    End Sub

    Private Sub UpDownAve_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpDownAve.ValueChanged


        ' Moving average needs at least ten times the average number of readings, so in its two
        ' modes the count is raised before its Minimum is raised; for example, an average of 3
        ' needs 30 readings. The other modes keep their count.
        If optsoku_1.Checked = False And optsoku_4.Checked = False Then Exit Sub
        If txtvmnum.Value <= UpDownAve.Value * 10 Then
            txtvmnum.Value = UpDownAve.Value * 10
        End If
        ' Lowering the average lowers the Minimum but leaves the count alone. For example, going
        ' from 3 to 2 sets the Minimum to 20 while the count stays at 30.
        txtvmnum.Minimum = UpDownAve.Value * 10

    End Sub


    ''' <summary>
    ''' Plain seconds mode disables the averaging group and lets the count drop back to 2. An
    ''' interval of 1 left over from a minute mode is raised to 2.
    ''' </summary>
    Private Sub optsoku_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optsoku_0.CheckedChanged

        GroupBox2.Enabled = False

        ModFvmE8.ComInterval = 0
        lblrssel_3.Text = "s"
        txtvmnum.Minimum = 2

        If txtvmtime.Value <= 1 Then txtvmtime.Value = 2

    End Sub

    ''' <summary>
    ''' Moving average in seconds enables the averaging group and applies the same count floor of
    ''' ten times the average number as UpDownAve_ValueChanged.
    ''' </summary>
    Private Sub optsoku_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optsoku_1.CheckedChanged

        GroupBox2.Enabled = True

        ModFvmE8.ComInterval = 0
        lblrssel_3.Text = "s"

        txtvmtime.Minimum = 2

        If txtvmtime.Value <= 1 Then txtvmtime.Value = 2

        If txtvmnum.Value <= UpDownAve.Value * 10 Then
            txtvmnum.Value = UpDownAve.Value * 10
        End If

        txtvmnum.Minimum = UpDownAve.Value * 10

    End Sub
    Private Sub optsoku_2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optsoku_2.CheckedChanged
        GroupBox2.Enabled = False
        ModFvmE8.ComInterval = 0
        lblrssel_3.Text = "s"
        txtvmnum.Minimum = 2

        If txtvmtime.Value <= 1 Then txtvmtime.Value = 2

    End Sub
    ''' <summary>
    ''' The interval number is kept as it is when the unit changes, so 30 in seconds becomes 30
    ''' minutes.
    ''' </summary>
    Private Sub optsoku_3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optsoku_3.CheckedChanged

        GroupBox2.Enabled = False

        ModFvmE8.ComInterval = 1
        lblrssel_3.Text = "m"

        ' Minutes allow an interval of 1, while the seconds modes hold a floor of 2.
        txtvmtime.Minimum = 1


        txtvmnum.Minimum = 2

    End Sub

    ''' <summary>
    ''' Moving average in minutes pairs the minute unit with the same count floor used in the
    ''' seconds version.
    ''' </summary>
    Private Sub optsoku_4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optsoku_4.CheckedChanged
        GroupBox2.Enabled = True
        ModFvmE8.ComInterval = 1
        lblrssel_3.Text = "m"


        txtvmtime.Minimum = 1

        If txtvmnum.Value <= UpDownAve.Value * 10 Then
            txtvmnum.Value = UpDownAve.Value * 10
        End If
        txtvmnum.Minimum = UpDownAve.Value * 10

    End Sub

    ''' <summary>
    ''' Reapplies the interval floor for the current unit on every change, so the limit follows
    ''' ComInterval even when something other than a mode handler changes the value.
    ''' </summary>
    Private Sub txtvmtime_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtvmtime.ValueChanged
        '訂正開始2011.9.13
        If ModFvmE8.ComInterval = 0 Then

            txtvmtime.Minimum = 2

        Else
            txtvmtime.Minimum = 1

        End If
        '訂正終了
    End Sub

    Private Sub txtvmnum_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtvmnum.ValueChanged

    End Sub

    ''' <summary>
    ''' The folder is stored in RenPathCurent only after the user confirms with Yes. Cancelling the
    ''' dialog or answering No keeps the previous folder.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            With FolderBrowserDialog1
                'ダイアログボックスに表示する文字列
                Dim msg As String = .SelectedPath + " The file will save. OK？"
                'YesNoDialog表示
                If MsgBox(msg, MsgBoxStyle.YesNo, "Save") = MsgBoxResult.Yes Then
                    ModFvmE8.RenPathCurent = FolderBrowserDialog1.SelectedPath
                Else
                    Exit Sub
                End If
            End With
        Else
            Exit Sub
        End If
    End Sub

End Class
