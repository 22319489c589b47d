''' <summary>
''' Fills a side-by-side comparison of two devices' coefficient tables when the form is built. For
''' each index that has a row on the form, the source value goes into the k&lt;i&gt;_ label and the
''' destination value into _k&lt;i&gt;. The r&lt;i&gt; label is then set to a red "!!!" wherever the
''' two values differ. All of this runs in the constructor after InitializeComponent, so the labels
''' already exist.
''' </summary>
Public Class frmVerify
    ''' <summary>
    ''' The destination comes first and the source second, so swapping the arguments swaps the two
    ''' columns.
    ''' </summary>
    Public Sub New(ByVal dest As Device.clDeviceInfo, ByVal sourse As Device.clDeviceInfo)
        InitializeComponent()
        Dim cont As Control()
        ' Rows exist only where an r<i> label is on the form, so the last slot index just covers
        ' them all. A new row needs r<i>, k<i>_ and _k<i> together, or cont(0) fails.
        For i = 0 To Device.clDeviceInfo.nums_koef
            If Me.Controls.ContainsKey("r" & i.ToString) Then
                Select Case i
                    Case 0 To 23
                        cont = Me.Controls.Find("k" & i.ToString & "_", False)
                        ' With "E" format, a value of 1234.5 shows as 1.234500E+003.
                        DirectCast(cont(0), Label).Text = sourse.KOEF(i, True).ToString("E")
                        cont = Me.Controls.Find("_k" & i.ToString, False)
                        DirectCast(cont(0), Label).Text = dest.KOEF(i, True).ToString("E")
                    Case 24 To 32
                        ' Indices 24 to 35 all use default formatting. A row above 35 matches no
                        ' Case, so its k labels are left unfilled but its r label is still
                        ' checked.
                        cont = Me.Controls.Find("k" & i.ToString & "_", False)
                        DirectCast(cont(0), Label).Text = sourse.KOEF(i, True).ToString
                        cont = Me.Controls.Find("_k" & i.ToString, False)
                        DirectCast(cont(0), Label).Text = dest.KOEF(i, True).ToString
                    Case 33
                        cont = Me.Controls.Find("k" & i.ToString & "_", False)
                        DirectCast(cont(0), Label).Text = sourse.KOEF(i, True).ToString
                        cont = Me.Controls.Find("_k" & i.ToString, False)
                        DirectCast(cont(0), Label).Text = dest.KOEF(i, True).ToString
                    Case 34
                        cont = Me.Controls.Find("k" & i.ToString & "_", False)
                        DirectCast(cont(0), Label).Text = sourse.KOEF(i, True).ToString
                        cont = Me.Controls.Find("_k" & i.ToString, False)
                        DirectCast(cont(0), Label).Text = dest.KOEF(i, True).ToString
                    Case 35
                        cont = Me.Controls.Find("k" & i.ToString & "_", False)
                        DirectCast(cont(0), Label).Text = sourse.KOEF(i, True).ToString
                        cont = Me.Controls.Find("_k" & i.ToString, False)
                        DirectCast(cont(0), Label).Text = dest.KOEF(i, True).ToString
                End Select
                ' This compares the raw values, not the shown text, so two values that differ only
                ' past the sixth digit print alike under "E" and are still flagged.
                If sourse.KOEF(i, True) <> dest.KOEF(i, True) Then
                    cont = Me.Controls.Find("r" & i.ToString, False)
                    DirectCast(cont(0), Label).Text = "!!!"
                    DirectCast(cont(0), Label).ForeColor = Drawing.Color.Red
                End If
            End If
        Next

    End Sub
End Class
