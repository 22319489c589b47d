Imports System.IO
Imports RWini
Imports Xunit

Public Class SettingsTests

    <Fact> Public Sub Settings_DefaultsThenWrittenValuesReadByANewObject()
        ' Deleting the file first makes every property read its default.
        File.Delete(Path.Combine(Base, "settings.ini"))
        Dim rw As New clRWini
        Assert.Equal({"COM1", "9600", "8", "None", "One", "None", "False", "False", "", ""},
                     {rw.PORT, rw.BAUDRATE, rw.DATABITS, rw.PARITY, rw.STOPBITS, rw.HANDSHAKE, rw.AUTO_USB, rw.CONNECT_TO_START, rw.GCF_PATH, rw.BAZA_PATH})
        rw.PORT = "/dev/ttyS3"
        rw.PARITY = "Even"
        rw.PORT = "/dev/ttyS4"
        Dim again As New clRWini
        Assert.Equal({"/dev/ttyS4", "Even", "9600"}, {again.PORT, again.PARITY, again.BAUDRATE})
        ' Rewriting PORT replaces its line in place, so the file has one PORT line before PARITY
        ' and nothing for keys never set.
        Assert.Equal({"[Settings]", "PORT=/dev/ttyS4", "PARITY=Even"}, File.ReadAllLines(Path.Combine(Base, "settings.ini")))
    End Sub
End Class
