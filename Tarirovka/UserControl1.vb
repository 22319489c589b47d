''' <summary>
''' A Windows Forms control that keeps a table of rows (ID, frequency, volume), shows it in a grid
''' and plots cumulative volume against frequency on CGraph1, in either fill mode (rb_zalivki, flag
''' 1) or drain mode (rb_sliv, flag 0). The add and remove buttons, grid edits, the Val setter and
''' file loading all change Table, then call the refresh method for the current mode, which rebuilds
''' Values from Table and redraws. CalculateTrendAndKoef replots Values with frequencies divided by
''' a factor and fits a trend of degree nudExp1, and Psets and Koef read the fitted result back from
''' CGraph1. The calculate and write buttons only raise events, so a host must handle them. Save and
''' open use a tab-separated text format with a "[1]" header and an optional "sliv" line that
''' selects drain mode on load.
''' </summary>
Public Class UserControl1

    ''' <summary>
    ''' Raised at the end of CalculateTrendAndKoef, whether or not the trend fit succeeded.
    ''' </summary>
    Event ValueChange()
    Event WriteEvent()
    ''' <summary>
    ''' Raised by the calculate button with this control as the argument, so a handler can call
    ''' CalculateTrendAndKoef or read Koef on it.
    ''' </summary>
    Event CalculataKoefEvent(ByVal sender As UserControl1)

    ''' <summary>
    ''' Rows shown in the grid and the only source of every Values rebuild; the Val setter replaces
    ''' this reference.
    ''' </summary>
    Dim Table As New DataSet1.tblDataDataTable
    ''' <summary>
    ''' Rebuilt from Table by each refresh; CalculateTrendAndKoef reads it without rebuilding it.
    ''' </summary>
    Public Values As New clValuesGraf
    ''' <summary>
    ''' Previous visibility, so the VisibleChanged handler redraws only on a change from hidden to
    ''' visible.
    ''' </summary>
    Dim old_visible As Boolean

    ''' <summary>
    ''' Set by the mode radio clicks and by file loading; the save handler uses it to decide whether
    ''' to write the "sliv" line, and the radio handlers use it to decide whether switching mode
    ''' clears Table.
    ''' </summary>
    Public flag As Integer = 1 '1-заправка, 0-сливы

    Public Sub New()

        ' Этот вызов является обязательным для конструктора.
        Me.InitializeComponent()
        Me.DoubleBuffered = True

        Me.SetStyle(ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint Or ControlStyles.DoubleBuffer, True)
        Me.UpdateStyles()


        Table.Clear()
        ' The Val setter repeats this binding whenever it swaps in another table.
        TblDataBindingSource.DataSource = Table
        old_visible = Me.Visible


    End Sub

    ''' <summary>
    ''' Copies every row in table order into Values as (Freq, Bulk), then plots a running sum of the
    ''' capacities in the order GetValues returns them. For example, capacities 0, 5, 5 give points
    ''' at heights 0, 5, 10. The Y axis runs to the total plus one step, in ten divisions: a total
    ''' of 10 with step 5 gives Ymax 15 and StepY 1.5.
    ''' </summary>
    Public Sub RefreshValuesFromTablezZapravka() 'Обновление графика
        Values.RemoveAll()
        For Each Row As DataSet1.tblDataRow In Table
            Values.Add(Row.Freq, Row.Bulk) 'Добавление значений в массив Values для расчета кривой тренда
        Next
        lblItogo.Text = Values.SumCapacity.ToString
        CGraph1.Ymax = Values.SumCapacity + Convert.ToDouble(nudStep1.Value)
        CGraph1.StepY = CGraph1.Ymax / 10
        CGraph1.ClearSeries() 'Очищение списка точек
        CGraph1.AddSeries("Graph1", Color.Red, True, True)

        Dim Full As Single = 0
        For Each point As clValuesGraf.FCC In Values.GetValues 'Добавление точек
            Full += point.Capacity
            CGraph1.AddSeriesPoint("Graph1", point.Frequency, Full)
        Next
        CGraph1.AddChart("Graph1")
        ' Any redraw with data re-enables calculation.
        btnCalculate1.Enabled = True

    End Sub

    ''' <summary>
    ''' Drain rows keep each drained volume as a negative value on the row before it and 0 on the
    ''' last row, so rows are read last to first with the sign flipped. Rows f1, f2, f3 with volumes
    ''' -5, -5, 0 become (f3, 0), (f2, 5), (f1, 5), and the running sum gives 0, 5, 10 from the last
    ''' frequency back.
    ''' </summary>
    Public Sub RefreshValuesFromTablezSliv() 'Обновление графика со сливами
        Dim i As Integer = Table.Count
        Values.RemoveAll()
        ' With zero or one row Values is emptied and the chart and the total are cleared; the
        ' calculate button keeps its previous state.
        If i > 1 Then

            For i = Table.Count - 1 To 0 Step -1
                Dim Row As DataSet1.tblDataRow = Table.Rows(i)
                Values.Add(Row.Freq, -Row.Bulk) 'Добавление значений в массив Values для расчета кривой тренда
            Next
            lblItogo.Text = Values.SumCapacity.ToString
            CGraph1.Ymax = Values.SumCapacity + Convert.ToDouble(nudStep1.Value)
            CGraph1.StepY = CGraph1.Ymax / 10
            CGraph1.ClearSeries() 'Очищение списка точек
            CGraph1.AddSeries("Graph1", Color.Red, True, True)

            Dim Full As Single = 0
            For Each point As clValuesGraf.FCC In Values.GetValues 'Добавление точек
                Full += point.Capacity
                CGraph1.AddSeriesPoint("Graph1", point.Frequency, Full)
            Next
            CGraph1.AddChart("Graph1")
            btnCalculate1.Enabled = True
        Else
            lblItogo.Text = Values.SumCapacity.ToString
            CGraph1.ClearSeries()
        End If
    End Sub

    ''' <summary>
    ''' Formats a number as text with a "." separator. If the default text is already exponential,
    ''' only the mantissa is rounded and the exponent text is kept. A magnitude of 1 or more is
    ''' rounded directly. A magnitude below 1 is multiplied by 10 until it reaches 1, and the count
    ''' becomes a two-digit negative exponent. Zero, and NaN (which fails both comparisons), return
    ''' "0".
    ''' </summary>
    Public Function RoundDouble(ByVal val As Double, ByVal digits As Integer) As String
        Dim i As Integer
        Dim StrNumber As String = val.ToString
        Dim ExpNumber As String = ""
        Dim Nfo As New System.Globalization.NumberFormatInfo
        Nfo.NumberDecimalSeparator = "."
        If val > 0 Then
            i = StrNumber.IndexOf("E")
            If i > 0 Then
                ExpNumber = StrNumber.Substring(i)
                StrNumber = StrNumber.Remove(i)
                StrNumber = Math.Round(Convert.ToDouble(StrNumber), digits).ToString(Nfo) & ExpNumber
                Return StrNumber
            Else
                If Math.Abs(val) >= 1 Then
                    StrNumber = Math.Round(Convert.ToDouble(StrNumber), digits).ToString(Nfo)
                Else
                    ' Example: 0.00123 with digits 2 takes three multiplications, giving tempValue
                    ' about 1.23 and count 3, and so "1.23E-03".
                    Dim count As Integer = 0
                    Dim tempValue As Double = val
                    While Math.Abs(tempValue) < 1
                        tempValue = tempValue * 10
                        count = count + 1
                    End While
                    If count < 10 Then
                        ExpNumber = "-0" + count.ToString
                    Else
                        ExpNumber = "-" + count.ToString
                    End If
                    StrNumber = Math.Round(tempValue, digits).ToString(Nfo) + "E" + ExpNumber
                End If
            End If
        ElseIf val < 0 Then
            i = StrNumber.IndexOf("E")
            If i > 0 Then
                ExpNumber = StrNumber.Substring(i)
                StrNumber = StrNumber.Remove(i)
                StrNumber = Math.Round(Convert.ToDouble(StrNumber), digits).ToString(Nfo) & ExpNumber
                Return StrNumber
            Else
                If Math.Abs(val) >= 1 Then
                    StrNumber = Math.Round(Convert.ToDouble(StrNumber), digits).ToString(Nfo)
                Else
                    Dim count As Integer = 0
                    Dim tempValue As Double = val
                    While Math.Abs(tempValue) < 1
                        tempValue = tempValue * 10
                        count = count + 1
                    End While
                    If count < 10 Then
                        ExpNumber = "-0" + count.ToString
                    Else
                        ExpNumber = "-" + count.ToString
                    End If
                    StrNumber = Math.Round(tempValue, digits).ToString(Nfo) + "E" + ExpNumber
                End If
            End If
        Else
            Return "0"
        End If
        Return StrNumber
    End Function

    ''' <summary>
    ''' A grid edit has already reached Table, so the chart is redrawn for whichever mode is
    ''' checked.
    ''' </summary>
    Private Sub dgv1_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        If rb_zalivki.Checked Then
            RefreshValuesFromTablezZapravka()
        Else
            RefreshValuesFromTablezSliv()
        End If
    End Sub

    ''' <summary>
    ''' Replots the cumulative curve from Values without rebuilding it from Table, placing each
    ''' point at its frequency divided by koef_val, so 2000 with koef_val 2 is plotted at 1000, and
    ''' the default of 1 leaves frequencies unchanged. It then fits a trend of the degree given in
    ''' nudExp1. A failure shows the exception text and then a hint about the degree.
    ''' </summary>
    Public Sub CalculateTrendAndKoef(Optional ByVal koef_val As Single = 1)
        Try
            CGraph1.ClearSeries() 'Очищение списка точек
            CGraph1.AddSeries("Graph1", Color.Red, True, True)
            Dim Full As Single = 0
            For Each point As clValuesGraf.FCC In Values.GetValues
                Full = Full + point.Capacity
                CGraph1.AddSeriesPoint("Graph1", point.Frequency / koef_val, Full)
            Next
            CGraph1.AddChart("Graph1")
            CGraph1.AddTrend("Graph1", Convert.ToInt32(nudExp1.Value))
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            MessageBox.Show("Неверно заданы параметры для расчета линии тренда!. Измените данные или степень линии тренда!", My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
        RaiseEvent ValueChange()
    End Sub

    ''' <summary>
    ''' Does no calculation itself; the work is left to whatever handles CalculataKoefEvent.
    ''' </summary>
    Private Sub btnCalculate1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCalculate1.Click
        RaiseEvent CalculataKoefEvent(Me)
    End Sub

    ''' <summary>
    ''' In fill mode the last row is found by ID equal to Values.Count. This relies on Values
    ''' holding one entry per row and on IDs running 1..n, as btnAdd1 assigns them.
    ''' </summary>
    Private Sub btnRem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRem1.Click
        If rb_zalivki.Checked Then
            If Values.Count > 0 Then
                Dim row As DataSet1.tblDataRow = Table.FindByID(Values.Count) 'Последняя строка таблицы проливок
                Table.RemovetblDataRow(row)
                RefreshValuesFromTablezZapravka()
            End If
        Else
            ' Drain mode removes the last row by position, then sets the new last row's volume to
            ' 0, keeping the rule that the last drain row carries nothing. Volumes -5, -5, 0
            ' become -5, 0.
            If Table.Count > 0 Then
                Dim row As DataSet1.tblDataRow = Table.Rows(Table.Count - 1)
                Table.RemovetblDataRow(row)
                If Table.Count > 0 Then Table.Rows(Table.Count - 1).Item(2) = 0
                RefreshValuesFromTablezSliv()
            End If

        End If


    End Sub

    ''' <summary>
    ''' IDs are assigned as Count+1, and the frequency is taken from lblF1's text, which must parse
    ''' as a Double. In fill mode the first row gets volume 0 and each later row the current step.
    ''' </summary>
    Private Sub btnAdd1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd1.Click
        If rb_zalivki.Checked Then
            If Table.Count > 0 Then
                Table.AddtblDataRow(Table.Count + 1, Convert.ToDouble(lblF1.Text), Convert.ToDouble(nudStep1.Value)) 'Добавление точки современным объемом

            Else
                Table.AddtblDataRow(Table.Count + 1, Convert.ToDouble(lblF1.Text), 0) 'Добавление точки современным объемом

            End If
            RefreshValuesFromTablezZapravka()

        Else

            ' In drain mode the new row gets 0 and the step is written, negated, onto the row
            ' before it. With step 5, three adds give -5, -5, 0.
            If Table.Count > 0 Then

                Table.AddtblDataRow(Table.Count + 1, Convert.ToDouble(lblF1.Text), 0) 'Добавление точки современным объемом
                ' After the add, Count-2 is the row that was last before it.
                Table.Rows(Table.Count - 2).Item(2) = -CDec(nudStep1.Value)
            Else
                Table.AddtblDataRow(Table.Count + 1, Convert.ToDouble(lblF1.Text), 0)
            End If
            RefreshValuesFromTablezSliv()

        End If
    End Sub
    ''' <summary>
    ''' Unlike the other callers, this skips the redraw when Table is empty, so the chart keeps what
    ''' it last showed.
    ''' </summary>
    Public Sub RefreshCurve() 'обновление кривой на форме
        If rb_zalivki.Checked Then
            If Table.Count > 0 Then
                RefreshValuesFromTablezZapravka()
            End If
        Else
            If Table.Count > 0 Then

                RefreshValuesFromTablezSliv()
            End If

        End If
    End Sub
    Private Sub nudExp1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudExp1.Click
    End Sub

    <System.ComponentModel.Category("Мои свойства")> _
    Public Property TxtAxisX() As String
        Get
            Return CGraph1.TextAxisX
        End Get
        Set(ByVal value As String)
            CGraph1.TextAxisX = value
        End Set
    End Property
    ''' <summary>
    ''' Sums Bulk straight from Table, so in drain mode the result is negative (-5, -5, 0 give -10),
    ''' unlike the total shown from Values.
    ''' </summary>
    <System.ComponentModel.Category("Мои свойства")> _
    Public ReadOnly Property GetFullCapacity() As Single
        Get
            Dim f As Single = 0
            For Each Row As DataSet1.tblDataRow In Table.Rows
                f += Row.Bulk
            Next
            Return f
        End Get
    End Property
    <System.ComponentModel.Category("Мои свойства")> _
    Public Property FullBak() As String
        Get
            Return lblFullBack.Text
        End Get
        Set(ByVal value As String)
            lblFullBack.Text = value
        End Set
    End Property
    <System.ComponentModel.Category("Мои свойства")> _
    Public Property Bak() As String
        Get
            Return lblBak1.Text
        End Get
        Set(ByVal value As String)
            lblBak1.Text = value
        End Set
    End Property
    <System.ComponentModel.Category("Мои свойства")> _
    Public Property Freq() As String
        Get
            Return lblF1.Text
        End Get
        Set(ByVal value As String)
            lblF1.Text = value
        End Set
    End Property
    ''' <summary>
    ''' Setting a value outside nudStep1's minimum and maximum throws, as NumericUpDown does.
    ''' </summary>
    <System.ComponentModel.Category("Мои свойства")> _
    Public Property StepBulk() As Decimal
        Get
            Return nudStep1.Value
        End Get
        Set(ByVal value As Decimal)
            nudStep1.Value = value
        End Set
    End Property
    <System.ComponentModel.Category("Мои свойства")> _
    Public Property Exp() As Decimal
        Get
            Return nudExp1.Value
        End Get
        Set(ByVal value As Decimal)
            nudExp1.Value = value
        End Set
    End Property
    <System.ComponentModel.Category("Мои свойства")> _
    Public WriteOnly Property Message() As String
        Set(ByVal value As String)
            lblMessage.Text = value
        End Set
    End Property
    <System.ComponentModel.Category("Мои свойства")> _
    Public Property Temperatura() As String
        Get
            Return Temp.Text
        End Get
        Set(ByVal value As String)
            Temp.Text = value
        End Set
    End Property
    ''' <summary>
    ''' The getter returns the live table. The setter clears the table currently held before taking
    ''' the new reference, so assigning that same table empties it. It then rebinds and redraws in
    ''' the checked mode.
    ''' </summary>
    <System.ComponentModel.Category("Мои свойства")> _
    Public Property Val() As DataSet1.tblDataDataTable
        Get
            Return Table
        End Get
        Set(ByVal value As DataSet1.tblDataDataTable)
            Table.Clear()
            Table = value
            TblDataBindingSource.DataSource = Table
            If rb_zalivki.Checked Then
                RefreshValuesFromTablezZapravka()
            Else
                RefreshValuesFromTablezSliv()
            End If
        End Set
    End Property
    ''' <summary>
    ''' Psets and Koef read the chart CGraph1 holds under the name TrendGraph1. This control itself
    ''' only adds charts named Graph1 and calls AddTrend on Graph1.
    ''' </summary>
    <System.ComponentModel.Category("Мои свойства")> _
    Public ReadOnly Property Psets() As Single(,)
        Get
            Return CGraph1.GetChart("TrendGraph1").Series
        End Get
    End Property
    <System.ComponentModel.Category("Мои свойства")> _
    Public ReadOnly Property Koef() As Double()
        Get
            Return CGraph1.GetChart("TrendGraph1").Koef
        End Get
    End Property

    ''' <summary>
    ''' Shows the fitted coefficients in a modal frmFormula.
    ''' </summary>
    Private Sub btnKoef1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKoef1.Click
        Dim fm As New frmFormula(Koef, "Коэффиценты формулы")
        fm.ShowDialog()
        fm = Nothing
    End Sub

    ''' <summary>
    ''' Redraws when the control becomes visible, because the chart may have missed table changes
    ''' while the control was hidden.
    ''' </summary>
    Private Sub UserControl1_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Not old_visible And Me.Visible Then
            If rb_zalivki.Checked Then
                RefreshValuesFromTablezZapravka()
            Else
                RefreshValuesFromTablezSliv()
            End If
        End If
        old_visible = Me.Visible
    End Sub

    Private Sub СохранитьДанныеПроливокToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles СохранитьДанныеПроливокToolStripMenuItem.Click
        Me.Focus()

        ' The default name comes from the current date and time, with dots and colons replaced by
        ' hyphens.
        Dim FileName As String = Now.ToShortDateString + "_" + Now.ToLongTimeString
        FileName = FileName.Replace(".", "-")
        FileName = FileName.Replace(":", "-")
        SaveFileDialog2.FileName = FileName

        ' The file holds "[1]", a newline, a "sliv" line in drain mode only (chosen by flag, not
        ' by the radio buttons), and then the rows.
        If SaveFileDialog2.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim Str As String
            If flag = 1 Then
                Str = "[1]" & vbNewLine & ConvertToString(Val)
            Else
                Str = "[1]" & vbNewLine & "sliv" & vbNewLine & ConvertToString(Val)

            End If
            Try
                ' Using closes the file also when the write fails. A failed open or write only
                ' shows its message.
                Using fileToWrite As New System.IO.FileStream(SaveFileDialog2.FileName, System.IO.FileMode.Create)
                    Dim writer As New System.IO.StreamWriter(fileToWrite)
                    writer.Write(Str)
                    writer.Close()
                End Using
            Catch ex As Exception
                MessageBox.Show(ex.Message, "ДУТ Конфигуратор", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Writes one line per row as ID, tab, Freq, tab, Bulk, with numbers in current-culture form,
    ''' for example "1&lt;tab&gt;1500&lt;tab&gt;0". ConvertToTable reads the same layout back.
    ''' </summary>
    Public Function ConvertToString(ByVal val As DataSet1.tblDataDataTable) As String
        Dim Str As String = ""
        For Each row As DataSet1.tblDataRow In val.Rows
            With row
                Str = Str & .ID.ToString & vbTab
                Str = Str & .Freq.ToString & vbTab
                Str = Str & .Bulk.ToString & vbNewLine
            End With
        Next
        Return Str
    End Function
    Private Sub ОткрытьДанныеПроливокИзФайлаToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ОткрытьДанныеПроливокИзФайлаToolStripMenuItem.Click
        Me.Focus()
        If OpenFileDialog2.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Try
                Dim fileToRead As System.IO.FileStream
                fileToRead = New System.IO.FileStream(OpenFileDialog2.FileName, System.IO.FileMode.Open, System.IO.FileAccess.Read)
                Dim reader As System.IO.StreamReader
                reader = New System.IO.StreamReader(fileToRead)
                Dim Str As String = reader.ReadToEnd

                reader.Close()
                ' Drain mode is chosen if "sliv" appears anywhere in the file. Setting Checked
                ' does not raise the radio Click handlers, so their column rename, save prompt and
                ' table clearing are not run.
                If Str.IndexOf("sliv") = -1 Then
                    flag = 1
                    rb_zalivki.Checked = True
                    Dim ii As Integer = Str.IndexOf("[1]")
                    ' Skips the three characters of "[1]". If nothing follows, the current table
                    ' is kept. Otherwise, assigning Val redraws in the mode just set.
                    Dim f1 As String = Str.Substring(ii + 3)


                    If f1 = "" Then
                    Else
                        Val = ConvertToTable(f1)
                    End If

                Else
                    flag = 0

                    rb_sliv.Checked = True
                    Dim ii As Integer = Str.IndexOf("sliv")
                    ' Skips the four characters of "sliv", and the rows are parsed from the rest.
                    Dim f2 As String = Str.Substring(ii + 4)

                    If f2 = "" Then
                    Else
                        Val = ConvertToTable(f2)

                    End If

                End If



            Catch ex As Exception

                MessageBox.Show("Файл " + OpenFileDialog2.FileName + " возможно поврежден и не может быть открыт!", "ДУТ Кофигуратор", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' IDs are kept as read from the file rather than renumbered, so btnRem1's fill-mode lookup
    ''' depends on the file's IDs. CInt and CDbl parse with the current culture, matching what
    ''' ConvertToString wrote.
    ''' </summary>
    Public Function ConvertToTable(ByVal val As String) As DataSet1.tblDataDataTable
        Dim DT As New DataSet1.tblDataDataTable

        ' Lines that do not split into exactly three tab-separated fields are skipped, such as
        ' the trailing empty line. A value that fails to parse is passed on to the caller,
        ' whose open handler reports the file as damaged.
        Dim Str() As String = val.Split(ControlChars.NewLine)
        For Each Str1 As String In Str
            Dim Str2() As String = Str1.Split(ControlChars.Tab)
            If Str2.Length = 3 Then
                Dim row As DataSet1.tblDataRow = DT.NewtblDataRow
                row.ID = CInt(Str2(0))
                row.Freq = CDbl(Str2(1))
                row.Bulk = CDbl(Str2(2))
                DT.AddtblDataRow(row)
                Debug.Print("{0} {1} {2}", row.ID, row.Freq, row.Bulk)
            End If
        Next
        Return DT
    End Function

    ''' <summary>
    ''' Reuses the menu handler; the sender and arguments are not read there.
    ''' </summary>
    Private Sub btnOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpen.Click
        ОткрытьДанныеПроливокИзФайлаToolStripMenuItem_Click(ОткрытьДанныеПроливокИзФайлаToolStripMenuItem, Nothing)

    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        СохранитьДанныеПроливокToolStripMenuItem_Click(СохранитьДанныеПроливокToolStripMenuItem, Nothing)
    End Sub

    ''' <summary>
    ''' Writing is left entirely to the WriteEvent handler.
    ''' </summary>
    Private Sub btnWrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWrite.Click
        RaiseEvent WriteEvent()
    End Sub

    ''' <summary>
    ''' Leaving fill mode with rows offers a save, then clears Table whatever the answer, since fill
    ''' rows keep each volume on its own row as a positive value while drain rows keep negated
    ''' volumes on the previous row. Clicking while already in drain mode keeps the table, and the
    ''' redraw then uses the drain layout.
    ''' </summary>
    Private Sub rb_sliv_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rb_sliv.Click
        DataGridView1.Columns(2).HeaderText = "Сливы"


        If flag = 1 Then
            If Table.Count > 0 Then
                If MessageBox.Show("Параметры заливок/сливов были изменены. Сохранить результаты заливок/сливов?", My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    СохранитьДанныеПроливокToolStripMenuItem_Click(СохранитьДанныеПроливокToolStripMenuItem, Nothing)
                End If

            End If
            Table.Clear()

        End If
        flag = 0
        RefreshValuesFromTablezSliv()
    End Sub

    ''' <summary>
    ''' Mirror of rb_sliv_Click for switching into fill mode; a table cleared here leaves the chart
    ''' as it was, because the fill refresh still redraws with no points.
    ''' </summary>
    Private Sub rb_zalivki_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rb_zalivki.Click
        DataGridView1.Columns(2).HeaderText = "Заливки"

        If flag = 0 Then
            If Table.Count > 0 Then
                If MessageBox.Show("Параметры заливок/сливов были изменены. Сохранить результаты заливок/сливов?", My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    СохранитьДанныеПроливокToolStripMenuItem_Click(СохранитьДанныеПроливокToolStripMenuItem, Nothing)
                End If
            End If
            Table.Clear()
        End If
        flag = 1
        RefreshValuesFromTablezZapravka()
    End Sub
End Class
