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

    ' The settings are the lines in the [Settings] section and those before any section header
    ' (a start script may add bare KEY=value lines to the file).

    Private Shared Function IsHeader(ByVal line As String) As Boolean
        Dim t As String = line.Trim()
        Return t.StartsWith("[") AndAlso t.EndsWith("]")
    End Function

    Private Shared Function KeyOf(ByVal line As String) As String
        Dim i As Integer = line.IndexOf("="c)
        If i < 0 Then Return Nothing
        Return line.Substring(0, i).Trim()
    End Function

    ''' <summary>
    ''' The value of key; when the key appears more than once the last line wins.
    ''' </summary>
    Private Shared Function ReadValue(ByVal key As String, ByVal defaultValue As String) As String
        If Not File.Exists(FilePath) Then Return defaultValue
        Dim value As String = defaultValue
        Dim inSection As Boolean = True
        For Each line As String In File.ReadAllLines(FilePath)
            If IsHeader(line) Then
                inSection = String.Equals(line.Trim(), Section, StringComparison.OrdinalIgnoreCase)
            ElseIf inSection AndAlso String.Equals(KeyOf(line), key, StringComparison.OrdinalIgnoreCase) Then
                value = line.Substring(line.IndexOf("="c) + 1).Trim()
            End If
        Next
        Return value
    End Function

    ''' <summary>
    ''' Sets every line of key to the value, or adds the line at the end of the section.
    ''' </summary>
    Private Shared Sub WriteValue(ByVal key As String, ByVal value As String)
        Dim lines As New List(Of String)
        If File.Exists(FilePath) Then lines.AddRange(File.ReadAllLines(FilePath))
        Dim newLine As String = key & "=" & value
        Dim found As Boolean = False
        Dim inSection As Boolean = True
        Dim sectionEnd As Integer = 0
        For i As Integer = 0 To lines.Count - 1
            If IsHeader(lines(i)) Then
                inSection = String.Equals(lines(i).Trim(), Section, StringComparison.OrdinalIgnoreCase)
            ElseIf inSection AndAlso String.Equals(KeyOf(lines(i)), key, StringComparison.OrdinalIgnoreCase) Then
                lines(i) = newLine
                found = True
            End If
            If inSection Then sectionEnd = i + 1
        Next
        If Not found Then
            If lines.Count = 0 Then
                lines.Add(Section)
                lines.Add(newLine)
            Else
                lines.Insert(sectionEnd, newLine)
            End If
        End If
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
