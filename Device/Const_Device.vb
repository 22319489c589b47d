Namespace BaseTypes
    ''' <summary>
    ''' Slots of clDeviceInfo.KOEF that hold the device switches (FillUI reads the same slots).
    ''' </summary>
    Public Class Const_Device
        ''' <summary>Analog input on (1) or frequency input (0).</summary>
        Public Const STP_LINE2 As Integer = 54
        ''' <summary>UIN value.</summary>
        Public Const STP_LINE4 As Integer = 56
        ''' <summary>Analog output on (1) or frequency output (0).</summary>
        Public Const STP_LINE5 As Integer = 57
        ''' <summary>Output pull-up.</summary>
        Public Const STP_LINE6 As Integer = 58
        ''' <summary>10 V range (1) or 5 V (0).</summary>
        Public Const STP_LINE7 As Integer = 59
        ''' <summary>Input pull-up.</summary>
        Public Const STP_LINE8 As Integer = 60
    End Class
End Namespace
