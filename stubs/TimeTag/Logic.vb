' Stand-in for the time-tagger device library's logic unit: see TTInterface.vb.
Public Class Logic
    Private ReadOnly Tagger As TTInterface
    Private WindowWidth As Integer
    Private LastRead As Long = Stopwatch.GetTimestamp()
    Private TimeCounter As Long
    ''' <summary>Number of events of each 16-bit pattern, bit n-1 for channel n.</summary>
    Private ReadOnly Events As New Dictionary(Of Integer, Integer)

    Public Sub New(tagger As TTInterface)
        Me.Tagger = tagger
    End Sub

    Public Sub SwitchLogicMode()
        TTInterface.Send("SwitchLogicMode")
    End Sub

    Public Sub SetWindowWidth(steps As Integer)
        WindowWidth = steps
        TTInterface.Send("SetWindowWidth", steps)
    End Sub

    ''' <summary>
    ''' Groups the tags of the TIMETAG_TAGS file, each shifted by its channel's delay, into events:
    ''' an event starts at the earliest tag not yet grouped and takes every later tag within the
    ''' window width of it.
    ''' </summary>
    Public Sub ReadLogic()
        Dim now As Long = Stopwatch.GetTimestamp()
        TimeCounter = (now - LastRead) * 200000000.0 / Stopwatch.Frequency
        LastRead = now
        Events.Clear()
        Dim file As String = Environment.GetEnvironmentVariable("TIMETAG_TAGS")
        If String.IsNullOrEmpty(file) OrElse Not IO.File.Exists(file) Then Return
        Dim stepNs As Double = Tagger.GetResolution() * 1000000000.0
        Dim tags = (From line In IO.File.ReadAllLines(file) Where line.Trim() <> ""
                    Let fields = line.Split(","c), channel = CInt(fields(0))
                    Select channel, time = Double.Parse(fields(1), Globalization.CultureInfo.InvariantCulture) + Tagger.Delays(channel) * stepNs
                    Order By time).ToList()
        Dim first As Integer = 0
        While first < tags.Count
            Dim pattern As Integer = 0
            Dim last As Integer = first
            While last < tags.Count AndAlso tags(last).time - tags(first).time <= WindowWidth * stepNs
                pattern = pattern Or (1 << (tags(last).channel - 1))
                last += 1
            End While
            Events(pattern) = If(Events.ContainsKey(pattern), Events(pattern), 0) + 1
            first = last
        End While
    End Sub

    ''' <summary>Time between the last two ReadLogic calls, in 5 ns ticks.</summary>
    Public Function GetTimeCounter() As Long
        Return TimeCounter
    End Function

    ''' <summary>Events whose pattern holds every bit of pos and no bit of neg.</summary>
    Public Function CalcCount(pos As Integer, neg As Integer) As Integer
        Return Events.Where(Function(e) (e.Key And pos) = pos AndAlso (e.Key And neg) = 0).Sum(Function(e) e.Value)
    End Function

    Public Function CalcCountPos(pos As Integer) As Integer
        Return CalcCount(pos, 0)
    End Function
End Class
