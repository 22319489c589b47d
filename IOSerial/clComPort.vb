Imports System.IO.Ports
Imports System.Text
Imports System.Collections.Generic

''' <summary>
''' Request / answer exchange with the device over a serial port that belongs to the caller: the
''' caller opens and closes it, clComPort only writes and reads. Every exchange goes to log.
''' </summary>
Public Class clComPort
    Implements IDisposable

    ''' <summary>Raised with each text line SendRec receives, without its CR.</summary>
    Public Event ReceiveComand(ByVal value As String)
    ''' <summary>Raised with the data bytes of each binary frame with a right checksum that SendRec receives.</summary>
    Public Event ReceiveBinThread(ByVal values() As Byte)

    Private ReadOnly _port As SerialPort
    Private ReadOnly _log As New clLog

    Public Sub New(ByVal serial As SerialPort)
        _port = serial
    End Sub

    ''' <summary>The SerialPort given to New.</summary>
    Public ReadOnly Property Port() As SerialPort
        Get
            Return _port
        End Get
    End Property

    Public ReadOnly Property log() As clLog
        Get
            Return _log
        End Get
    End Property

    ''' <summary>
    ''' Reads what arrives within the remaining time of a try into buf; returns 0 when the time is up.
    ''' </summary>
    Private Function ReadSome(ByVal buf() As Byte, ByVal sw As Stopwatch, ByVal timeout As Integer) As Integer
        Dim remaining As Long = timeout - sw.ElapsedMilliseconds
        If remaining <= 0 Then Return 0
        _port.ReadTimeout = CInt(remaining)
        Try
            Return _port.Read(buf, 0, buf.Length)
        Catch ex As TimeoutException
            Return 0
        End Try
    End Function

    Private Shared Function ToHex(ByVal bytes As IList(Of Byte), ByVal count As Integer) As String
        Dim sb As New StringBuilder
        For i As Integer = 0 To count - 1
            If i > 0 Then sb.Append(" ")
            sb.Append(bytes(i).ToString("X2"))
        Next
        Return sb.ToString()
    End Function

    ''' <summary>
    ''' Text exchange: sends cmd and waits for a line ending in CR that starts with one of answers.
    ''' </summary>
    ''' <param name="resp">The matching line without its CR; left unchanged on failure.</param>
    ''' <param name="cmd">The command text.</param>
    ''' <param name="timeout">Milliseconds each try waits for the answer.</param>
    ''' <param name="sendCR">Send CR after cmd.</param>
    ''' <param name="tries">Number of tries.</param>
    ''' <param name="discardInput">Discard unread input before each try.</param>
    ''' <param name="raiseReceive">Raise ReceiveComand with each line received.</param>
    ''' <param name="writeLog">Write the command, each line received and each failed try to log.</param>
    ''' <param name="pause">Milliseconds between tries.</param>
    ''' <param name="answers">The beginnings of the expected answers.</param>
    ''' <returns>True when an expected line arrived in time. After the last failed try the
    ''' reason goes to log (whatever writeLog is).</returns>
    Public Function SendRec(ByRef resp As String, ByVal cmd As String, ByVal timeout As Integer, ByVal sendCR As Boolean,
                            ByVal tries As Integer, ByVal discardInput As Boolean, ByVal raiseReceive As Boolean,
                            ByVal writeLog As Boolean, ByVal pause As Integer, ByVal answers() As String) As Boolean
        Dim reason As String = "no tries"
        Dim buf(255) As Byte
        For t As Integer = 1 To tries
            If t > 1 Then System.Threading.Thread.Sleep(pause)
            If discardInput Then _port.DiscardInBuffer()
            If sendCR Then
                _port.Write(cmd & vbCr)
            Else
                _port.Write(cmd)
            End If
            If writeLog Then _log.WriteLine("> " & cmd)

            reason = "no answer"
            Dim pending As New StringBuilder
            Dim sw As Stopwatch = Stopwatch.StartNew()
            Do
                Dim n As Integer = ReadSome(buf, sw, timeout)
                If n = 0 Then Exit Do
                pending.Append(_port.Encoding.GetString(buf, 0, n))
                Dim cr As Integer = pending.ToString().IndexOf(vbCr)
                Do While cr >= 0
                    Dim line As String = pending.ToString(0, cr)
                    pending.Remove(0, cr + 1)
                    If writeLog Then _log.WriteLine("< " & line)
                    If raiseReceive Then RaiseEvent ReceiveComand(line)
                    For Each a As String In answers
                        If line.StartsWith(a) Then
                            resp = line
                            Return True
                        End If
                    Next
                    reason = "unexpected answer """ & line & """"
                    cr = pending.ToString().IndexOf(vbCr)
                Loop
            Loop
            If pending.Length > 0 Then reason &= ", unfinished line """ & pending.ToString() & """"
            If writeLog Then _log.WriteLine(cmd & ": try " & t & " of " & tries & " failed: " & reason)
        Next
        _log.WriteLine(cmd & ": failed after " & tries & " tries: " & reason)
        Return False
    End Function

    ''' <summary>
    ''' Binary exchange. Frame both ways: address, command, length n, n data bytes, checksum (low
    ''' byte of the sum of all bytes before it). Each try discards unread input, sends the frame
    ''' and waits timeout milliseconds for the answer; pause milliseconds pass between tries. The
    ''' exchange goes to log.
    ''' </summary>
    ''' <param name="id">Address the frame is sent to.</param>
    ''' <param name="VAL">The answer's data bytes; left unchanged on failure.</param>
    ''' <param name="cmd">Command byte; the answer must carry the same one.</param>
    ''' <param name="data">Data bytes of the request.</param>
    ''' <param name="find_ff">True: an answer from any address is taken. False: the answer's
    ''' address must equal id.</param>
    ''' <returns>True when a right answer arrived in time. An answer that is missing, has a wrong
    ''' checksum, answers another command or (find_ff False) comes from another address fails the
    ''' try; after the last try the reason goes to log.</returns>
    Public Function SendRec(ByVal id As Byte, ByRef VAL() As Byte, ByVal cmd As Byte, ByVal data() As Byte,
                            ByVal timeout As Integer, ByVal tries As Integer, ByVal find_ff As Boolean,
                            ByVal pause As Integer) As Boolean
        Dim frame(data.Length + 3) As Byte
        frame(0) = id
        frame(1) = cmd
        frame(2) = CByte(data.Length)
        Array.Copy(data, 0, frame, 3, data.Length)
        Dim sum As Integer = 0
        For i As Integer = 0 To frame.Length - 2
            sum += frame(i)
        Next
        frame(frame.Length - 1) = CByte(sum And &HFF)

        Dim reason As String = "no tries"
        Dim buf(255) As Byte
        For t As Integer = 1 To tries
            If t > 1 Then System.Threading.Thread.Sleep(pause)
            _port.DiscardInBuffer()
            _port.Write(frame, 0, frame.Length)
            _log.WriteLine("> " & ToHex(frame, frame.Length))

            Dim rx As New List(Of Byte)
            Dim sw As Stopwatch = Stopwatch.StartNew()
            Do Until rx.Count >= 4 AndAlso rx.Count >= 4 + rx(2)
                Dim n As Integer = ReadSome(buf, sw, timeout)
                If n = 0 Then Exit Do
                For i As Integer = 0 To n - 1
                    rx.Add(buf(i))
                Next
            Loop

            If rx.Count = 0 Then
                reason = "no answer"
            ElseIf rx.Count < 4 OrElse rx.Count < 4 + rx(2) Then
                reason = "incomplete answer " & ToHex(rx, rx.Count)
            Else
                Dim size As Integer = 4 + rx(2)
                _log.WriteLine("< " & ToHex(rx, size))
                sum = 0
                For i As Integer = 0 To size - 2
                    sum += rx(i)
                Next
                If (sum And &HFF) <> rx(size - 1) Then
                    reason = "wrong checksum"
                Else
                    Dim answer(rx(2) - 1) As Byte
                    rx.CopyTo(3, answer, 0, answer.Length)
                    RaiseEvent ReceiveBinThread(answer)
                    If rx(1) <> cmd Then
                        reason = "answer to command " & rx(1).ToString("X2")
                    ElseIf Not find_ff AndAlso rx(0) <> id Then
                        reason = "answer from address " & rx(0).ToString("X2")
                    Else
                        VAL = answer
                        Return True
                    End If
                End If
            End If
            _log.WriteLine("try " & t & " of " & tries & " failed: " & reason)
        Next
        _log.WriteLine("command " & cmd.ToString("X2") & ": failed after " & tries & " tries: " & reason)
        Return False
    End Function

    ''' <summary>
    ''' Nothing to release: the port belongs to the caller, who closes and disposes it.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
    End Sub

End Class
