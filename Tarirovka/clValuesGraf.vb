' Keeps an ordered list of frequency/capacity pairs that grows only at the end through Add and
' shrinks from the end or all at once. Readers get the total capacity, a typed array copy, and the
' lowest and highest frequency, all computed by scanning the list on each call.
Option Strict On

Public Class clValuesGraf


    Public Structure FCC
        Public Frequency As Double
        Public Capacity As Double
    End Structure
    ''' <summary>
    ''' Holds boxed FCC values; every read casts back with CType, as Option Strict demands.
    ''' </summary>
    Private mVals As ArrayList 'of FCC


    Public ReadOnly Property Count() As Integer
        Get
            Return mVals.Count
        End Get
    End Property


    ''' <summary>
    ''' Returns the new count, so adding to a list of two returns 3.
    ''' </summary>
    Public Function Add(ByVal Frequency As Double, ByVal Capacity As Double) As Integer
        Dim V As New FCC
        V.Capacity = Capacity
        V.Frequency = Frequency
        mVals.Add(V)
        Return mVals.Count
    End Function

    Public Function Remove() As Integer
        ' On an empty list nothing is removed and 0 is returned.
        If mVals.Count > 0 Then mVals.RemoveAt(mVals.Count - 1)
        Return mVals.Count
    End Function

    Public Sub RemoveAll()
        mVals.Clear()
    End Sub


    Public ReadOnly Property SumCapacity() As Double
        Get
            Dim i As Integer
            Dim v As New FCC
            Dim cap As Double = 0
            ' An empty list yields a sum of 0.
            If mVals.Count > 0 Then
                For i = 0 To mVals.Count - 1
                    v = CType(mVals.Item(i), FCC)
                    cap += v.Capacity
                Next
            End If
            Return cap
        End Get
    End Property

    Public ReadOnly Property GetValues() As clValuesGraf.FCC()
        Get
            ' Builds a new array in insertion order, so editing it leaves the list unchanged.
            Return CType(mVals.ToArray(GetType(FCC)), FCC())
        End Get
    End Property


    Public ReadOnly Property GetMinFrequency() As Double
        Get
            ' Precondition: at least one value, since item 0 is read before any count check and an
            ' empty list throws here.
            Dim V As FCC = CType(mVals.Item(0), FCC)
            Dim min As Double = V.Frequency
            Dim cnt As Integer = mVals.Count
            Dim i As Integer
            ' With exactly one value the scan is skipped and that value's frequency is returned.
            If cnt > 1 Then
                For i = 0 To mVals.Count - 1
                    V = CType(mVals.Item(i), FCC)
                    If min > V.Frequency Then min = V.Frequency
                Next
            End If
            Return min
        End Get
    End Property

    Public ReadOnly Property GetMaxFrequency() As Double
        Get
            ' Needs a non-empty list, exactly as GetMinFrequency does.
            Dim V As FCC = CType(mVals.Item(0), FCC)
            Dim max As Double = V.Frequency
            Dim cnt As Integer = mVals.Count
            Dim i As Integer
            If cnt > 1 Then
                For i = 0 To mVals.Count - 1
                    V = CType(mVals.Item(i), FCC)
                    If max < V.Frequency Then max = V.Frequency
                Next
            End If
            Return max
        End Get
    End Property

    Public Sub New()
        mVals = New ArrayList
    End Sub

End Class
