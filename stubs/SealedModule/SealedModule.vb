''' <summary>
''' Stand-in for the 00-00934-000 sealed module on the far end of its RS-232 line (a pty made by
''' socat). It answers from its own memory of 16-byte blocks, one per selector, all zero at the
''' start and kept while it runs: 16 "A" to an "S", the block under byte 15 to a read frame
''' (&amp;H52), and after a write frame (&amp;H57) it stores the next 16 bytes under that selector. The
''' model block (&amp;HF0) holds 9, 3, 4; the status block (&amp;H30) holds the output currents in
''' tenths of an amp and the input states taken from the command line.
''' Usage: SealedModule.exe LINE [CURRENT1 .. CURRENT6 [INPUT1 .. INPUT4]]  (amps; ON/OFF or 1/0)
''' </summary>
Module SealedModule

    Sub Main(ByVal args As String())
        Dim memory(255, 15) As Byte
        memory(&HF0, 0) = 9
        memory(&HF0, 1) = 3
        memory(&HF0, 2) = 4
        For i As Integer = 0 To 5
            If args.Length > 1 + i Then memory(&H30, i) = CByte(Math.Round(Val(args(1 + i)) * 10))
        Next
        For i As Integer = 0 To 3
            If args.Length > 7 + i AndAlso (args(7 + i).ToUpper() = "ON" OrElse Val(args(7 + i)) <> 0) Then memory(&H30, 6 + i) = 1
        Next

        ' Reads and writes go through two streams: a flush of a read buffer would drop bytes.
        Dim line As New System.IO.FileStream(args(0), System.IO.FileMode.Open, System.IO.FileAccess.Read, System.IO.FileShare.ReadWrite)
        Dim reply As New System.IO.FileStream(args(0), System.IO.FileMode.Open, System.IO.FileAccess.Write, System.IO.FileShare.ReadWrite)
        Dim frame(15) As Byte
        Dim count As Integer = 0
        ' -1 between frames; the selector of a write header while its 16 data bytes are coming.
        Dim writing As Integer = -1
        Dim b As Integer = line.ReadByte()
        Do While b >= 0
            If count = 0 AndAlso writing < 0 AndAlso b = &H53 Then
                reply.Write(System.Text.Encoding.ASCII.GetBytes(New String("A"c, 16)), 0, 16)
            ElseIf count > 0 OrElse writing >= 0 OrElse b = &H52 OrElse b = &H57 Then
                frame(count) = CByte(b)
                count += 1
            End If
            If count = 16 Then
                count = 0
                If writing >= 0 Then
                    For i As Integer = 0 To 15
                        memory(writing, i) = frame(i)
                    Next
                    writing = -1
                ElseIf frame(0) = &H57 Then
                    writing = frame(15)
                Else
                    Dim block(15) As Byte
                    For i As Integer = 0 To 15
                        block(i) = memory(frame(15), i)
                    Next
                    reply.Write(block, 0, 16)
                End If
            End If
            reply.Flush()
            b = line.ReadByte()
        Loop
    End Sub

End Module
