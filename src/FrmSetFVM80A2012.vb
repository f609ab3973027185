' Lets the user choose one of seven instrument types, plus the COM port, channel, viscosity unit,
' baud rate and an open option, and keeps each choice in shared variables that FrmFVM80AMain and
' other code read. On load, the stored values (ContType, VunitType, Openset, BaudRate, RSch,
' RsPort1) are put back into the controls, so the dialog reopens showing the last applied choice.
' The type radio buttons change the handshake and speed of FrmFVM80AMain.SerialPort1 as soon as
' they are clicked. Cmdset1 commits everything else: the RsChra string, the LabTYPE caption, the
' CSV file names and the unit label. It then sets Startset and closes the form.
Option Strict Off
Option Explicit On
Imports System.IO.Ports

Friend Class FrmSetFVM80A2012
	Inherits System.Windows.Forms.Form

	'TYPE を選択し、RS232COM の Settingup に使用されます。

    Private Sub FrmSetFVM80A2012_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' In this form Startset becomes 1 only in Cmdset1_Click, so Welcome2012 appears only
        ' before settings have been applied for the first time.
        If Startset = 0 Then Welcome2012.Show()
        '簡易設定ボタンは、起動時に、初期設定します。
        NumericUpDown2.Text = RsPort1

        ' Each ContType from 0 to 6 checks the matching RadioButton1 to RadioButton7 and enables
        ' the same group boxes as that button's Click handler. A ContType outside 0 to 6 checks no
        ' type button and leaves the boxes as the designer set them.
        Select Case ContType
            Case 0
                RadioButton1.Checked = True
                GroupBox2.Enabled = False
                GroupBox3.Enabled = False
                GroupBox4.Enabled = False
            Case 1
                RadioButton2.Checked = True
                GroupBox2.Enabled = False
                GroupBox3.Enabled = True
                GroupBox4.Enabled = False
            Case 2
                RadioButton3.Checked = True
                GroupBox2.Enabled = True
                GroupBox3.Enabled = True
                GroupBox4.Enabled = False
            Case 3
                RadioButton4.Checked = True
                GroupBox2.Enabled = False
                GroupBox3.Enabled = False
                GroupBox4.Enabled = False
            Case 4
                RadioButton5.Checked = True
                GroupBox2.Enabled = False
                GroupBox3.Enabled = False
                GroupBox4.Enabled = False
            Case 5
                RadioButton6.Checked = True
                GroupBox2.Enabled = False
                GroupBox3.Enabled = True
                GroupBox4.Enabled = True
            Case 6
                RadioButton7.Checked = True
                GroupBox2.Enabled = True
                GroupBox3.Enabled = True
                GroupBox4.Enabled = True

        End Select

        ' VunitType 0 means mPa･s and 1 means Pa･s, the same mapping that BtnUnitM_Click and
        ' BtnUnitP_Click write.
        Select Case VunitType
            Case 0
                BtnUnitM.Checked = True
            Case 1
                BtnUnitP.Checked = True
        End Select
        If Openset = 1 Then CheckBox1.Checked = True
        ' Any rate other than 38400, including an unset 0, is shown as 9600. When this changes a
        ' button's check, that button's CheckedChanged handler also writes the rate to
        ' FrmFVM80AMain.SerialPort1.
        If BaudRate = 38400 Then
            RadioButton9.Checked = True
        Else
            RadioButton8.Checked = True
        End If
        ' NumericUpDown.Value throws if RSch lies outside the spinner's Minimum to Maximum range,
        ' so RSch must stay within it.
        NumericUpDown1.Value = RSch
    End Sub

    ''' <summary>
    ''' Applies the dialog in three stages. First it stores the port. Then the If chain sets the
    ''' type-specific ContType, RsChra, caption and file names. Last, the unit and RSch are applied
    ''' for every type before the form closes.
    ''' </summary>
    Private Sub Cmdset1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Cmdset1.Click
        ' PortName puts COM in front of the spinner text, so a spinner showing 3 gives COM3.
        RsPort1 = NumericUpDown2.Text
        'ポート番号設定
        PortName = "COM" & NumericUpDown2.Text

        If RadioButton1.Checked Then
            ContType = 0
            RsChra = "*" & vbCr
            FrmFVM80AMain.LabTYPE.Text = "FVM80A"
            ' Setting Checked in code does not raise BtnUnitM's Click handler. The unit block
            ' after the If chain picks the choice up, so this type always ends in mPa･s.
            BtnUnitM.Checked = True
            ' Characters 1 to 4, 6 to 7 and 9 to 10 of KeisokuDate are joined, skipping positions
            ' 5 and 8. A ten-character year, month, day string with separators therefore gives
            ' eight digits after the prefix. datafile adds .csv, and Rensavefile keeps the bare
            ' name.
            NewdateFile = "FVM" & Mid(KeisokuDate, 1, 4) & Mid(KeisokuDate, 6, 2) & Mid(KeisokuDate, 9, 2)
            datafile = NewdateFile & ".csv"
            Rensavefile = NewdateFile
            FrmFVM80AMain.LabTemp.Visible = True
            FrmFVM80AMain.Label8.Visible = True
        ElseIf RadioButton2.Checked Then
            ContType = 1
            RsChra = "1" & vbCr
            FrmFVM80AMain.LabTYPE.Text = "FVM80A-EX1"
            NewdateFile = "FVM" & Mid(KeisokuDate, 1, 4) & Mid(KeisokuDate, 6, 2) & Mid(KeisokuDate, 9, 2)
            datafile = NewdateFile & ".csv"
            Rensavefile = NewdateFile
            FrmFVM80AMain.LabTemp.Visible = True
            FrmFVM80AMain.Label8.Visible = True
        ElseIf RadioButton3.Checked Then
            ' The FVM80A-EX8 has channels 1 to 8 only, so another channel keeps the dialog open.
            If NumericUpDown1.Value < 1 Or NumericUpDown1.Value > 8 Then
                MsgBox("Choose a channel from 1 to 8.", MsgBoxStyle.OkOnly, "Error")
                Exit Sub
            End If
            ContType = 2
            RSch = NumericUpDown1.Value
            ' For example, channel 5 gives a caption ending in "5CH" and sets RsChra to "5" plus a
            ' carriage return.
            FrmFVM80AMain.LabTYPE.Text = "FVM80A-EX8 " & RSch & "CH"
            ' Each of channels 1 to 8 has its own RsChra.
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
            NewdateFile = "FVM" & Mid(KeisokuDate, 1, 4) & Mid(KeisokuDate, 6, 2) & Mid(KeisokuDate, 9, 2)
            datafile = NewdateFile & ".csv"
            Rensavefile = NewdateFile
            FrmFVM80AMain.LabTemp.Visible = True
            FrmFVM80AMain.Label8.Visible = True
        ElseIf RadioButton4.Checked Then
            ContType = 3
            RsChra = "*" & vbCr
            FrmFVM80AMain.LabTYPE.Text = "VM10"
            BtnUnitM.Checked = True
            ' This type alone uses the (VM10) prefix and hides LabTemp and Label8 on the main
            ' form; every other type shows them.
            NewdateFile = "(VM10)" & Mid(KeisokuDate, 1, 4) & Mid(KeisokuDate, 6, 2) & Mid(KeisokuDate, 9, 2)
            datafile = NewdateFile & ".csv"
            Rensavefile = NewdateFile
            FrmFVM80AMain.LabTemp.Visible = False
            FrmFVM80AMain.Label8.Visible = False
        ElseIf RadioButton5.Checked Then
            ContType = 4
            RsChra = "*" & vbCr
            FrmFVM80AMain.LabTYPE.Text = "VM100,200"
            BtnUnitM.Checked = True
            NewdateFile = "VM" & Mid(KeisokuDate, 1, 4) & Mid(KeisokuDate, 6, 2) & Mid(KeisokuDate, 9, 2)
            datafile = NewdateFile & ".csv"
            Rensavefile = NewdateFile
            FrmFVM80AMain.LabTemp.Visible = True
            FrmFVM80AMain.Label8.Visible = True
        ElseIf RadioButton6.Checked Then
            ContType = 5
            RSch = NumericUpDown1.Value
            FrmFVM80AMain.LabTYPE.Text = "FEM-1000V "
            ' Single-digit channels get a leading zero: RSch 3 gives "*03Md" and RSch 12 gives
            ' "*12Md", each ending in a carriage return.
            If RSch <= 9 Then
                RsChra = "*0" & RSch & "Md" & vbCr
            Else
                RsChra = "*" & RSch & "Md" & vbCr
            End If
            NewdateFile = "FVM" & Mid(KeisokuDate, 1, 4) & Mid(KeisokuDate, 6, 2) & Mid(KeisokuDate, 9, 2)
            datafile = NewdateFile & ".csv"
            Rensavefile = NewdateFile
            FrmFVM80AMain.LabTemp.Visible = True
            FrmFVM80AMain.Label8.Visible = True
            ' Only types 5 and 6 copy the speed buttons into BaudRate here. The other types rely
            ' on their Click handlers, which check RadioButton8 and so select 9600.
            If RadioButton9.Checked Then
                BaudRate = 38400
            ElseIf RadioButton8.Checked Then
                BaudRate = 9600
            End If
        ElseIf RadioButton7.Checked Then
            ContType = 6
            RSch = NumericUpDown1.Value
            FrmFVM80AMain.LabTYPE.Text = "FVM70A " & RSch & "CH"
            If RSch <= 9 Then
                RsChra = "*0" & RSch & "Md" & vbCr
            Else
                RsChra = "*" & RSch & "Md" & vbCr
            End If
            NewdateFile = "FVM" & Mid(KeisokuDate, 1, 4) & Mid(KeisokuDate, 6, 2) & Mid(KeisokuDate, 9, 2)
            datafile = NewdateFile & ".csv"
            Rensavefile = NewdateFile
            FrmFVM80AMain.LabTemp.Visible = True
            FrmFVM80AMain.Label8.Visible = True
            If RadioButton9.Checked Then
                BaudRate = 38400
            ElseIf RadioButton8.Checked Then
                BaudRate = 9600
            End If
        End If

        ' This runs for every type after the chain, so types 0, 3 and 4, which forced BtnUnitM
        ' above, always store VunitType 0.
        If BtnUnitM.Checked Then
            VunitType = 0
            ViscoUNIT = "mPa･s"
            FrmFVM80AMain.Label1_0.Text = "mPa･s"
        End If
        If BtnUnitP.Checked Then
            VunitType = 1
            ViscoUNIT = "Pa･s"
            FrmFVM80AMain.Label1_0.Text = "Pa･s"
        End If

        ' RSch is read again for every type, including types that do not use a channel, so the
        ' next Load shows this value.
        RSch = NumericUpDown1.Value
        ' Opacity is a fraction in which 1 means fully opaque, so 100 leaves FrmFVM80AMain fully
        ' visible.
        FrmFVM80AMain.Opacity = 100
        ' Marks setup as done so that Load stops showing Welcome2012.
        Startset = 1

        Me.Close()

    End Sub

    ''' <summary>
    ''' This runs on a mouse click in the spinner. Cmdset1_Click reads the value again anyway, so
    ''' RSch is correct once the dialog is applied.
    ''' </summary>
    Private Sub NumericUpDown1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown1.Click
        RSch = NumericUpDown1.Value
    End Sub

    Private Sub BtnUnitM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUnitM.Click
        VunitType = 0
        ViscoUNIT = "mPa･s"
        FrmFVM80AMain.Label1_0.Text = "mPa･s"
    End Sub

    Private Sub BtnUnitP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUnitP.Click
        VunitType = 1
        ViscoUNIT = "Pa･s"
        FrmFVM80AMain.Label1_0.Text = "Pa･s"
    End Sub

    ''' <summary>
    ''' Types 0 to 4 share one serial profile: 9600 baud with RTS/CTS handshaking and RTS asserted.
    ''' Checking RadioButton8 also updates the speed buttons and, through its CheckedChanged
    ''' handler, BaudRate. Of these five handlers, only this one also forces the mPa･s button at
    ''' once.
    ''' </summary>
    Private Sub RadioButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.Click
        GroupBox2.Enabled = False
        GroupBox3.Enabled = False
        GroupBox4.Enabled = False
        BtnUnitM.Checked = True
        FrmFVM80AMain.SerialPort1.BaudRate = 9600
        FrmFVM80AMain.SerialPort1.Handshake = Handshake.RequestToSend
        FrmFVM80AMain.SerialPort1.RtsEnable = True
        RadioButton8.Checked = True
    End Sub

	''' <summary>
	''' Uses the same serial profile as RadioButton1_Click but enables only GroupBox3 and leaves the
	''' unit choice as it is.
	''' </summary>
	Private Sub RadioButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.Click
		GroupBox2.Enabled = False
        GroupBox3.Enabled = True
        GroupBox4.Enabled = False
        FrmFVM80AMain.SerialPort1.BaudRate = 9600
        FrmFVM80AMain.SerialPort1.Handshake = Handshake.RequestToSend
        FrmFVM80AMain.SerialPort1.RtsEnable = True
        RadioButton8.Checked = True
    End Sub

    ''' <summary>
    ''' Enables GroupBox2 and GroupBox3, the same pattern Load uses for ContType 2, with the shared
    ''' 9600, RTS handshaking profile.
    ''' </summary>
    Private Sub RadioButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.Click
        GroupBox2.Enabled = True
        GroupBox3.Enabled = True
        GroupBox4.Enabled = False
        FrmFVM80AMain.SerialPort1.BaudRate = 9600
        FrmFVM80AMain.SerialPort1.Handshake = Handshake.RequestToSend
        FrmFVM80AMain.SerialPort1.RtsEnable = True
        RadioButton8.Checked = True
    End Sub

    ''' <summary>
    ''' Same as RadioButton1_Click except that the unit button is not forced here; Cmdset1_Click
    ''' forces it when the dialog is applied.
    ''' </summary>
    Private Sub RadioButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.Click
        GroupBox2.Enabled = False
        GroupBox3.Enabled = False
        GroupBox4.Enabled = False
        FrmFVM80AMain.SerialPort1.BaudRate = 9600
        FrmFVM80AMain.SerialPort1.Handshake = Handshake.RequestToSend
        FrmFVM80AMain.SerialPort1.RtsEnable = True
        RadioButton8.Checked = True
    End Sub

    ''' <summary>
    ''' Same serial profile and group-box state as RadioButton4_Click.
    ''' </summary>
    Private Sub RadioButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton5.Click
        GroupBox2.Enabled = False
        GroupBox3.Enabled = False
        GroupBox4.Enabled = False
        FrmFVM80AMain.SerialPort1.BaudRate = 9600
        FrmFVM80AMain.SerialPort1.Handshake = Handshake.RequestToSend
        FrmFVM80AMain.SerialPort1.RtsEnable = True
        RadioButton8.Checked = True
    End Sub

    ''' <summary>
    ''' Types 5 and 6 switch the port to no handshaking with RTS off. The port speed comes from
    ''' BaudRate as it stood before this click, and BaudRate is then read again from the speed
    ''' buttons.
    ''' </summary>
    Private Sub RadioButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton6.Click
        GroupBox2.Enabled = False
        GroupBox3.Enabled = True
        GroupBox4.Enabled = True
        FrmFVM80AMain.SerialPort1.BaudRate = BaudRate
        FrmFVM80AMain.SerialPort1.Handshake = Handshake.None
        FrmFVM80AMain.SerialPort1.RtsEnable = False
        If RadioButton9.Checked Then
            BaudRate = 38400
        ElseIf RadioButton8.Checked Then
            BaudRate = 9600
        End If

    End Sub

    ''' <summary>
    ''' Same serial profile as RadioButton6_Click, with all three group boxes enabled, as Load does
    ''' for ContType 6.
    ''' </summary>
    Private Sub RadioButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton7.Click
        GroupBox2.Enabled = True
        GroupBox3.Enabled = True
        GroupBox4.Enabled = True
        FrmFVM80AMain.SerialPort1.BaudRate = BaudRate
        FrmFVM80AMain.SerialPort1.Handshake = Handshake.None
        FrmFVM80AMain.SerialPort1.RtsEnable = False
        If RadioButton9.Checked Then
            BaudRate = 38400
        ElseIf RadioButton8.Checked Then
            BaudRate = 9600
        End If
    End Sub

    ''' <summary>
    ''' Openset copies the check box as 1 or 0, and Load checks the box only when Openset is 1.
    ''' </summary>
    Private Sub CheckBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.Click

        If CheckBox1.Checked = True Then
            Openset = 1
        Else
            Openset = 0
        End If

    End Sub

    ''' <summary>
    ''' Makes the same port assignment as the start of Cmdset1_Click, so a click in the spinner
    ''' updates PortName before the dialog is applied.
    ''' </summary>
    Private Sub NumericUpDown2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown2.Click
        RsPort1 = NumericUpDown2.Text
        'ポート番号設定
        PortName = "COM" & NumericUpDown2.Text
    End Sub

    ''' <summary>
    ''' CheckedChanged runs when the button is checked and also when it is unchecked. It sets both
    ''' the port's current speed and the shared BaudRate that Load reads back.
    ''' </summary>
    Private Sub RadioButton8_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton8.CheckedChanged
        FrmFVM80AMain.SerialPort1.BaudRate = 9600
        BaudRate = 9600
    End Sub

    ''' <summary>
    ''' Does the same as RadioButton8_CheckedChanged but for 38400; Load checks this button only
    ''' when BaudRate is 38400.
    ''' </summary>
    Private Sub RadioButton9_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton9.CheckedChanged
        FrmFVM80AMain.SerialPort1.BaudRate = 38400
        BaudRate = 38400
    End Sub
End Class
