' Identifies a device from an identification string and keeps its 61 numeric settings (KOEF
' slots), each with its own change flag. The constructor finds the device type by substring match
' against sDevices and takes the firmware from the text after the first "/". It then fills the
' list of supported functions and loads factory values through Default. Any flagged KOEF write
' that changes a value marks its slot and the global flag, and SetGlobalChange raises ValueChanged
' on the first open form's thread. SaveConfig writes the type and every slot as KEY=value lines,
' and GetValueForKey reads such lines back.
Imports System.Windows.Forms
Imports RWini
Imports IOSerial
Partial Public Class clDeviceInfo
#Region "public enums"
    Public Enum eDevices As Integer
        NONE
        A_424AF_V1
        A_224F_V1
        A_224A_V1
        A_224S_V1
        A_224AF_V2
        A_224AF_V3
        A_424AAF_V1
        A_224A10
        A_424AF
        A_424D
        A_424D_INV
        A_424UPT
        A_424UPT2
        A_555
        A_330A_C
        A_SU
        VS2_5_10V
        VS2_Dut_input
        UIN
    End Enum
    Public Enum eFunction As Integer
        Отключены
        Частотный_Выход
        Аналоговый_Выход
        USART
        Аналоговый_Вход
    End Enum
    Public Enum eRegimMain As Integer
        None
        Сумматор
    End Enum
#End Region
#Region "device info var"
    Private _name As String
    Private _firmware As String
    ''' <summary>
    ''' Each entry's position equals its eDevices value, so the constructor assigns the matching
    ''' index straight to the enum. Members after A_224A10 have no entry here, so the constructor
    ''' never selects them.
    ''' </summary>
    Private sDevices() As String = {"NONE", "A-424AF_V1", "A-224F_V1", "A-224A_V1", "A-224S_V1", "A-424AF_V2", "A-424AF_V3", "A-424AAF_V1", "A-224A10"}
    ''' <summary>
    ''' Functions the device supports. After Clear it holds the single entry Отключены.
    ''' </summary>
    Private _mfunction() As eFunction
    Private _typedevice As eDevices
    Private _mregims() As eRegimMain
    ''' <summary>
    ''' Highest KOEF index. Arrays declared with it hold nums_koef + 1 = 61 slots.
    ''' </summary>
    Public Const nums_koef As Integer = 60
#End Region
#Region "save&load config"
    ''' <summary>
    ''' Uses one-element arrays instead of empty ones, so GetFunction and GetMainRegims always
    ''' return an array.
    ''' </summary>
    Private Sub Clear()
        _name = ""
        _firmware = ""
        ReDim _mregims(0)
        _mregims(0) = eRegimMain.None
        _typedevice = eDevices.NONE
        ReDim _mfunction(0)
        _mfunction(0) = eFunction.Отключены
    End Sub
    ''' <summary>
    ''' Returns 4 for the first group of types, 2 for the second group, and 0 for NONE and every
    ''' other type.
    ''' </summary>
    Public ReadOnly Property GetFrequencyInputs() As Integer
        Get
            Select Case _typedevice
                Case eDevices.A_424AF_V1, eDevices.A_224AF_V2, eDevices.A_224AF_V3, eDevices.A_424AAF_V1
                    Return 4
                Case eDevices.A_224F_V1, eDevices.A_224A_V1, eDevices.A_224S_V1, eDevices.A_224A10
                    Return 2
                Case Else
                    Return 0
            End Select
        End Get
    End Property
    ''' <summary>
    ''' The first sDevices entry from index 1 that occurs anywhere in value wins, so the order of
    ''' the entries matters. For example, "A-224A10/2.1" matches index 8 and gives A_224A10, the
    ''' name "A-224A10" and the firmware "2.1".
    ''' </summary>
    Public Sub New(ByVal value As String)
        Dim i, indver As Integer
        indver = 1
        i = 0
        Clear()
        [Default]()
        ReDim _mregims(0)
        _mregims(0) = eRegimMain.None
        _typedevice = eDevices.NONE
        For i = 1 To sDevices.GetUpperBound(0)
            If value.Contains(sDevices(i)) Then
                _typedevice = i
                _name = sDevices(i)

                ' The firmware is all the text after the first "/". Without a "/" it is "?".
                indver = value.IndexOf("/")
                If indver <> -1 Then
                    _firmware = value.Substring(indver + 1)
                Else
                    _firmware = "?"
                End If
                Exit For
            End If
        Next
        ' If nothing matched, the loop ends with i = 9. No case handles 9, so _mfunction keeps the
        ' single Отключены entry from Clear.
        Select Case i
            Case eDevices.A_424AF_V1
                ReDim _mfunction(2)
                _mfunction(0) = eFunction.Частотный_Выход
                _mfunction(1) = eFunction.Аналоговый_Выход
                _mfunction(2) = eFunction.USART
            Case eDevices.A_224F_V1
                ReDim _mfunction(0)
                _mfunction(0) = eFunction.Частотный_Выход
            Case eDevices.A_224A_V1
                ReDim _mfunction(0)
                _mfunction(0) = eFunction.Аналоговый_Выход
            Case eDevices.A_224S_V1
                ReDim _mfunction(0)
                _mfunction(0) = eFunction.USART
            Case eDevices.A_224AF_V2
                ReDim _mfunction(2)
                _mfunction(0) = eFunction.Частотный_Выход
                _mfunction(1) = eFunction.Аналоговый_Выход
                _mfunction(2) = eFunction.USART
            Case eDevices.A_224AF_V3
                ReDim _mfunction(3)
                _mfunction(0) = eFunction.Частотный_Выход
                _mfunction(1) = eFunction.Аналоговый_Выход
                _mfunction(2) = eFunction.USART
                _mfunction(3) = eFunction.Аналоговый_Вход
            Case eDevices.A_424AAF_V1
                ReDim _mfunction(2)
                _mfunction(0) = eFunction.Частотный_Выход
                _mfunction(1) = eFunction.Аналоговый_Выход
                _mfunction(2) = eFunction.USART
            Case eDevices.A_224A10
                ReDim _mfunction(0)
                _mfunction(0) = eFunction.Аналоговый_Выход
        End Select
    End Sub
    Public ReadOnly Property GetFunction() As eFunction()
        Get
            Return _mfunction
        End Get
    End Property
    Public ReadOnly Property GetTypeDevice() As eDevices
        Get
            Return _typedevice
        End Get
    End Property
    Public ReadOnly Property GetName() As String
        Get
            Return _name
        End Get
    End Property
    Public ReadOnly Property GetFirmware() As String
        Get
            Return _firmware
        End Get
    End Property
    Public ReadOnly Property GetMainRegims() As eRegimMain()
        Get
            Return _mregims
        End Get
    End Property
