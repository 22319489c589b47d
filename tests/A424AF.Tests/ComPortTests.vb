Imports System.IO.Ports
Imports System.Threading
Imports IOSerial
Imports Xunit

Public Class ComPortTests

    ''' <summary>
    ''' The test is the device on the other end: it counts the requests and answers each with a
    ''' crafted frame (or nothing).
    ''' </summary>
    <Fact> Public Sub BinaryExchange_FalseAfterTheTries_OnNoOrWrongAnswer()
        Using line As New Line(standIn:=False), dev As New SerialPort(line.DeviceEnd), prog As New SerialPort(line.Program)
            dev.Open()
            prog.Open()
            ' The short read timeout lets the device loop notice done within about 50 ms instead
            ' of blocking in Read.
            dev.ReadTimeout = 50
            Dim answer As Byte() = Nothing, requests = 0, done = False
            Dim device As New Thread(Sub()
                                         Dim got As New List(Of Byte), buf(63) As Byte
                                         Do Until done
                                             Try
                                                 ' Read returns how many bytes arrived. Take copies
                                                 ' just those bytes, so a full 64-byte buffer never
                                                 ' adds stale bytes.
                                                 got.AddRange(buf.Take(dev.Read(buf, 0, buf.Length)))
                                             Catch ex As TimeoutException
                                             End Try
                                             ' A request is complete once n + 4 bytes are
                                             ' buffered, where n is the length byte at index 2.
                                             ' Each complete request gets one reply and one count.
                                             Do While got.Count >= 3 AndAlso got.Count >= got(2) + 4
                                                 got.RemoveRange(0, got(2) + 4)
                                                 Dim a = answer
                                                 Interlocked.Increment(requests)
                                                 If a IsNot Nothing Then dev.Write(a, 0, a.Length)
                                             Loop
                                         Loop
                                     End Sub)
            device.Start()
            ' Builds a reply {address, 1, 2, 7, 9, sum}. For address 7 the checksum is 7+1+2+7+9 =
            ' 26; a sumError of 1 makes it 27, which no longer matches.
            Dim frame = Function(address As Byte, sumError As Integer)
                            Dim f As Byte() = {address, 1, 2, 7, 9, 0}
                            f(5) = CByte((f.Sum(Function(b) CInt(b)) + sumError) And &HFF)
                            Return f
                        End Function
            Try
                ' The cases are no reply, a bad checksum, and a reply from address 7 to a request
                ' for address 5, first with findFF False and then with findFF True. Only the last
                ' is expected to succeed.
                For Each c In {(answer:=CType(Nothing, Byte()), findFF:=False, ok:=False),
                               (answer:=frame(5, 1), findFF:=False, ok:=False),
                               (answer:=frame(7, 0), findFF:=False, ok:=False),
                               (answer:=frame(7, 0), findFF:=True, ok:=True)}
                    answer = c.answer
                    requests = 0
                    Dim val As Byte() = {42}
                    Dim ok = New clComPort(prog).SendRec(5, val, 1, New Byte() {0, 1}, 200, 3, c.findFF, 10)
                    Assert.Equal(c.ok, ok)
                    ' A failed call must send exactly 3 requests, matching the 3 passed to
                    ' SendRec. A success must send only one.
                    Assert.Equal(If(ok, 1, 3), requests)
                    ' On failure val keeps its starting {42}. On success it receives the two data
                    ' bytes of the reply, {7, 9}.
                    Assert.Equal(If(ok, New Byte() {7, 9}, New Byte() {42}), val)
                Next
            Finally
                ' Setting done lets the device thread leave its loop after its next read timeout,
                ' so Join returns.
                done = True
                device.Join()
            End Try
        End Using
    End Sub
End Class
