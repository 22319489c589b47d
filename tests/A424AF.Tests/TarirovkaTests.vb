Imports Tarirovka
Imports Xunit

''' <summary>The calibration library's rules: the polynomial trend, the panel's tables, RoundDouble.</summary>
Public Class TarirovkaTests

    <Theory, InlineData(1), InlineData(2), InlineData(3), InlineData(4), InlineData(5)>
    Public Sub PolyTrend_ExactData_GivesItsCoefficientsBack(degree As Integer)
        ' Coefficients 1.5, −1, 4.5, −2, 7.5, −3 up to the degree, alternating in sign and growing
        ' in size.
        Dim c = Enumerable.Range(0, degree + 1).Select(Function(k) If(k Mod 2 = 0, 1.5, -0.5) * (k + 1)).ToArray()
        Dim trend As New cGraph.clPolyTrends
        ' There are degree + 4 exact points for degree + 1 unknowns, so the fit is overdetermined
        ' but still has an exact solution.
        For x = 1 To degree + 4
            trend.Add(x, Enumerable.Range(0, degree + 1).Sum(Function(k) c(k) * x ^ k))
        Next
        Dim r = trend.Execute(degree)
        ' Results come lowest power first, with r(k) belonging to x^k.
        Assert.Equal(degree + 1, r.Length)
        For k = 0 To degree
            Assert.Equal(c(k), r(k), 5)
        Next
    End Sub

    <Fact> Public Sub Table_FillAndDrain_AddRemoveSignsCumulative()
        Run(Sub()
                Using host As New Form, s As New UserControl1
                    host.Controls.Add(s)
                    host.Show()
                    s.AddPoints(10, 100, 200, 300)
                    ' Rows keep each step's own volume while the chart adds them up to 0, 10 and
                    ' 20.
                    Assert.Equal("100/0;200/10;300/10", s.Rows())
                    Assert.Equal("100/0;200/10;300/20", s.Chart())
                    ' btnRem1 drops the last row, which leaves a total of 10.
                    s.Press("btnRem1")
                    Assert.Equal("100/0;200/10", s.Rows())
                    Assert.Equal(10, s.Values.SumCapacity)
                    Using d As New Dialogs(Function(f) DialogResult.No) ' switching mode: save the table? No
                        s.rb_sliv.PerformClick()
                    End Using
                    Assert.Equal("", s.Rows())
                    s.AddPoints(10, 300, 200, 100)
                    ' Drain rows carry negative steps, and the last row, at the lowest frequency,
                    ' is 0; the chart still rises from the lowest frequency.
                    Assert.Equal("300/-10;200/-10;100/0", s.Rows())
                    Assert.Equal("100/0;200/10;300/20", s.Chart())
                    s.Press("btnRem1")
                    ' Removing the last drain row makes 200 the new bottom at 0, so the chart now
                    ' runs 0 and 10 over 200 and 300.
                    Assert.Equal("300/-10;200/0", s.Rows())
                    Assert.Equal("200/0;300/10", s.Chart())
                End Using
            End Sub)
    End Sub

    <Fact> Public Sub ConvertToTable_SkipsWhatItCannotRead()
        Run(Sub()
                Using s As New UserControl1
                    ' Only lines with exactly three numeric tab-separated fields become rows, so
                    ' the header, the "a b" line, the four-field line and the blank line are all
                    ' skipped.
                    Dim t = s.ConvertToTable(String.Join(vbCrLf, "1" & vbTab & "100" & vbTab & "0", "header",
                        "2" & vbTab & "200" & vbTab & "10", "a" & vbTab & "b", "5" & vbTab & "500" & vbTab & "1" & vbTab & "9",
                        "4" & vbTab & "400" & vbTab & "20", ""))
                    Assert.Equal("1/100/0;2/200/10;4/400/20", String.Join(";", t.Rows.Cast(Of DataSet1.tblDataRow).Select(Function(r) r.ID & "/" & r.Freq & "/" & r.Bulk)))
                End Using
            End Sub)
    End Sub

    ''' <summary>Axes from 50 to 150: the point (100, 100) lands mid-plot, the grid lines one step in from the axes.</summary>
    <Fact> Public Sub Chart_NonzeroAxisMinimum_PointsAndGridFromTheMinimum()
        Run(Sub()
                ' Trace: with a 200-pixel plot from x 20 to a bottom at 220, value 100 lands at 20
                ' + (100 − 50) × 2 = 120 both ways, and grid value 60 lands at x 40 and y 200.
                Using host As New Form, g As New cGraph With {.Size = New Size(241, 241), .Xmin = 50, .Xmax = 150, .Ymin = 50, .Ymax = 150}
                    host.ClientSize = New Size(300, 300)
                    host.Controls.Add(g)
                    host.Show()
                    g.AddSeries("G", Color.Red, True, True)
                    g.AddSeriesPoint("G", 100, 100)
                    Dim bmp = DirectCast(g.BackgroundImage, Bitmap)
                    Assert.Equal(Color.Red.ToArgb(), bmp.GetPixel(120, 120).ToArgb()) ' plot 200 x 200 from (20, 220)
                    Assert.Equal(Color.LightGray.ToArgb(), bmp.GetPixel(40, 110).ToArgb()) ' X grid at 60
                    Assert.Equal(Color.LightGray.ToArgb(), bmp.GetPixel(130, 200).ToArgb()) ' Y grid at 60
                End Using
            End Sub)
    End Sub

    <Fact> Public Sub RoundDouble_RoundsMantissaWithDot()
        Run(Sub()
                Using s As New UserControl1
                    ' 1234.5678 keeps two decimals, 0.00123 and 0.0000123456 switch to E notation
                    ' with a two-digit exponent, signs are kept, and zero gives "0".
                    Assert.Equal({"1234.57", "1.23E-05", "1.23E-03", "-1234.57", "-1.23E-05", "-1.23E-03", "0"},
                                 {1234.5678, 0.0000123456, 0.00123, -1234.5678, -0.0000123456, -0.00123, 0}.Select(Function(v) s.RoundDouble(v, 2)))
                End Using
            End Sub)
    End Sub
End Class
