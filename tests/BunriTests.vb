' BUNRI: each controller type's reply split into viscosity, temperature and their units, with the
' error codes in their places.
Public Class BunriTests

    ''' <summary>
    ''' Columns are ContType, VunitType, the reply, and the expected viscosity, temperature,
    ''' viscosity unit and temperature unit. An error code in the viscosity place blanks the
    ''' viscosity unit, and one in the temperature place blanks the temperature unit. The "?" in a
    ''' reply is how a non-ASCII unit character arrives, and "･" is expected back.
    ''' </summary>
    <Theory>
    <InlineData(0, 0, " 123.4 mPa s    25.3", "123.4", "25.3", "mPa･s", "degC")>
    <InlineData(0, 0, "   0.0           ER-05", "ER-05", "", "", "")>
    <InlineData(0, 0, "    ER-01       25.3", "ER-01", "25.3", "", "degC")>
    <InlineData(0, 0, " 123.4           ER-03", "123.4", "ER-03", "mPa･s", "")>
    <InlineData(1, 1, "V1 123.4 25.3", "123.4", "25.3", "Pa･s", "degC")>
    <InlineData(1, 0, "V1 ERR08", "ERR08", "", "", "")>
    <InlineData(1, 0, "V1 ERR01 25.3", "ERR01", "25.3", "", "degC")>
    <InlineData(1, 0, "V1 ERR03", "ERR03", "", "", "")>
    <InlineData(2, 0, "01123.4 25.30", "123.4", "25.3", "mPa･s", "degC")>
    <InlineData(2, 0, "01E009", "E009", "", "", "")>
    <InlineData(2, 0, "01E002  25.30", "E002", "25.3", "", "degC")>
    <InlineData(2, 0, "01E004", "E004", "", "", "")>
    <InlineData(3, 0, "  123.45 mPa?s", "123.45", "", "mPa･s", "")>
    <InlineData(3, 0, "  1.2345  Pa?s", "1.2345", "", " Pa･s", "")>
    <InlineData(3, 0, "ER-2     mPa?s", "ER-2", "", "", "")>
    <InlineData(4, 0, " 123.4   mPa?s  25.3", "123.4", "25.3", "mPa･s", "degC")>
    <InlineData(4, 0, "  12.3    Pa?s ER-06", "ER-06", "", "", "")>
    <InlineData(4, 0, "     ER-01      25.3", "ER-01", "25.3", "", "degC")>
    <InlineData(4, 0, " 123.4    Pa?s ER-03", "123.4", "ER-03", "Pa･s", "")>
    <InlineData(5, 0, "*01 123.4  25.3", "123.4", "25.3", "mPa･s", "degC")>
    <InlineData(5, 0, "*01 ER-05", "ER-05", "", "", "")>
    <InlineData(5, 0, "*01 ER-01  25.3", "ER-01", "25.3", "", "degC")>
    <InlineData(5, 0, "*01 123.4 ER-04", "123.4", "ER-04", "mPa･s", "")>
    <InlineData(6, 0, "*12123.4, 25.3", "123.4", " 25.3", "mPa･s", "degC")>
    <InlineData(6, 0, "*12ER-06", "ER-06", "", "", "")>
    <InlineData(6, 0, "*12ER-02, 25.3", "ER-02", " 25.3", "", "degC")>
    <InlineData(6, 0, "*12123.4,ER-03", "123.4", "ER-03", "mPa･s", "")>
    Public Sub SplitsTheReply(ByVal ContType As Byte, ByVal VunitType As Byte, ByVal Reply As String, ByVal Visco As String, ByVal Temp As String, ByVal ViscoUnit As String, ByVal TempUnit As String)
        OnUiThread(Sub()
                       ModFvmE8.ContType = ContType
                       ModFvmE8.VunitType = VunitType
                       ' The reply has no trailing carriage return, as it would after ReadTo in
                       ' Timer1_Tick.
                       ModFvmE8.ComBuffer = Reply
                       ' Both are cleared as Timer1_Tick clears them before each poll, so a value
                       ' left by an earlier case cannot satisfy the assertion.
                       ModFvmE8.DatVis = ""
                       ModFvmE8.DatTemp = ""
                       ModFvmE8.BUNRI()
                       ' ViscoUNIT and TempUNIT are not reset beforehand, so the blank units
                       ' expected for error replies must be set by BUNRI itself.
                       Assert.Equal({Visco, Temp, ViscoUnit, TempUnit}, {ModFvmE8.DatVis, ModFvmE8.DatTemp, ModFvmE8.ViscoUNIT, ModFvmE8.TempUNIT})
                   End Sub)
    End Sub

End Class
