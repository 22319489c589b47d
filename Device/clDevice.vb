' Drives a serial-port device from a WinForms window. Each eCMD operation runs on one background
' thread started by RUN and exchanges frames through comport over the shared SerialPort. Progress
' and the final DialogResult go back to the window's thread through Invoke-wrapped events.
' DetectDevice scans ports for an answer to a text query and builds both device info objects from
' it; ReadAll, VerifyAll, WriteAll and WriteKoef move slot values between the device and those
' objects in frames of up to KOEF_IN_FRAME. The thread field is the busy flag: RUN starts nothing
' while it is set, and each worker clears it before raising EventFinish.
Imports System.Windows.Forms
Imports IOSerial


Partial Public Class clDevice
    Implements IDisposable

    ''' <summary>
    ''' Operations RUN can start; the same value comes back in EventFinish so one handler can tell
    ''' which operation ended.
    ''' </summary>
    Public Enum eCMD
        DetectDevice
        ReadAll
        WriteAll
        VerifyAll
        Simple
        ThreadValuesOnOff
        WriteKoef
    End Enum

    ''' <summary>
    ''' Answer of the last box shown through SubUIMessageBox. It is written on the UI thread and
    ''' read by the worker right after the blocking Invoke returns.
    ''' </summary>
    Public _MessageBoxRezult As DialogResult
#Region "Events Message"

#Region "Finish"
    ''' <summary>
    ''' Raised on the window's thread once at the end of each RUN operation; Rezult is OK on success
    ''' and stays None otherwise.
    ''' </summary>
    Public Event EventFinish(ByVal CMD As eCMD, ByVal Rezult As DialogResult)

    Private Delegate Sub delegatUIFinish(ByVal CMD As eCMD, ByVal Rezult As DialogResult)
    ''' <summary>
    ''' Invoke target used by every worker, so EventFinish handlers run on the UI thread rather than
    ''' the worker thread.
    ''' </summary>
    Private Sub UIFinish(ByVal CMD As eCMD, ByVal Rezult As DialogResult)
        RaiseEvent EventFinish(CMD, Rezult)
    End Sub

#End Region

