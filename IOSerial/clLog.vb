Imports System.IO

''' <summary>
''' The exchange log: log.txt in the program's folder. Each line starts with the time it was
''' written. Safe to use from several threads.
''' </summary>
Public Class clLog

    Private Const FileName As String = "log.txt"
    Private Shared ReadOnly _lock As New Object

    ''' <summary>
    ''' Appends text to the log file as one timestamped line.
    ''' </summary>
    Public Sub WriteLine(ByVal text As String)
        Dim line As String = DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss.fff") & " " & text & Environment.NewLine
        SyncLock _lock
            File.AppendAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, FileName), line)
        End SyncLock
    End Sub

    ''' <summary>
    ''' The log file's name relative to the program's folder.
    ''' </summary>
    Public ReadOnly Property GetCurentFileNameRW() As String
        Get
            Return FileName
        End Get
    End Property

End Class
