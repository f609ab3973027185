' The start, the settings and the dialogs of the main window.
Public Class StartTests

    <Fact>
    Public Sub FirstRunShowsWelcomeWhoseCloseSetsTypeAndChannel()
        OnUiThread(Sub()
                       ' Reset brings back the default settings, so the window starts as on a
                       ' first run and shows Welcome2012 during Show; the dialog act is armed
                       ' before Show because Show returns only after that dialog closes.
                       SavedSettings.Reset()
                       OnDialogs(Sub(D)
                                     Dim W = Assert.IsType(Of Welcome2012)(D)
                                     W.RadioButton3.PerformClick()
                                     W.NumericUpDown1.Value = 3
                                     W.Cmdset1.PerformClick()
                                 End Sub)
                       Main.Show()
                       ' Choosing RadioButton3 and channel 3 gives ContType 2 and the query "3"
                       ' followed by a carriage return; Startset becomes 1 and RenPathCurent
                       ' starts at the application data folder.
                       Assert.Equal(2, CInt(ModFvmE8.ContType))
                       Assert.Equal("3" & vbCr, ModFvmE8.RsChra)
                       Assert.Equal("FVM80A-EX8 3CH", Main.LabTYPE.Text)
                       Assert.Equal(1, CInt(ModFvmE8.Startset))
                       Assert.Equal(Application.UserAppDataPath, ModFvmE8.RenPathCurent)
                   End Sub)
    End Sub

    <Fact>
    Public Sub LaterRunShowsSetupDialogUntilOpensetIsChecked()
        OnUiThread(Sub()
                       ' With Openset 0 the start shows FrmSetFVM80A2012; ClickOn is needed
                       ' because CheckBox has no PerformClick, and checking the box leaves Openset
                       ' at 1, the value ShowMain uses to skip this dialog.
                       OnDialogs(Sub(D)
                                     Dim S = Assert.IsType(Of FrmSetFVM80A2012)(D)
                                     ClickOn(S.CheckBox1)
                                     S.Cmdset1.PerformClick()
                                 End Sub)
                       ShowMain(Sub(Saved) Saved.Openset = 0)
                       Assert.Single(Answered)
                       Assert.Equal(1, CInt(ModFvmE8.Openset))
                   End Sub)
    End Sub

    <Fact>
    Public Sub ControllerDialogCloseSetsTypeQueryAndPort()
        OnUiThread(Sub()
                       ShowMain()
                       OnDialogs(Sub(D)
                                     Dim S = CType(D, FrmSetFVM80A2012)
                                     ' RadioButton6 gives ContType 5 ("FEM-1000V "), whose query
                                     ' pads channel 3 to two digits as "*03Md"; NumericUpDown2
                                     ' sets port 4, BtnUnitP the "Pa･s" unit, and the port ends at
                                     ' 38400 baud with no handshake.
                                     S.RadioButton6.PerformClick()
                                     S.RadioButton9.PerformClick()
                                     S.NumericUpDown1.Value = 3
                                     S.NumericUpDown2.Value = 4
                                     S.BtnUnitP.PerformClick()
                                     S.Cmdset1.PerformClick()
                                 End Sub)
                       Main.mnuSetChanel.PerformClick()
                       Assert.Equal(5, CInt(ModFvmE8.ContType))
                       Assert.Equal("*03Md" & vbCr, ModFvmE8.RsChra)
                       Assert.Equal(4, CInt(ModFvmE8.RsPort1))
                       Assert.Equal("FEM-1000V ", Main.LabTYPE.Text)
                       Assert.Equal("Pa･s", Main.Label1_0.Text)
                       Assert.Equal(38400, Main.SerialPort1.BaudRate)
                       Assert.Equal(IO.Ports.Handshake.None, Main.SerialPort1.Handshake)
                   End Sub)
    End Sub

    <Fact>
    Public Sub ControllerDialogKeepsAnEightChannelTypeToChannelsOneToEight()
        OnUiThread(Sub()
                       ShowMain()
                       OnDialogs(Sub(D)
                                     Dim S = CType(D, FrmSetFVM80A2012)
                                     S.RadioButton3.PerformClick()
                                     S.NumericUpDown1.Value = 9
                                     ' Cmdset1 is posted with BeginInvoke so that this act returns
                                     ' before channel 9 is refused; the "Error" box is then the
                                     ' second dialog, answered OK.
                                     S.BeginInvoke(New MethodInvoker(AddressOf S.Cmdset1.PerformClick))
                                 End Sub,
                                 Sub(D) D.DialogResult = DialogResult.OK,
                                 Sub(D)
                                     ' The setup form shows again after the box closes; it counts
                                     ' as a new dialog because OnDialogs compares only with the
                                     ' last one seen, and channel 8 is then accepted.
                                     Dim S = CType(D, FrmSetFVM80A2012)
                                     S.NumericUpDown1.Value = 8
                                     S.Cmdset1.PerformClick()
                                 End Sub)
                       Main.mnuSetChanel.PerformClick()
                       Assert.Equal(3, Answered.Count)
                       Assert.Equal("Error", Answered(1))
                       Assert.Equal("8" & vbCr, ModFvmE8.RsChra)
                       Assert.Equal("FVM80A-EX8 8CH", Main.LabTYPE.Text)
                   End Sub)
    End Sub

    <Fact>
    Public Sub MeasurementConditionDialogCloseSetsMethodAndInterval()
        Dim Shown As Decimal
        OnUiThread(Sub()
                       ShowMain()
                       OnDialogs(Sub(D)
                                     Dim R = CType(D, FrmRsSelect)
                                     ' optsoku_3 gives FLSOKUJO 3 with ComInterval 1, so an
                                     ' interval of 5 shows as "5" and "m", and Timer1 gets 5 *
                                     ' 60000 = 300000 ms before any Port set.
                                     R.optsoku_3.Checked = True
                                     R.txtvmtime.Value = 5
                                     R.txtvmnum.Value = 30
                                     R.cmdend.PerformClick()
                                 End Sub)
                       Main.mnuInterval.PerformClick()
                       Assert.Equal(3, CInt(ModFvmE8.FLSOKUJO))
                       Assert.Equal(1, CInt(ModFvmE8.ComInterval))
                       Assert.Equal("5", Main.IntervalLabel.Text)
                       Assert.Equal("m", Main.LabUnit.Text)
                       Assert.Equal("30", Main.LabNumTim.Text)
                       Assert.Equal("Minute time", Main.Labhouhou.Text)
                       Assert.Equal(5 * 60000, Main.Timer1.Interval)
                       ' Second time keeps a count under ten averages and opens again showing it, also after a
                       ' moving average mode was chosen and the dialog closed without storing it.
                       OnDialogs(Sub(D)
                                     Dim R = CType(D, FrmRsSelect)
                                     ' A count of 5 is stored with optsoku_0; then optsoku_1 is
                                     ' picked and the dialog is closed rather than ended with
                                     ' cmdend, so that choice is dropped and the third opening
                                     ' still shows 5.
                                     R.optsoku_0.Checked = True
                                     R.txtvmnum.Value = 5
                                     R.cmdend.PerformClick()
                                 End Sub)
                       Main.mnuInterval.PerformClick()
                       OnDialogs(Sub(D)
                                     CType(D, FrmRsSelect).optsoku_1.Checked = True
                                     D.Close()
                                 End Sub)
                       Main.mnuInterval.PerformClick()
                       OnDialogs(Sub(D)
                                     Shown = CType(D, FrmRsSelect).txtvmnum.Value
                                     D.Close()
                                 End Sub)
                       Main.mnuInterval.PerformClick()
                       Assert.Equal(5D, Shown)
                       Assert.Equal("5", Main.LabNumTim.Text)
                   End Sub)
    End Sub

    <Theory>
    <InlineData(False)>
    <InlineData(True)>
    Public Sub MovingAverageConditionRaisesTheCountToTenAverages(ByVal Typed As Boolean)
        OnUiThread(Sub()
                       ShowMain()
                       OnDialogs(Sub(D)
                                     Dim R = CType(D, FrmRsSelect)
                                     ' Both ways end on an average of 15: the typed text is taken
                                     ' up when focus moves to cmdend, and 14 plus one UpButton
                                     ' step gives 15.
                                     R.optsoku_1.Checked = True
                                     If Typed Then
                                         R.UpDownAve.Focus()
                                         R.UpDownAve.Text = "15"
                                         R.cmdend.Focus()
                                     Else
                                         R.UpDownAve.Value = 14
                                         R.UpDownAve.UpButton()
                                     End If
                                     R.cmdend.PerformClick()
                                 End Sub)
                       Main.mnuInterval.PerformClick()
                       ' The stored count is the average times ten: 15 * 10 = 150.
                       Assert.Equal(150, CInt(ModFvmE8.MYSOKUKAISU))
                       Assert.Equal("Average number 15", Main.Labinfo.Text)
                   End Sub)
    End Sub

    <Fact>
    Public Sub EndSavesTheSettingsThatTheNextStartReads()
        OnUiThread(Sub()
                       ShowMain()
                       ' Module values set directly, then saved by MDIExit, are expected back
                       ' after Reload and a fresh default window, which Main.Dispose forces.
                       ModFvmE8.ContType = 6
                       ModFvmE8.RSch = 12
                       ModFvmE8.RsPort1 = 7
                       ModFvmE8.MYINTERVAL = 9
                       ModFvmE8.FLSOKUJO = 4
                       ModFvmE8.AutoScroll1 = 0
                       ModFvmE8.BaudRate = 38400
                       ModFvmE8.RenPathCurent = "/tmp/runs"
                       ModFvmE8.MDIExit()
                       SavedSettings.Reload()
                       Main.Dispose()
                       Main.Show()
                       Assert.Equal(6, CInt(ModFvmE8.ContType))
                       Assert.Equal(12, CInt(ModFvmE8.RSch))
                       Assert.Equal(7, CInt(ModFvmE8.RsPort1))
                       Assert.Equal("9", Main.IntervalLabel.Text)
                       ' FLSOKUJO 4 reads back as "Moving average(minute)", AutoScroll1 0 as a
                       ' checked CheckBox1, and ContType 6 with RSch 12 as "FVM70A 12CH".
                       Assert.Equal("Moving average(minute)", Main.Labhouhou.Text)
                       Assert.True(Main.CheckBox1.Checked)
                       Assert.Equal(38400, Main.SerialPort1.BaudRate)
                       Assert.Equal("FVM70A 12CH", Main.LabTYPE.Text)
                       Assert.Equal("/tmp/runs", ModFvmE8.RenPathCurent)
                   End Sub)
    End Sub

    <Fact>
    Public Sub AboutShowsTheProgramsTitleAndVersion()
        OnUiThread(Sub()
                       ShowMain()
                       Dim Title As String = "", Version As String = ""
                       ' Title and Version are copied inside the act, since cmdOK closes the form
                       ' before the asserts run.
                       OnDialogs(Sub(D)
                                     Dim A = CType(D, frmAbout)
                                     Title = A.lblTitle.Text
                                     Version = A.lblVersion.Text
                                     A.cmdOK.PerformClick()
                                 End Sub)
                       Main.mnuHelpAbout.PerformClick()
                       Assert.Equal("FVM_RSComPro2012", Title)
                       Assert.Equal("Version 1.0.0.0", Version)
                   End Sub)
    End Sub

End Class