#Region "Message"
    ''' <summary>
    ''' Address passed as the first argument of each binary SendRec call in this class.
    ''' </summary>
    Public Const AdressZero As Integer = &HFF
    ''' <summary>
    ''' Progress report: text plus count out of max_value. A 40-slot ReadAll reports 0, 16, 32 and
    ''' 40 of 40, then "OK." at 40 of 40.
    ''' </summary>
    Public Event EventMessage(ByVal str As String, ByVal count As Integer, ByVal max_value As Integer)

    Private Delegate Sub delegatUIMessage(ByVal str As String, ByVal count As Integer, ByVal max_value As Integer)
    Private Sub UIMessage(ByVal str As String, ByVal count As Integer, ByVal max_value As Integer)
        RaiseEvent EventMessage(str, count, max_value)
    End Sub

    ''' <summary>
    ''' Called from worker threads. It marshals the event onto mParent's thread with a blocking
    ''' Invoke. The handle and disposed checks come first because Invoke needs a live window handle;
    ''' the inner catch lets the worker carry on if the window closes meanwhile, and the outer one
    ''' only beeps.
    ''' </summary>
    Private Sub SubUIMessage(ByVal val As String, ByVal count As Integer, ByVal max_value As Integer)
        Try
            If mParent.IsHandleCreated Then
                If Not mParent.IsDisposed Then
                    Try
                        mParent.Invoke(New delegatUIMessage(AddressOf UIMessage), val, count, max_value)
                    Catch ex As Exception

                    End Try

                End If

            End If
        Catch ex As Exception
            Beep()
        End Try
    End Sub

    ''' <summary>
    ''' Raised without arguments after new data arrives or after each measurement read; handlers
    ''' read the values from DeviceDevice.
    ''' </summary>
    Public Event EventValues()
    Private Delegate Sub delegatUIValuesEvent()
    Private Sub UIValuesEvent()
        RaiseEvent EventValues()
    End Sub
    Public Event EventChangeStyleProgressBar(val As ProgressBarStyle)

    Private Delegate Sub delegatUIForm(ByVal obj As Object)
    Private Delegate Sub delegatUIMessageBox(ByVal Text As String, ByVal Title As String, ByVal Buttons As MessageBoxButtons, ByVal Icon As MessageBoxIcon)

    Private Sub UIPrigressBarStyle(ByVal obj As Object)
        RaiseEvent EventChangeStyleProgressBar(obj)
    End Sub

#End Region

#End Region

    ''' <summary>
    ''' One port object shared by the detection loop, every worker and comport (which wraps it in
    ''' New). Each worker opens it if needed and closes it before finishing.
    ''' </summary>
    Dim WithEvents serial As System.IO.Ports.SerialPort


    ''' <summary>
    ''' DeviceProgram - используются при чтении и записи настроек на устройство.
    ''' </summary>
    ''' <remarks></remarks>
#Region "variables DeviceProgram"
    ''' <summary>
    ''' Editable copy of the settings; its change flags decide which slots WriteAll sends. Detection
    ''' replaces the object, and its ValueChanged is forwarded as EventValueChanged.
    ''' </summary>
    Public WithEvents DeviceProgram As clDeviceInfo
    Public Event EventValueChanged(ByVal val As Boolean)

    Private Sub DeviceInfo_ValueChanged(ByVal val As Boolean) Handles DeviceProgram.ValueChanged
        RaiseEvent EventValueChanged(val)
    End Sub
#End Region

    ''' <summary>
    ''' DeviceDevice - в этом объекте нужно хранить информацию об устройстве, которое подключено к конфигуратору в настоящий момент
    ''' </summary>
    ''' <remarks></remarks>
#Region "variables DeviceDevice"
    ''' <summary>
    ''' В этом объекте будет хранится текущее устройство
    ''' </summary>
    ''' <remarks></remarks>
    Public DeviceDevice As clDeviceInfo

    ''' <summary>
    ''' Only DoWork_SimpleCmd passes this flag to SendRec; the KOEF frame exchanges always pass
    ''' True.
    ''' </summary>
    Private _find_ff As Boolean = True
    Public WriteOnly Property SetFindFF As Boolean
        Set(value As Boolean)
            _find_ff = value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' The running worker thread, or Nothing when idle; RUN and IsProgress both depend on it being
    ''' cleared at the end of each worker.
    ''' </summary>
    Private thread As System.Threading.Thread = Nothing
    Dim mParent As Form



    ''' <summary>
    ''' Объявление объектов для работы с файлами настроек
    ''' </summary>
    ''' <remarks></remarks>
#Region "variables ReadWriteIni"
    ''' <summary>
    ''' Settings source for the port list choice, the fixed port name and the line parameters
    ''' applied in RUN.
    ''' </summary>
    Private _rw As RWini.clRWini
#End Region

    ''' <summary>
    ''' Performs the framed exchanges over serial and owns the log written throughout this class;
    ''' its two receive events are handled below.
    ''' </summary>
    Public WithEvents comport As clComPort



#Region "Detecting Device"

    ''' <summary>
    ''' Sends the text query "$00M" and, on an answer, builds fresh DeviceProgram and DeviceDevice
    ''' from the same response text. Both therefore start equal, and any earlier edits in
    ''' DeviceProgram are dropped.
    ''' </summary>
    Private Function DoWork_CmdsDetect() As Boolean
        Dim resp As String = Nothing
        comport.log.WriteLine("Поиск датчика")
        If comport.SendRec(resp, "$00M", 300, True, 2, True, True, True, 10, New String() {"!"}) Then
            DeviceProgram = New clDeviceInfo(resp)
            DeviceDevice = New clDeviceInfo(resp)
            comport.log.WriteLine("connect")
            Return True
        End If
        Return False
    End Function


    ''' <summary>
    ''' Tries candidate ports one by one and stops at the first that answers the query; only that
    ''' gives OK. Exceptions for one port are logged and shown, and the next port is tried. Unlike
    ''' the other workers it never asks to reconnect.
    ''' </summary>
    Private Sub DoWork_DetectingDevice()
        Dim count As Integer = 0
        Dim max_value As Integer
        Dim lastError As String = "", rezult As DialogResult = DialogResult.None
        Dim ports As String()

        ' With AUTO_USB every port name the system reports is tried; otherwise only the configured
        ' PORT. With no names the loop is skipped and the result stays None.
        If _rw.AUTO_USB Then
            ports = System.IO.Ports.SerialPort.GetPortNames()
        Else
            ports = New String() {_rw.PORT}
        End If

        max_value = ports.Length

        For Each s As String In ports
            count += 1
            comport.log.WriteLine(s)
            Try
                ' SerialPort refuses a new PortName while open, so the port is closed before it is
                ' renamed.
                If serial.IsOpen Then
                    serial.Close()
                End If
                SubUIMessage(s, count, max_value)
                comport.Port.PortName = s
                If Not serial.IsOpen Then
                    serial.PortName = s
                    serial.Open()
                    lastError = ""
                    '==============================
                    If DoWork_CmdsDetect() = True Then
                        rezult = DialogResult.OK
                        ' Closed before leaving the loop; the found name stays in serial.PortName,
                        ' which later workers reopen without setting it again.
                        serial.Close()
                        Exit For
                    End If
                    '==============================
                    serial.Close()
                End If
            Catch ex As Exception
                comport.log.WriteLine(ex.Message)
                SubUIMessage(s & " - " & ex.Message, count, max_value)
                If serial.IsOpen Then serial.Close()

            End Try
        Next s

        'Вывести сообщение о найденном приборе или его отсутстивии
        thread = Nothing
        ' thread is cleared before the finish event; the Invoke is synchronous, so a handler that
        ' calls RUN from EventFinish can start the next operation at once.
        If mParent.IsHandleCreated Then mParent.Invoke(New delegatUIFinish(AddressOf UIFinish), eCMD.DetectDevice, rezult)
    End Sub

    ''' <summary>
    ''' When the exchange failed, asks a yes/no question on the UI thread. Yes starts detection from
    ''' this worker thread, which works because thread was already cleared.
    ''' </summary>
    Private Sub RequestToReconect(ByVal errcnt As Integer)

        'Запрос на переподключение устройствва
        If errcnt > 0 Then
            SubUIMessageBox("Устройство не ответило на запрос один или более раз! Подключить устройство заново?", "ДУТ Конфигуратор", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If _MessageBoxRezult = DialogResult.Yes Then
                RUN(eCMD.DetectDevice)
            End If
        End If
    End Sub
#End Region

#Region "Simple command with data"
    ''' <summary>
    ''' Правильная обработка MessageBox
    ''' </summary>
    ''' <param name="Text"></param>
    ''' <param name="Title"></param>
    ''' <param name="Buttons"></param>
    ''' <param name="Icon"></param>
    ''' <remarks></remarks>

    Private Sub UIMessageBox(ByVal Text As String, _
                           ByVal Title As String,
                           ByVal Buttons As MessageBoxButtons,
                           ByVal Icon As MessageBoxIcon)

        ' Runs on the UI thread; the answer goes into the field because invoking a Sub returns
        ' nothing to the worker.
        _MessageBoxRezult = MessageBox.Show(Text, Title, Buttons, Icon)
    End Sub

    ''' <summary>
    ''' Presets No so a skipped or failed Invoke reads as declined. It uses the first open form
    ''' rather than mParent; with no open form the index throws, the outer catch beeps and No
    ''' remains.
    ''' </summary>
    Private Sub SubUIMessageBox(ByVal Text As String, _
                           ByVal Title As String,
                           ByVal Buttons As MessageBoxButtons,
                           ByVal Icon As MessageBoxIcon)
        _MessageBoxRezult = DialogResult.No
        Try
            If Application.OpenForms(0).IsHandleCreated Then
                If Not Application.OpenForms(0).IsDisposed Then
                    Try
                        Application.OpenForms(0).Invoke(New delegatUIMessageBox(AddressOf UIMessageBox), Text, Title, Buttons, Icon)
                    Catch ex As Exception

                    End Try

                End If

            End If

        Catch ex As Exception
            Beep()
        End Try

    End Sub

