' Stand-in for the summator device at the far end of the serial line. It opens the device end of
' a pseudo-terminal pair (made by socat) and answers the program as the device would:
'   - text: "$00M" + CR gets "!" + device name + "/" + firmware + CR; other text gets no answer;
'   - binary frames {address, command, n, n data bytes, checksum}, checksum = low byte of the sum
'     of all bytes before it, addressed to &HFF or to the address in slot 35, answered with the
'     address in slot 35 as the first byte:
'       &H01 read  {first, count}              -> count Singles (4 bytes each, BitConverter order)
'       &H02 write {first, count, the Singles} -> {first, count}
'     A bad checksum, an unknown command, a slot range past 60 or a wrong length gets no answer.
'   - 61 coefficient slots in memory; each read touching slots 39-46 moves the four measured
'     frequencies (39-42) along slow sweeps and computes the volumes (43-46) from the calibration
'     slots: volume i = sum over k = 0..5 of slot(6i+5-k) * f^k.
' Usage: DeviceStandIn.exe <device-end path> [--name A-424AF_V1] [--firmware 1.0] [--verbose]
Option Strict On
Imports System.IO

Public Module Program
    Private Const LastSlot As Integer = 60
    Private Const CmdRead As Byte = &H1
    Private Const CmdWrite As Byte = &H2
    Private Const AnyAddress As Byte = &HFF
    ''' <summary>Bytes of an unfinished frame older than this are dropped when new bytes come.</summary>
    Private Const StaleMs As Long = 300

    Private ReadOnly Slots(LastSlot) As Single
    Private ReadOnly Clock As Stopwatch = Stopwatch.StartNew()
    Private _name As String = "A-424AF_V1"
    Private _firmware As String = "1.0"
    Private _verbose As Boolean

    Public Function Main(args As String()) As Integer
        Dim path As String = Nothing
        Dim i As Integer = 0
        While i < args.Length
            Select Case args(i)
                Case "--name" : i += 1 : If i < args.Length Then _name = args(i)
                Case "--firmware" : i += 1 : If i < args.Length Then _firmware = args(i)
                Case "--verbose" : _verbose = True
                Case Else : path = args(i)
            End Select
            i += 1
        End While
        If String.IsNullOrEmpty(path) Then
            Console.Error.WriteLine("usage: DeviceStandIn.exe <device-end path> [--name NAME] [--firmware FW] [--verbose]")
            Return 2
        End If

        SetStartValues()
        Using port As New FileStream(path, FileMode.Open, FileAccess.ReadWrite, FileShare.ReadWrite, 1)
            Console.WriteLine("device stand-in: " & _name & "/" & _firmware & " on " & path)
            Serve(port)
        End Using
        Return 0
    End Function

    Private Sub SetStartValues()
        ' Calibration (0-23) and capacity (24-27) stay 0, as do the switches (54-60).
        Slots(28) = 10      ' measurement time
        Slots(29) = 500     ' input Fmin
        Slots(30) = 2500    ' input Fmax
        Slots(31) = 500     ' output Fmin
        Slots(32) = 2500    ' output Fmax
        Slots(33) = 0       ' protocol: ASCII
        Slots(34) = 0       ' data stream off
        Slots(35) = 1       ' network address
        Measure()
    End Sub

    Private Function OwnAddress() As Byte
        Return CByte(Math.Max(0, Math.Min(255, CInt(Math.Round(Slots(35))))))
    End Function

    ''' <summary>Reads from the line, assembling text lines and frames from whatever pieces arrive.</summary>
    Private Sub Serve(port As Stream)
        Dim buf As New List(Of Byte)
        Dim chunk(255) As Byte
        Dim lastArrival As Long = 0
        Do
            Dim got As Integer
            Try
                got = port.Read(chunk, 0, chunk.Length)
            Catch ex As IOException
                ' The other end of a pty may be away for a moment; wait and read again.
                Threading.Thread.Sleep(50)
                Continue Do
            End Try
            If got <= 0 Then
                Threading.Thread.Sleep(20)
                Continue Do
            End If
            Dim now As Long = Clock.ElapsedMilliseconds
            If buf.Count > 0 AndAlso now - lastArrival > StaleMs Then
                Log("dropped " & buf.Count & " stale byte(s)")
                buf.Clear()
            End If
            lastArrival = now
            For j As Integer = 0 To got - 1
                buf.Add(chunk(j))
            Next
            Dim answer As Byte()
            Do
                answer = Nothing
                If Not TakeOne(buf, answer) Then Exit Do
                If answer IsNot Nothing Then
                    port.Write(answer, 0, answer.Length)
                    port.Flush()
                End If
            Loop
        Loop
    End Sub

    ''' <summary>
    ''' Takes one complete text line or frame off the front of buf. Returns False when buf holds
    ''' no complete one yet. answer stays Nothing when the request gets no answer.
    ''' </summary>
    Private Function TakeOne(buf As List(Of Byte), ByRef answer As Byte()) As Boolean
        If buf.Count = 0 Then Return False
        If buf(0) = AscW("$"c) Then
            Dim cr As Integer = buf.IndexOf(13)
            If cr < 0 Then Return False
            Dim line As String = Text.Encoding.ASCII.GetString(buf.GetRange(0, cr).ToArray())
            buf.RemoveRange(0, cr + 1)
            Log("text " & line)
            If line = "$00M" Then answer = Text.Encoding.ASCII.GetBytes("!" & _name & "/" & _firmware & vbCr)
            Return True
        End If
        If buf(0) = 10 OrElse buf(0) = 13 Then
            buf.RemoveAt(0) ' a stray line end after a text command
            Return True
        End If
        If buf.Count < 3 Then Return False
        Dim n As Integer = buf(2)
        If buf.Count < n + 4 Then Return False
        Dim frame As Byte() = buf.GetRange(0, n + 4).ToArray()
        Dim sum As Integer = 0
        For j As Integer = 0 To n + 2
            sum += frame(j)
        Next
        If (sum And &HFF) <> frame(n + 3) Then
            ' Not a frame: drop one byte so a real frame behind it can still be found.
            Log("bad checksum, no answer")
            buf.RemoveAt(0)
            Return True
        End If
        buf.RemoveRange(0, n + 4)
        If frame(0) <> AnyAddress AndAlso frame(0) <> OwnAddress() Then
            Log("frame for address " & frame(0) & ", not ours")
            Return True
        End If
        Dim data(n - 1) As Byte
        Array.Copy(frame, 3, data, 0, n)
        Dim reply As Byte() = Execute(frame(1), data)
        If reply IsNot Nothing Then answer = MakeFrame(frame(1), reply)
        Return True
    End Function

    Private Function Execute(cmd As Byte, data As Byte()) As Byte()
        If data.Length < 2 Then
            Log("cmd " & cmd & ": too short, no answer")
            Return Nothing
        End If
        Dim first As Integer = data(0), count As Integer = data(1)
        If count < 1 OrElse first + count - 1 > LastSlot Then
            Log("cmd " & cmd & ": slots " & first & "+" & count & " out of range, no answer")
            Return Nothing
        End If
        Select Case cmd
            Case CmdRead
                If data.Length <> 2 Then Return Nothing
                If first <= 46 AndAlso first + count - 1 >= 39 Then Measure()
                Dim reply(count * 4 - 1) As Byte
                For j As Integer = 0 To count - 1
                    Array.Copy(BitConverter.GetBytes(Slots(first + j)), 0, reply, j * 4, 4)
                Next
                Log("read " & first & "+" & count)
                Return reply
            Case CmdWrite
                If data.Length <> 2 + count * 4 Then
                    Log("write: wrong length, no answer")
                    Return Nothing
                End If
                For j As Integer = 0 To count - 1
                    Slots(first + j) = BitConverter.ToSingle(data, 2 + j * 4)
                Next
                Log("write " & first & "+" & count)
                Return New Byte() {CByte(first), CByte(count)}
            Case Else
                Log("unknown command " & cmd & ", no answer")
                Return Nothing
        End Select
    End Function

    Private Function MakeFrame(cmd As Byte, data As Byte()) As Byte()
        Dim frame(data.Length + 3) As Byte
        frame(0) = OwnAddress()
        frame(1) = cmd
        frame(2) = CByte(data.Length)
        Array.Copy(data, 0, frame, 3, data.Length)
        Dim sum As Integer = 0
        For j As Integer = 0 To data.Length + 2
            sum += frame(j)
        Next
        frame(data.Length + 3) = CByte(sum And &HFF)
        Return frame
    End Function

    ''' <summary>
    ''' Moves each input's frequency along its own slow sine sweep inside 100-3000 Hz (periods
    ''' 120, 150, 180 and 240 s) and computes the volumes from the calibration slots.
    ''' </summary>
    Private Sub Measure()
        Dim t As Double = Clock.Elapsed.TotalSeconds
        Dim periods As Double() = {120, 150, 180, 240}
        For i As Integer = 0 To 3
            Dim f As Double = 1550 + 1200 * Math.Sin(2 * Math.PI * t / periods(i) + i * Math.PI / 2)
            Slots(39 + i) = CSng(f)
            Dim v As Double = 0
            For k As Integer = 0 To 5
                v += Slots(6 * i + 5 - k) * Math.Pow(f, k)
            Next
            Slots(43 + i) = CSng(v)
        Next
    End Sub

    Private Sub Log(msg As String)
        If _verbose Then Console.WriteLine(msg)
    End Sub
End Module