#End Region
#Region "testprogram"
    ''' <summary>
    ''' Slot values, indexes 0 to nums_koef. Changes go through KOEF.
    ''' </summary>
    Private _koef(nums_koef) As Single
    Private bGlobalChange As Boolean = False
    ''' <summary>
    ''' Change flags that run parallel to _koef. bGlobalChange records whether any slot is flagged,
    ''' but only Reset recomputes it from these flags.
    ''' </summary>
    Private _bkoef(nums_koef) As Boolean
    Public Event ValueChanged(ByVal val As Boolean)
    Private Delegate Sub delegatUIValueChanged(ByVal val As Boolean)
    Public ReadOnly Property IsChangeGlobal() As Boolean
        Get
            Return bGlobalChange
        End Get
    End Property
    Public ReadOnly Property IsChangeKoef(ByVal idx As Integer) As Boolean
        Get
            Return _bkoef(idx)
        End Get
    End Property
    ''' <summary>
    ''' With idx = -1, sets every flag and the global flag to value. Otherwise it sets one flag and
    ''' makes the global flag the OR of all flags. For example, Reset(False, 5) with only slot 9
    ''' still flagged leaves the global flag True.
    ''' </summary>
    Public Sub Reset(ByVal value As Boolean, Optional ByVal idx As Integer = (-1))
        If idx = (-1) Then
            For i As Integer = 0 To _bkoef.GetUpperBound(0)
                _bkoef(i) = value
            Next
            SetGlobalChange(value)
        Else
            _bkoef(idx) = value
            For Each b As Boolean In _bkoef
                If b Then
                    SetGlobalChange()
                    Return
                End If
            Next
            SetGlobalChange(False)
        End If
    End Sub
    Private Sub UIValueChanged(ByVal val As Boolean)
        RaiseEvent ValueChanged(val)
    End Sub
    ''' <summary>
    ''' Stores the flag first, then raises ValueChanged through Invoke, so handlers run on the UI
    ''' thread of OpenForms(0). It skips raising the event if that form has no handle yet or is
    ''' disposed.
    ''' </summary>
    Private Sub SetGlobalChange(Optional ByVal value As Boolean = True)
        bGlobalChange = value
        Try
            If Not Application.OpenForms.Item(0).IsHandleCreated Then Return
            If Application.OpenForms.Item(0).IsDisposed Then Return
            Try
                ' Invoke waits for the handlers to finish. Any exception from them is swallowed
                ' here.
                Application.OpenForms.Item(0).Invoke(New delegatUIValueChanged(AddressOf UIValueChanged), New Object() {value})
            Catch ex As Exception
            End Try
        Catch ex As Exception
            ' Reached when, for example, no form is open and Item(0) throws. bGlobalChange has
            ' already been updated by then.
            Beep()
        End Try
    End Sub
    ''' <summary>
    ''' Writes "DEVICE=" plus the enum name, then K0 to K60, each on its own line. Any I/O error is
    ''' shown in a message box instead of being thrown.
    ''' </summary>
    Public Sub SaveConfig(ByVal Path As String)
        Dim i As Integer
        ' A fixed "." decimal separator keeps the file the same whatever the current culture is.
        Dim nf As New System.Globalization.NumberFormatInfo
        With nf
            .NumberDecimalSeparator = "."
            .CurrencyGroupSeparator = "."
        End With
        Dim str As String = Nothing
        str &= "DEVICE=" & GetTypeDevice.ToString & vbNewLine
        For i = 0 To _koef.GetUpperBound(0)
            ' The index, "=" and the value, e.g. K0 = 1.5 gives "K0=1.500000E+000".
            str &= "K" & i.ToString & "=" & _koef(i).ToString("E", nf) & vbNewLine
        Next
        Try
            ' FileMode.Create replaces an existing file.
            Using fStr As New System.IO.FileStream(Path, IO.FileMode.Create)
                Dim StreamWriter As New System.IO.StreamWriter(fStr)
                StreamWriter.Write(str)
                StreamWriter.Close()
            End Using
        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message, "Ошибка!", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Returns the text between the first occurrence of key followed by "=" and the next vbNewLine,
    ''' or Nothing if the key is absent. Each value must end with vbNewLine, as SaveConfig writes
    ''' it. For example, key "DEVICE" in "DEVICE=A_224F_V1" plus vbNewLine gives "A_224F_V1".
    ''' </summary>
    Public Function GetValueForKey(ByVal key As String, ByVal parametrs As String) As String
        Dim i, i2 As Integer
        i = parametrs.IndexOf(key & "=")
        If i <> -1 Then
            i = parametrs.IndexOf("=", i) + 1
            i2 = parametrs.IndexOf(vbNewLine, i)
            Return parametrs.Substring(i, i2 - i)
        End If
        Return Nothing
    End Function
    ''' <summary>
    ''' Default property, so obj(i) reads or writes slot i, which must be in 0 to 60. Passing
    ''' isChange = False stores the value without flagging it or raising ValueChanged.
    ''' </summary>
    Public Default Property KOEF(ByVal idx As Integer, Optional ByVal isChange As Boolean = True) As Single
        Get
            Return _koef(idx)
        End Get
        Set(ByVal value As Single)
            ' Writing the value a slot already holds flags nothing. For example, setting slot 29
            ' from 500 to 500 is ignored.
            If value <> _koef(idx) Then
                _koef(idx) = value
                If isChange Then
                    _bkoef(idx) = True
                    SetGlobalChange()
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' Заводские значения: калибровка и объёмы баков 0, переключатели 0, настройки в пределах,
    ''' которые принимают панели окна. Изменённые слоты помечаются по правилу KOEF, так что WriteAll
    ''' затем их отправит.
    ''' </summary>
    Public Sub [Default]()
        ' Калибровка датчиков 1-4 (0-23) и полный объём баков 1-4 (24-27).
        For i As Integer = 0 To 27
            ' On a new instance these slots are already 0, so these writes neither change nor flag
            ' them. The nonzero settings below are flagged.
            KOEF(i) = 0
        Next
        KOEF(28) = 1        ' время измерения (1-255)
        KOEF(29) = 500      ' вход Fmin
        KOEF(30) = 1500     ' вход Fmax (не меньше Fmin + 500)
        KOEF(31) = 500      ' выход Fmin
        KOEF(32) = 1500     ' выход Fmax (не меньше Fmin + 500)
        KOEF(33) = 0        ' протокол ASCII
        KOEF(34) = 0        ' поток данных выключен
        KOEF(35) = 1        ' сетевой адрес
        ' Переключатели устройства.
        For i As Integer = BaseTypes.Const_Device.STP_LINE2 To BaseTypes.Const_Device.STP_LINE8
            KOEF(i) = 0
        Next
    End Sub
    ''' <summary>
    ''' SIZE_DEVICE gives the number of KOEF slots, nums_koef + 1.
    ''' </summary>
    Public Function GetArraySystem(ByVal key As eSYSTEM) As Integer
        ' SIZE_DEVICE is the only key handled. Every other key returns 0.
        Select Case key
            Case eSYSTEM.SIZE_DEVICE
                Return nums_koef + 1
        End Select
        Return 0
    End Function
#End Region
End Class
''' <summary>
''' Величины, которые отдаёт clDeviceInfo.GetArraySystem.
''' </summary>
Public Enum eSYSTEM As Integer
    ''' <summary>Число слотов KOEF.</summary>
    SIZE_DEVICE
End Enum