#End Region

    ''' <summary>
    ''' Command byte and payload stored by SetCommand for the next RUN(Simple).
    ''' </summary>
    Private _simple_cmd As Byte
    Private _simple_data As Byte()
    ''' <summary>
    ''' Last answer to a simple command, exposed as RecCommand; starts as a single zero byte.
    ''' </summary>
    Private _rec_cmd() As Byte = {0}

#Region "Events from ComPort"

    ''' <summary>
    ''' Same marshaling pattern as SubUIMessage, but raising EventValues.
    ''' </summary>
    Private Sub SubUIValuesSend()
        Try
            If mParent.IsHandleCreated Then
                If Not mParent.IsDisposed Then
                    Try
                        mParent.Invoke(New delegatUIValuesEvent(AddressOf UIValuesEvent))
                    Catch ex As Exception

                    End Try

                End If

            End If
        Catch ex As Exception
            'Пытаелся обработать исключение после закрытия приложения
            ' но в отладчике не получилось. Так как не нашел как повторить ситуацию.
            'Вывод - надеюсь, что проблема решена.
            Beep()
        End Try
    End Sub

    ''' <summary>
    ''' Binary frames arrive on comport's thread; the payload is not kept, only EventValues is
    ''' raised on the window's thread.
    ''' </summary>
    Private Sub comport_ReceiveBinThread(ByVal values() As Byte) Handles comport.ReceiveBinThread
        'Возможно данные еще нужно преобразовать
        SubUIValuesSend()

    End Sub

    ''' <summary>
    ''' Text frames are cut to value lists: "ABC[1,2]" loses three characters to "[1,2]", the
    ''' brackets turn it into "1,2 ", and splitting on spaces gives "1,2" and "". Text shorter than
    ''' three characters makes Remove throw; the exception is only logged.
    ''' </summary>
    Private Sub comport_ReceiveComand(ByVal value As String) Handles comport.ReceiveComand

        Try
            'Нужно преобразовать данные
            value = value.Remove(0, 3)
            value = value.Replace("[", "")
            value = value.Replace("]", " ")
            Dim s() As String = value.Split(" ")

            Dim ss() As String
            Dim nfi As New Globalization.NumberFormatInfo()
            nfi.NumberDecimalSeparator = "."
            Dim i As Integer = 0
            For Each str As String In s
                ss = str.Split(",")
                Select Case ss.GetUpperBound(0)
                    Case 0

                    Case 1

                    Case 2

                    Case 3

                End Select
                i += 1
            Next

            SubUIValuesSend()
        Catch ex As Exception
            comport.log.WriteLine(ex.Message)
        End Try

    End Sub


