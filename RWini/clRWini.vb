Imports System.IO
Imports System.Collections.Generic

''' <summary>
''' The program's settings, kept in settings.ini in the program's folder: one section [Settings]
''' with lines KEY=value, the keys being the property names. Every getter reads the file, every
''' setter writes it at once. A missing file or key gives the default.
''' </summary>
Public Class clRWini

    Private Const FileName As String = "settings.ini"
    Private Const Section As String = "[Settings]"

    Private Shared ReadOnly Property FilePath() As String
        Get
            Return Path.Combine(AppDomain.CurrentDomain.BaseDirectory, FileName)
        End Get
    End Property

#Region "Read / write"

    ''' <summary>
    ''' The value of key; a start script may append lines, so the last line of a key wins.
    ''' </summary>
    Private Shared Function ReadValue(ByVal key As String, ByVal defaultValue As String) As String
        Dim value As String = defaultValue
        If File.Exists(FilePath) Then
            For Each line As String In File.ReadAllLines(FilePath)
                If line.StartsWith(key & "=") Then value = line.Substring(key.Length + 1)
            Next
        End If
        Return value
    End Function

    ''' <summary>
    ''' Sets every line of key to the value, or adds the line at the end of the section.
    ''' </summary>
    Private Shared Sub WriteValue(ByVal key As String, ByVal value As String)
        Dim lines As New List(Of String)
        If File.Exists(FilePath) Then lines.AddRange(File.ReadAllLines(FilePath))
        If lines.Count = 0 Then lines.Add(Section)
        Dim found As Boolean = False
        For i As Integer = 0 To lines.Count - 1
            If lines(i).StartsWith(key & "=") Then
                lines(i) = key & "=" & value
                found = True
            End If
        Next
        If Not found Then lines.Add(key & "=" & value)
        File.WriteAllLines(FilePath, lines.ToArray())
    End Sub

#End Region

#Region "Settings"

    Public Property PORT() As String
        Get
            Return ReadValue("PORT", "COM1")
        End Get
        Set(ByVal value As String)
            WriteValue("PORT", value)
        End Set
    End Property

    Public Property BAUDRATE() As String
        Get
            Return ReadValue("BAUDRATE", "9600")
        End Get
        Set(ByVal value As String)
            WriteValue("BAUDRATE", value)
        End Set
    End Property

    Public Property DATABITS() As String
        Get
            Return ReadValue("DATABITS", "8")
        End Get
        Set(ByVal value As String)
            WriteValue("DATABITS", value)
        End Set
    End Property

    ''' <summary>A System.IO.Ports.Parity member name.</summary>
    Public Property PARITY() As String
        Get
            Return ReadValue("PARITY", "None")
        End Get
        Set(ByVal value As String)
            WriteValue("PARITY", value)
        End Set
    End Property

    ''' <summary>A System.IO.Ports.StopBits member name.</summary>
    Public Property STOPBITS() As String
        Get
            Return ReadValue("STOPBITS", "One")
        End Get
        Set(ByVal value As String)
            WriteValue("STOPBITS", value)
        End Set
    End Property

    ''' <summary>A System.IO.Ports.Handshake member name.</summary>
    Public Property HANDSHAKE() As String
        Get
            Return ReadValue("HANDSHAKE", "None")
        End Get
        Set(ByVal value As String)
            WriteValue("HANDSHAKE", value)
        End Set
    End Property

    ''' <summary>"True" to try every port name, "False" for PORT only.</summary>
    Public Property AUTO_USB() As String
        Get
            Return ReadValue("AUTO_USB", "False")
        End Get
        Set(ByVal value As String)
            WriteValue("AUTO_USB", value)
        End Set
    End Property

    ''' <summary>"True" to detect the device when the program starts.</summary>
    Public Property CONNECT_TO_START() As String
        Get
            Return ReadValue("CONNECT_TO_START", "False")
        End Get
        Set(ByVal value As String)
            WriteValue("CONNECT_TO_START", value)
        End Set
    End Property

    ''' <summary>Folder of the last saved or opened configuration file.</summary>
    Public Property GCF_PATH() As String
        Get
            Return ReadValue("GCF_PATH", "")
        End Get
        Set(ByVal value As String)
            WriteValue("GCF_PATH", value)
        End Set
    End Property

    Public Property BAZA_PATH() As String
        Get
            Return ReadValue("BAZA_PATH", "")
        End Get
        Set(ByVal value As String)
            WriteValue("BAZA_PATH", value)
        End Set
    End Property

#End Region

End Class
