Imports Device
Imports Xunit

''' <summary>The program's rules: the frequency range handlers and frmVerify's marking.</summary>
Public Class ProgramTests

    ''' <summary>Each pair keeps Fmax at least 500 above Fmin, within 100..3000, and stores both slots.</summary>
    <Fact> Public Sub FrequencyRanges_KeepTheGap()
        Run(Sub()
                Using w As New Main("none")
                    ' Each pair is tried in turn: "in" stores slots 29 and 30, and "out" stores
                    ' slots 31 and 32.
                    For Each pair In {Tuple.Create("in", 29), Tuple.Create("out", 31)}
                        Dim fmin = w.C(Of NumericUpDown)("NUD_Fmin_" & pair.Item1), fmax = w.C(Of NumericUpDown)("NUD_Fmax_" & pair.Item1)
                        Dim k = pair.Item2, p = w.Dev.DeviceProgram
                        Dim check = Sub(lo As Integer, hi As Integer)
                                        Assert.Equal({lo, hi}, {CInt(fmin.Value), CInt(fmax.Value)})
                                        Assert.Equal({lo, hi}, {CInt(p.KOEF(k)), CInt(p.KOEF(k + 1))})
                                    End Sub
                        fmax.Value = 1500
                        ' Trace: Fmin 1200 pushes Fmax from 1500 to 1700; Fmin 2600 is capped at
                        ' 2500 so Fmax can reach 3000; Fmax 900 pulls Fmin down to 400; Fmax 550
                        ' would need Fmin 50, below 100, so Fmin becomes 100 and Fmax rises to
                        ' 600.
                        fmin.Value = 1200
                        check(1200, 1700)
                        fmin.Value = 2600
                        check(2500, 3000)
                        fmax.Value = 900
                        check(400, 900)
                        fmax.Value = 550
                        check(100, 600)
                    Next
                End Using
            End Sub)
    End Sub

    <Fact> Public Sub Verify_MarksEveryDifferingRow()
        Run(Sub()
                ' Two blank infos, one used as device and one as program, made to differ in three
                ' slots.
                Dim dev As New clDeviceInfo(""), prog As New clDeviceInfo("")
                prog.KOEF(3) = 1.5F
                prog.KOEF(33) = 2
                dev.KOEF(24) = 80
                Using f As New A_424AF.frmVerify(dev, prog)
                    Dim t = Function(n As String) f.Controls(n).Text
                    ' Rows 3, 33 and 24 differ, whichever side holds the value, and rows 4 and 28
                    ' match.
                    Assert.Equal({"!!!", "!!!", "!!!", "ОК", "ОК"}, {t("r3"), t("r33"), t("r24"), t("r4"), t("r28")})
                    Assert.Equal(Color.Red, f.Controls("r3").ForeColor)
                    ' Slot 3 is shown in "E" format and slots 33 and 24 as plain numbers; the
                    ' "k…_" label holds the program value and the "_k…" label the device value.
                    Assert.Equal({1.5F.ToString("E"), 0F.ToString("E"), "2", "0", "0", "80"}, {t("k3_"), t("_k3"), t("k33_"), t("_k33"), t("k24_"), t("_k24")})
                End Using
            End Sub)
    End Sub
End Class