#End Region

#Region "Write Read All Devices"

    ''' <summary>
    ''' Sends one arbitrary command with its payload. retrycntMax only serves as the progress
    ''' maximum: the command is shown at 1 of 2 and the outcome at 2 of 2. With no device detected
    ''' nothing is sent, and errcount stays 0, so no reconnect prompt appears.
    ''' </summary>
    Private Sub DoWork_SimpleCmd()
        comport.log.WriteLine("Произвольная команда")
        Dim retrycntMax As Integer = 2
        Dim VAL() As Byte = {0}

        Dim data() As Byte = _simple_data

        Dim cmd As Byte = _simple_cmd
        Dim errcount As Integer = 0
        Dim rezult As DialogResult = DialogResult.None
        Dim count As Integer = 0

        If DeviceProgram.GetTypeDevice <> clDeviceInfo.eDevices.NONE Then
            Try

                count += 1
                SubUIMessage("Запись команды - " & _simple_cmd, count, retrycntMax)
                If Not serial.IsOpen Then
                    serial.Open()
                End If
                Dim ReadOk As Boolean = comport.SendRec(AdressZero, VAL, cmd, data, 1000, 2, _find_ff, 10)

                If ReadOk Then
                    ' RecCommand is updated only on success, so a failed command leaves the
                    ' previous answer in place.
                    _rec_cmd = VAL
                    SubUIMessage("OK.", retrycntMax, retrycntMax)
                Else
                    errcount += 1
                End If
                serial.Close()
                If errcount = 0 Then
                    rezult = DialogResult.OK
                Else
                    SubUIMessage("Ошибка записи команды.", retrycntMax, retrycntMax)
                End If
            Catch ex As Exception
                comport.log.WriteLine(ex.Message)
                SubUIMessage(ex.Message, retrycntMax, retrycntMax)
                errcount += 1
                If serial.IsOpen Then serial.Close()
            End Try
        Else
            SubUIMessage("Ошибка записи команды.", retrycntMax, retrycntMax)
        End If


        'Вывести сообщение о найденном приборе или его отсутстивии
        thread = Nothing
        If mParent.IsHandleCreated Then mParent.Invoke(New delegatUIFinish(AddressOf UIFinish), eCMD.Simple, rezult)
        RequestToReconect(errcount)
    End Sub

    ''' <summary>
    ''' Must be called before RUN(eCMD.Simple). The array reference is stored, not copied, so
    ''' changing it before the worker reads it changes what is sent.
    ''' </summary>
    Public Sub SetCommand(ByVal cmd As Byte, ByVal data() As Byte)
        _simple_cmd = cmd
        _simple_data = data
    End Sub

    Public ReadOnly Property RecCommand() As Byte()
        Get
            Return _rec_cmd
        End Get
    End Property

#End Region

#Region "Read Write Koef"
    ''' <summary>
    ''' Команды обмена слотами KOEF: &amp;H01 чтение {first, count}, &amp;H02 запись {first, count, значения}.
    ''' </summary>
    Private Const CMD_READ_KOEF As Byte = &H1
    Private Const CMD_WRITE_KOEF As Byte = &H2
    ''' <summary>
    ''' Slots per frame. The protocol allows up to 63 (the length is one byte); shorter frames keep
    ''' each answer well inside the timeout at low baud rates and give the progress bar its steps.
    ''' </summary>
    Private Const KOEF_IN_FRAME As Integer = 16

    ''' <summary>
    ''' One read frame: count slots from first go into DeviceDevice without change flags. False when
    ''' no answer of count Singles came.
    ''' </summary>
    Private Function ReadKoefFrame(ByVal first As Integer, ByVal count As Integer) As Boolean
        ' The request is {first, count}, and the answer must hold count Singles in BitConverter's
        ' byte order. For first 16 and count 16, at least 64 bytes are needed, and slot 16+i comes
        ' from bytes 4i to 4i+3; longer answers have their extra bytes ignored. CByte throws above
        ' 255, and the calling worker's Try catches that.
        Dim VAL() As Byte = {0}
        Dim data() As Byte = {CByte(first), CByte(count)}

        If Not comport.SendRec(AdressZero, VAL, CMD_READ_KOEF, data, 1000, 2, True, 10) Then Return False
        If VAL Is Nothing OrElse VAL.Length < count * 4 Then Return False
        For i As Integer = 0 To count - 1
            DeviceDevice.KOEF(first + i, False) = BitConverter.ToSingle(VAL, i * 4)
        Next
        Return True
    End Function

    ''' <summary>
    ''' One write frame with DeviceProgram's slots first to first + count - 1. Once the device
    ''' confirms {first, count}, DeviceDevice gets the same values without change flags and these
    ''' slots' change flags in DeviceProgram are cleared.
    ''' </summary>
    Private Function WriteKoefFrame(ByVal first As Integer, ByVal count As Integer) As Boolean
        ' The payload is 2 + 4·count bytes (upper bound 1 + 4·count). For count 6 that is 26
        ' bytes, with the values at offsets 2, 6, …, 22. Values are taken first so DeviceDevice
        ' later gets exactly what was sent.
        Dim VAL() As Byte = {0}
        Dim values(count - 1) As Single
        Dim data(1 + count * 4) As Byte

        data(0) = CByte(first)
        data(1) = CByte(count)
        For i As Integer = 0 To count - 1
            values(i) = DeviceProgram.KOEF(first + i)
            BitConverter.GetBytes(values(i)).CopyTo(data, 2 + i * 4)
        Next
        If Not comport.SendRec(AdressZero, VAL, CMD_WRITE_KOEF, data, 1000, 2, True, 10) Then Return False
        ' The device must echo first and count in its first two bytes; otherwise neither copy
        ' changes and the slots keep their change flags for the next write.
        If VAL Is Nothing OrElse VAL.Length < 2 OrElse VAL(0) <> first OrElse VAL(1) <> count Then Return False
        For i As Integer = 0 To count - 1
            DeviceDevice.KOEF(first + i, False) = values(i)
            DeviceProgram.Reset(False, first + i)
        Next
        Return True
    End Function

    ''' <summary>
    ''' Reads every slot into DeviceDevice. RUN starts it without an argument for ReadAll and with
    ''' True for VerifyAll; only the finish event differs. The first unanswered frame ends the read.
    ''' </summary>
    Private Sub DoWork_ReadAll(ByVal verify As Object)
        ' verify comes from Thread.Start: Nothing for ReadAll, True for VerifyAll. The read itself
        ' is identical; DeviceProgram's values are not changed.
        Dim cmdFinish As eCMD = eCMD.ReadAll
        Dim text As String = "Чтение настроек"
        If verify IsNot Nothing AndAlso CBool(verify) Then
            cmdFinish = eCMD.VerifyAll
            text = "Проверка настроек"
        End If
        comport.log.WriteLine(text)

        ' The slot count is taken from DeviceProgram, which detection built from the device's
        ' answer.
        Dim size As Integer = DeviceProgram.GetArraySystem(eSYSTEM.SIZE_DEVICE)
        Dim first As Integer = 0
        Dim count As Integer
        Dim errcount As Integer = 0
        Dim rezult As DialogResult = DialogResult.None

        ' Before a device is detected nothing is sent. The result stays None with errcount 0, so
        ' the user is not asked to reconnect.
        If DeviceProgram.GetTypeDevice <> clDeviceInfo.eDevices.NONE Then
            Try
                SubUIMessage(text, 0, size)
                If Not serial.IsOpen Then
                    serial.Open()
                End If
                Do While first < size
                    ' Frame sizing: with size 40 the frames are (0,16), (16,16) and (32,8).
                    count = Math.Min(KOEF_IN_FRAME, size - first)
                    If Not ReadKoefFrame(first, count) Then
                        errcount += 1
                        Exit Do
                    End If
                    first += count
                    SubUIMessage(text, first, size)
                Loop
                ' Closed here on the normal path and in the catch on the exception path, so the
                ' port never stays open after a worker ends.
                serial.Close()
                If errcount = 0 Then
                    rezult = DialogResult.OK
                    SubUIMessage("OK.", size, size)
                Else
                    SubUIMessage("Ошибка чтения настроек.", size, size)
                End If
            Catch ex As Exception
                comport.log.WriteLine(ex.Message)
                SubUIMessage(ex.Message, size, size)
                errcount += 1
                If serial.IsOpen Then serial.Close()
            End Try
        Else
            SubUIMessage("Ошибка чтения настроек.", size, size)
        End If

        thread = Nothing
        If mParent.IsHandleCreated Then mParent.Invoke(New delegatUIFinish(AddressOf UIFinish), cmdFinish, rezult)
        RequestToReconect(errcount)
    End Sub

    ''' <summary>
    ''' Writes DeviceProgram's changed slots: each run of neighbouring changed slots goes out in
    ''' frames of at most KOEF_IN_FRAME. The first unanswered frame ends the write; the slots not
    ''' written keep their change flags.
    ''' </summary>
    Private Sub DoWork_WriteAll()
        comport.log.WriteLine("Запись настроек")
        Dim size As Integer = DeviceProgram.GetArraySystem(eSYSTEM.SIZE_DEVICE)
        Dim first As Integer = 0
        Dim count As Integer
        Dim done As Integer = 0
        ' Progress counts changed slots, not frames, so the bar moves by the number of slots each
        ' frame carried.
        Dim max_value As Integer = 0
        Dim errcount As Integer = 0
        Dim rezult As DialogResult = DialogResult.None

        If DeviceProgram.GetTypeDevice <> clDeviceInfo.eDevices.NONE Then
            Try
                For i As Integer = 0 To size - 1
                    If DeviceProgram.IsChangeKoef(i) Then max_value += 1
                Next
                SubUIMessage("Запись настроек", 0, max_value)
                If Not serial.IsOpen Then
                    serial.Open()
                End If
                ' Runs of changed neighbours are grouped. Flags at 3, 4, 5 and 20 give frames
                ' (3,3) and (20,1) with progress 3 then 4 of 4. Changed slots 0 to 19 give (0,16)
                ' and (16,4). Unchanged slots advance one at a time.
                Do While first < size
                    If DeviceProgram.IsChangeKoef(first) Then
                        count = 1
                        Do While count < KOEF_IN_FRAME AndAlso first + count < size AndAlso DeviceProgram.IsChangeKoef(first + count)
                            count += 1
                        Loop
                        If Not WriteKoefFrame(first, count) Then
                            errcount += 1
                            Exit Do
                        End If
                        done += count
                        SubUIMessage("Запись настроек", done, max_value)
                        first += count
                    Else
                        first += 1
                    End If
                Loop
                serial.Close()
                If errcount = 0 Then
                    rezult = DialogResult.OK
                    SubUIMessage("OK.", max_value, max_value)
                Else
                    SubUIMessage("Ошибка записи настроек.", max_value, max_value)
                End If
            Catch ex As Exception
                comport.log.WriteLine(ex.Message)
                SubUIMessage(ex.Message, max_value, max_value)
                errcount += 1
                If serial.IsOpen Then serial.Close()
            End Try
            ' Each written slot already left DeviceProgram's flags in WriteKoefFrame; DeviceDevice
            ' only mirrors the device, so none of its flags stays set.
            DeviceDevice.Reset(False)
        Else
            SubUIMessage("Ошибка записи настроек.", max_value, max_value)
        End If

        thread = Nothing
        If mParent.IsHandleCreated Then mParent.Invoke(New delegatUIFinish(AddressOf UIFinish), eCMD.WriteAll, rezult)
        RequestToReconect(errcount)
    End Sub

    ''' <summary>
    ''' Writes one sensor's calibration slots 6·i to 6·i+5 and its capacity slot 24+i from
    ''' DeviceProgram, changed or not. sensor is the index 0 to 3 that RUN passes on.
    ''' </summary>
    Private Sub DoWork_WriteKoef(ByVal sensor As Object)
        ' CInt of Nothing is 0, so RUN(WriteKoef) without a value writes the first sensor. For
        ' index 2 the frames are slots 12 to 17, then slot 26.
        Dim idx As Integer = CInt(sensor)
        Dim text As String = "Запись коэффициентов датчика " & (idx + 1).ToString
        comport.log.WriteLine(text)
        Dim max_value As Integer = 7
        Dim errcount As Integer = 0
        Dim rezult As DialogResult = DialogResult.None

        If DeviceProgram.GetTypeDevice <> clDeviceInfo.eDevices.NONE Then
            Try
                SubUIMessage(text, 0, max_value)
                If Not serial.IsOpen Then
                    serial.Open()
                End If
                ' The capacity slot is sent only after the calibration frame is confirmed;
                ' progress shows 6 of 7 between them.
                If WriteKoefFrame(6 * idx, 6) Then
                    SubUIMessage(text, 6, max_value)
                    If Not WriteKoefFrame(24 + idx, 1) Then
                        errcount += 1
                    End If
                Else
                    errcount += 1
                End If
                serial.Close()
                If errcount = 0 Then
                    rezult = DialogResult.OK
                    SubUIMessage("OK.", max_value, max_value)
                Else
                    SubUIMessage("Ошибка записи коэффициентов.", max_value, max_value)
                End If
            Catch ex As Exception
                comport.log.WriteLine(ex.Message)
                SubUIMessage(ex.Message, max_value, max_value)
                errcount += 1
                If serial.IsOpen Then serial.Close()
            End Try
        Else
            SubUIMessage("Ошибка записи коэффициентов.", max_value, max_value)
        End If

        thread = Nothing
        If mParent.IsHandleCreated Then mParent.Invoke(New delegatUIFinish(AddressOf UIFinish), eCMD.WriteKoef, rezult)
        RequestToReconect(errcount)
    End Sub

    ''' <summary>
    ''' Copies every slot of source into dest without change flags; dest's flags stay as they are.
    ''' </summary>
    Public Sub FillDeviceInfo(ByVal source As clDeviceInfo, ByVal dest As clDeviceInfo)
        ' The loop bound comes from source's size only; dest gets values through the flag-free
        ' setter.
        For i As Integer = 0 To source.GetArraySystem(eSYSTEM.SIZE_DEVICE) - 1
            dest.KOEF(i, False) = source.KOEF(i)
        Next
    End Sub

#End Region

#Region "Threads"


#Region "Values"
    ''' <summary>
    ''' Read by the measurement worker on each pass and written from the window. Setting it False
    ''' stops the loop after the current read and pause.
    ''' </summary>
    Private _ThreadValuesStatus As Boolean = False
    Public Property ThreadValuesStatus() As Boolean
        Get
            Return _ThreadValuesStatus
        End Get
        Set(ByVal value As Boolean)
            _ThreadValuesStatus = value
        End Set
    End Property

    ''' <summary>
    ''' Measurement stream: while ThreadValuesStatus stays True, reads the measured frequencies and
    ''' volumes (slots 39 to 46, one frame) into DeviceDevice and tells the window after each read.
    ''' RUN sets ThreadValuesStatus True before the worker starts, so a stop asked for before then
    ''' still holds. The window ends it by setting ThreadValuesStatus False; an unanswered read ends it
    ''' too, with a result that is not OK.
    ''' </summary>
    Private Sub DoWork_ThreadValuesOnOff()
        comport.log.WriteLine("Измерение")
        Dim errcount As Integer = 0
        Dim rezult As DialogResult = DialogResult.None

        If DeviceProgram.GetTypeDevice <> clDeviceInfo.eDevices.NONE Then
            Try
                SubUIMessage("Измерение", 1, 1)
                If Not serial.IsOpen Then
                    serial.Open()
                End If
                Do While ThreadValuesStatus
                    If Not ReadKoefFrame(39, 8) Then
                        errcount += 1
                        Exit Do
                    End If
                    SubUIValuesSend()
                    ' The 200 ms pause, plus the exchange time, sets the measurement rate to at
                    ' most five reads a second.
                    System.Threading.Thread.Sleep(200)
                Loop
                serial.Close()
                If errcount = 0 Then
                    rezult = DialogResult.OK
                    SubUIMessage("Измерение отключено.", 1, 1)
                Else
                    SubUIMessage("Ошибка чтения измерений.", 1, 1)
                End If
            Catch ex As Exception
                comport.log.WriteLine(ex.Message)
                SubUIMessage(ex.Message, 1, 1)
                errcount += 1
                If serial.IsOpen Then serial.Close()
            End Try
        Else
            SubUIMessage("Ошибка чтения измерений.", 1, 1)
        End If
        ' Cleared on every exit path, so the property shows the stream as stopped even after a
        ' failed read or an exception.
        ThreadValuesStatus = False

        thread = Nothing
        If mParent.IsHandleCreated Then mParent.Invoke(New delegatUIFinish(AddressOf UIFinish), eCMD.ThreadValuesOnOff, rezult)
        RequestToReconect(errcount)
    End Sub

