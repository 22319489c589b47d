Public Class frmFormula

    ''' <summary>
    ''' Lists one line per coefficient, Koef(k) being the factor of x^k, e.g. "x^1 = 0.0123".
    ''' Numbers use "." whatever the culture and keep every digit, so a copied value reads back
    ''' the same. Koef Nothing (no trend calculated yet) leaves the list empty.
    ''' </summary>
    Public Sub New(ByVal koef() As Double, ByVal title As String)

        ' Этот вызов является обязательным для конструктора.
        Me.InitializeComponent()

        Me.Text = title
        If koef IsNot Nothing Then
            Dim lines(koef.Length - 1) As String
            For k As Integer = 0 To koef.Length - 1
                lines(k) = "x^" & k.ToString & " = " & koef(k).ToString("R", System.Globalization.CultureInfo.InvariantCulture)
            Next
            txtKoef.Lines = lines
        End If

    End Sub

End Class
