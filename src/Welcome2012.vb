' Runs a settings dialog that copies shared variables such as ContType, RsPort1, VunitType,
' Openset and BaudRate into its controls on load. It writes the user's choices back when Cmdset1
' is clicked, then closes. That commit builds the device command RsChra and the data file names,
' and updates labels on FrmFVM80AMain. The type radio buttons change FrmFVM80AMain.SerialPort1 as
' soon as they are clicked, and the unit buttons, port box and check box change shared state at
' once. Only Cmdset1 sets Startset and makes the main form opaque.
Option Strict Off
Option Explicit On

Friend Class Welcome2012
	 Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Restores the controls from the shared state. It only sets Checked and Enabled and does not
	''' touch SerialPort1, so the port keeps whatever settings it already had.
	''' </summary>
	Private Sub Welcome2012_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
        ' With Option Strict Off, RsPort1 is converted implicitly to the control's text.
        NumericUpDown2.Text = RsPort1
		
		' ContType values 0 to 6 map to RadioButton1 to RadioButton7, with the same GroupBox
		' enabling as the matching click handlers. Any other value checks no button and leaves the
		' group boxes as designed.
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
		
		' Only 0 and 1 are handled, so any other VunitType leaves both unit buttons as designed.
		Select Case VunitType 
			Case 0
                BtnUnitM.Checked = True
			Case 1
                BtnUnitP.Checked = True
		End Select

        ' Only a value of 1 checks the box, and any other value leaves it as designed rather than
        ' clearing it.
        If Openset = 1 Then
            Me.CheckBox1.Checked = True
        End If
        ' Any stored rate other than 38400, including zero, is shown as the 9600 choice.
        If BaudRate = 38400 Then
            Me.RadioButton9.Checked = True
        Else
            Me.RadioButton8.Checked = True
        End If
	End Sub
	
	''' <summary>
	''' Commits the dialog in a fixed order: port, type-specific command and file names, unit,
	''' channel, then the main form is revealed and the dialog closes. Each later step reads values
	''' set by the earlier ones.
	''' </summary>
	Private Sub Cmdset1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Cmdset1.Click
		
        ' The port is stored before any validation, so it is kept even when the channel check
        ' below exits early.
        RsPort1 = NumericUpDown2.Text
        PortName = "COM" + NumericUpDown2.Text
		If RadioButton1.Checked = True Then
			ContType = 0
            RsChra = "*" & vbCr
            FrmFVM80AMain.LabTYPE.Text = "FVM80A"
            ' Forces the mPa･s button so the unit block further down takes its branch. Types 3 and
            ' 4 do the same.
            BtnUnitM.Checked = True
            ' Joins characters 1–4, 6–7 and 9–10 of KeisokuDate, skipping positions 5 and 8. This
            ' relies on KeisokuDate having separators at those two positions.
            NewdateFile = "FVM" & Mid(KeisokuDate, 1, 4) & Mid(KeisokuDate, 6, 2) & Mid(KeisokuDate, 9, 2)
            datafile = NewdateFile & ".csv"
            Rensavefile = NewdateFile
            FrmFVM80AMain.LabTemp.Visible = True
            FrmFVM80AMain.Label8.Visible = True
		ElseIf RadioButton2.Checked = True Then 
			ContType = 1
            RsChra = "1" & vbCr
            FrmFVM80AMain.LabTYPE.Text = "FVM80A-EX1"
            NewdateFile = "FVM" & Mid(KeisokuDate, 1, 4) & Mid(KeisokuDate, 6, 2) & Mid(KeisokuDate, 9, 2)
            datafile = NewdateFile & ".csv"
            Rensavefile = NewdateFile
            FrmFVM80AMain.LabTemp.Visible = True
            FrmFVM80AMain.Label8.Visible = True
        ElseIf RadioButton3.Checked = True Then
            ' The FVM80A-EX8 has channels 1 to 8 only, so another channel keeps the dialog open.
            If NumericUpDown1.Value < 1 Or NumericUpDown1.Value > 8 Then
                MsgBox("Choose a channel from 1 to 8.", MsgBoxStyle.OkOnly, "Error")
                Exit Sub
            End If
            ContType = 2
            ' The Decimal Value is converted implicitly to RSch.
            RSch = NumericUpDown1.Value
            FrmFVM80AMain.LabTYPE.Text = "FVM80A-EX8 " & RSch & "CH"
            ' Each of channels 1 to 8 gets its own command here.
            Select Case RSch
                ' The range check above guarantees that exactly one case matches, so RsChra is
                ' always replaced here.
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
        ElseIf RadioButton4.Checked = True Then
            ContType = 3
            RsChra = "*" & vbCr
            FrmFVM80AMain.LabTYPE.Text = "VM10"
            BtnUnitM.Checked = True
            ' This type uses a different file prefix from the other types.
            NewdateFile = "(VM10)" & Mid(KeisokuDate, 1, 4) & Mid(KeisokuDate, 6, 2) & Mid(KeisokuDate, 9, 2)
            datafile = NewdateFile & ".csv"
            Rensavefile = NewdateFile
            ' ContType 3 is the only type that hides LabTemp and Label8.
            FrmFVM80AMain.LabTemp.Visible = False
            FrmFVM80AMain.Label8.Visible = False
        ElseIf RadioButton5.Checked = True Then
            ContType = 4
            RsChra = "*" & vbCr
            FrmFVM80AMain.LabTYPE.Text = "VM100,200"
            BtnUnitM.Checked = True
            NewdateFile = "VM" & Mid(KeisokuDate, 1, 4) & Mid(KeisokuDate, 6, 2) & Mid(KeisokuDate, 9, 2)
            datafile = NewdateFile & ".csv"
            Rensavefile = NewdateFile
            FrmFVM80AMain.LabTemp.Visible = True
            FrmFVM80AMain.Label8.Visible = True
        ElseIf RadioButton6.Checked = True Then
            ContType = 5
            ' Unlike type 2, the channel is not range-checked here. A channel below 10 is padded
            ' to two digits, so 5 gives "*05Md" plus CR, and 12 gives "*12Md" plus CR.
            RSch = NumericUpDown1.Value
            FrmFVM80AMain.LabTYPE.Text = "FEM-1000V "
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
            ' Only types 5 and 6 save the baud choice. The other types leave BaudRate as it was,
            ' even though their click handlers set the port to 9600.
            If RadioButton9.Checked = True Then
                BaudRate = 38400
            ElseIf RadioButton8.Checked = True Then
                BaudRate = 9600
            End If
        ElseIf RadioButton7.Checked = True Then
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
            If RadioButton9.Checked = True Then
                BaudRate = 38400
            ElseIf RadioButton8.Checked = True Then
                BaudRate = 9600
            End If
		End If
		' Runs after the type branch, so for types 0, 3 and 4 the forced mPa･s choice applies.
		If BtnUnitM.Checked = True Then
            VunitType = 0
            ViscoUNIT = "mPa･s"
            FrmFVM80AMain.Label1_0.Text = "mPa･s"
		End If
		' This is a separate If and not an ElseIf. If neither button is checked, VunitType and the
		' label stay unchanged.
		If BtnUnitP.Checked = True Then 
            VunitType = 1
            ViscoUNIT = "Pa･s"
            FrmFVM80AMain.Label1_0.Text = "Pa･s"
        End If
		
        ' RSch is overwritten for every type, including those that ignore the channel. RsChra has
        ' already been built by this point, so this changes only the stored channel.
        RSch = NumericUpDown1.Value
		' Form.Opacity clamps values above 1.0, so this makes the main form fully opaque.
		FrmFVM80AMain.Opacity = 100
        ' Startset is set only on this successful path, and closing the dialog any other way
        ' leaves it untouched.
        Startset = 1
        Me.Close()
	End Sub

    ''' <summary>
    ''' RSch is updated only on Click. Cmdset1 reads the value again anyway, so a value typed into
    ''' the box is still picked up.
    ''' </summary>
    Private Sub NumericUpDown1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown1.Click
        RSch = NumericUpDown1.Value
    End Sub

    ''' <summary>
    ''' The unit change is applied at once to shared state and to the main form label, so it stays
    ''' in effect even if the dialog is closed without Cmdset1.
    ''' </summary>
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
    ''' Types 0 to 4 share this setup: 9600 baud, RTS handshaking with RtsEnable on, and the 9600
    ''' radio checked. The change goes straight to the main form's port before any commit.
    ''' </summary>
    Private Sub RadioButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.Click
        GroupBox2.Enabled = False
        GroupBox3.Enabled = False
        GroupBox4.Enabled = False
        FrmFVM80AMain.SerialPort1.BaudRate = 9600
        FrmFVM80AMain.SerialPort1.Handshake = IO.Ports.Handshake.RequestToSend
        FrmFVM80AMain.SerialPort1.RtsEnable = True
        RadioButton8.Checked = True
    End Sub

    Private Sub RadioButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.Click
        GroupBox2.Enabled = False
        GroupBox3.Enabled = True
        GroupBox4.Enabled = False
        FrmFVM80AMain.SerialPort1.BaudRate = 9600
        FrmFVM80AMain.SerialPort1.Handshake = IO.Ports.Handshake.RequestToSend
        FrmFVM80AMain.SerialPort1.RtsEnable = True
        RadioButton8.Checked = True
    End Sub

    Private Sub RadioButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.Click
        GroupBox2.Enabled = True
        GroupBox3.Enabled = True
        GroupBox4.Enabled = False
        FrmFVM80AMain.SerialPort1.BaudRate = 9600
        FrmFVM80AMain.SerialPort1.Handshake = IO.Ports.Handshake.RequestToSend
        FrmFVM80AMain.SerialPort1.RtsEnable = True
        RadioButton8.Checked = True
    End Sub

    Private Sub RadioButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.Click
        GroupBox2.Enabled = False
        GroupBox3.Enabled = False
        GroupBox4.Enabled = False
        FrmFVM80AMain.SerialPort1.BaudRate = 9600
        FrmFVM80AMain.SerialPort1.Handshake = IO.Ports.Handshake.RequestToSend
        FrmFVM80AMain.SerialPort1.RtsEnable = True
        RadioButton8.Checked = True
    End Sub

    Private Sub RadioButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton5.Click
        GroupBox2.Enabled = False
        GroupBox3.Enabled = False
        GroupBox4.Enabled = False
        FrmFVM80AMain.SerialPort1.BaudRate = 9600
        FrmFVM80AMain.SerialPort1.Handshake = IO.Ports.Handshake.RequestToSend
        FrmFVM80AMain.SerialPort1.RtsEnable = True
        RadioButton8.Checked = True
    End Sub

    ''' <summary>
    ''' Types 5 and 6 use the stored BaudRate, no handshaking and RTS off. Picking a different baud
    ''' radio afterward does not reconfigure SerialPort1 here; it only updates BaudRate when Cmdset1
    ''' commits.
    ''' </summary>
    Private Sub RadioButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton6.Click
        GroupBox2.Enabled = False
        GroupBox3.Enabled = True
        GroupBox4.Enabled = True
        FrmFVM80AMain.SerialPort1.BaudRate = BaudRate
        FrmFVM80AMain.SerialPort1.Handshake = IO.Ports.Handshake.None
        FrmFVM80AMain.SerialPort1.RtsEnable = False
        If BaudRate = 38400 Then
            Me.RadioButton9.Checked = True
        Else
            Me.RadioButton8.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Same port setup as RadioButton6_Click, but GroupBox2 is enabled as well, matching ContType 6
    ''' on load.
    ''' </summary>
    Private Sub RadioButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton7.Click
        GroupBox2.Enabled = True
        GroupBox3.Enabled = True
        GroupBox4.Enabled = True
        FrmFVM80AMain.SerialPort1.BaudRate = BaudRate
        FrmFVM80AMain.SerialPort1.Handshake = IO.Ports.Handshake.None
        FrmFVM80AMain.SerialPort1.RtsEnable = False
        If BaudRate = 38400 Then
            Me.RadioButton9.Checked = True
        Else
            Me.RadioButton8.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Openset follows the box at once, without waiting for Cmdset1.
    ''' </summary>
    Private Sub CheckBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.Click
        If CheckBox1.Checked = True Then
            Openset = 1
        Else
            Openset = 0
        End If
    End Sub

    ''' <summary>
    ''' The port is also stored on commit, so this handler only makes the change take effect early.
    ''' </summary>
    Private Sub NumericUpDown2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown2.Click
        RsPort1 = NumericUpDown2.Text
        PortName = "COM" + NumericUpDown2.Text
    End Sub
End Class