#End Region

#Region "Run Threads"
    ''' <summary>
    ''' While a worker runs, the call is dropped without notice; callers can check IsProgress first.
    ''' Line settings are applied on the caller's thread each time. Parity, stop bits and handshake
    ''' are parsed by enum name, so an unknown name in the settings makes Enum.Parse throw here
    ''' before any thread starts.
    ''' </summary>
    Public Sub RUN(ByVal key As eCMD, Optional ByVal value As Object = Nothing)

        If thread Is Nothing Then
            With serial
                .BaudRate = _rw.BAUDRATE
                .DataBits = _rw.DATABITS
                .Parity = System.Enum.Parse(GetType(System.IO.Ports.Parity), _rw.PARITY)
                .StopBits = System.Enum.Parse(GetType(System.IO.Ports.StopBits), _rw.STOPBITS)
                .Handshake = System.Enum.Parse(GetType(System.IO.Ports.Handshake), _rw.HANDSHAKE)
            End With

            Select Case key
                Case eCMD.DetectDevice
                    thread = New System.Threading.Thread(AddressOf DoWork_DetectingDevice)
                    thread.Start()

                Case eCMD.ReadAll
                    thread = New System.Threading.Thread(AddressOf DoWork_ReadAll)
                    thread.Start()

                Case eCMD.VerifyAll
                    thread = New System.Threading.Thread(AddressOf DoWork_ReadAll)
                    thread.Start(True)

                Case eCMD.WriteAll
                    thread = New System.Threading.Thread(AddressOf DoWork_WriteAll)
                    thread.Start()

                Case eCMD.Simple
                    thread = New System.Threading.Thread(AddressOf DoWork_SimpleCmd)
                    thread.Start()

                Case eCMD.ThreadValuesOnOff
                    thread = New System.Threading.Thread(AddressOf DoWork_ThreadValuesOnOff)
                    thread.SetApartmentState(System.Threading.ApartmentState.MTA)
                    ThreadValuesStatus = True
                    thread.Start()

                Case eCMD.WriteKoef
                    thread = New System.Threading.Thread(AddressOf DoWork_WriteKoef)
                    thread.SetApartmentState(System.Threading.ApartmentState.MTA)
                    ' value reaches DoWork_WriteKoef as its sensor index; the other operations
                    ' ignore it.
                    thread.Start(value)
            End Select
        End If

    End Sub
