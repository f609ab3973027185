' Stand-in for a viscosity meter on an RS-232 line, which no machine here has. start.sh joins it to
' a pseudo-terminal that the program opens as its COM port.
'
' Usage: Meter REPLIES LOG
' Each command it reads, ended by CR, is added as a line to LOG and answered with the next line of
' REPLIES, ended by CR, starting over after the last line. An empty REPLIES file answers nothing,
' as a silent meter. Replies go out one byte a character, so a character past ASCII arrives as "?",
' as the program's port decodes a meter's single-byte unit text.
Module Meter

    Sub Main(ByVal Args As String())
        Dim Replies As String() = IO.File.ReadAllLines(Args(0))
        Dim Port As IO.Stream = Console.OpenStandardInput()
        Dim Answer As IO.Stream = Console.OpenStandardOutput()
        Dim Command As New Text.StringBuilder
        Dim Index As Integer = 0
        Do
            Dim Received As Integer = Port.ReadByte()
            If Received < 0 Then Exit Do
            If Received <> 13 Then
                Command.Append(ChrW(Received))
                Continue Do
            End If
            IO.File.AppendAllText(Args(1), Command.ToString & vbLf)
            Command.Clear()
            If Replies.Length > 0 Then
                Dim Reply As Byte() = Text.Encoding.ASCII.GetBytes(Replies(Index) & vbCr)
                Answer.Write(Reply, 0, Reply.Length)
                Answer.Flush()
                Index = (Index + 1) Mod Replies.Length
            End If
        Loop
    End Sub

End Module