#End Region

    Public ReadOnly Property IsProgress() As Boolean
        Get
            If thread Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
    End Property
#End Region

    ''' <summary>
    ''' The port gets a 32000-byte read buffer. Both device info objects start from empty text until
    ''' detection replaces them, and comport wraps this same port object.
    ''' </summary>
    Public Sub New(parent As Form, rw As RWini.clRWini)

        _rw = rw

        'Set parent 
        mParent = parent
        serial = New System.IO.Ports.SerialPort
        serial.ReadBufferSize = 32000


        'Запись по умолчанию значений
        '--------------------------
        DeviceProgram = New clDeviceInfo("")
        DeviceDevice = New clDeviceInfo("")


        comport = New clComPort(serial)

    End Sub

    ''' <summary>
    ''' Hex text of val cut or padded to len digits: 10 gives "0A", 4660 gives "34", -1 gives
    ''' "FFFFFFFF" cut to "FF".
    ''' </summary>
    Public Function dtohc(ByVal val As Integer, Optional ByVal len As Integer = 2) As String
        Dim s As String = val.ToString("X")
        If s.Length > len Then
            s = s.Substring(s.Length - len)
        ElseIf s.Length < len Then
            s = s.PadLeft(len, "0")
        End If
        Return s
    End Function

#Region "Dispose methods"

    ' Обнаруживает избыточные вызовы
    Private disposedValue As Boolean = False ' Для определения избыточных вызовов

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        ' Disposes comport before the port it wraps, then drops both references; a second call is
        ' skipped by disposedValue. Later calls that use serial or comport then fail on the
        ' Nothing reference.
        If Not Me.disposedValue Then
            If disposing Then
            End If

            comport.Dispose()
            comport = Nothing

            serial.Dispose()
            serial = Nothing
        End If
        Me.disposedValue = True
    End Sub

    ' Код добавлен редактором Visual Basic только для правильной реализации шаблона высвобождаемого класса.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Не изменяйте этот код. Поместите код очистки выше в Dispose(disposing As Boolean).
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

#End Region

End Class
