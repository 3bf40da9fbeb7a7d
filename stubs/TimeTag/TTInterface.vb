' Stand-in for the time-tagger device library: there is no device here. Each command that would
' reach the device is printed to standard output; Logic counts the time tags of the file that the
' environment variable TIMETAG_TAGS names.
Public Class TTInterface
    Friend ReadOnly Delays(16) As Integer

    Public Sub Open()
        Send("Open")
    End Sub

    Public Sub Close()
        Send("Close")
    End Sub

    ''' <summary>Seconds per delay step.</summary>
    Public Function GetResolution() As Double
        Return 0.00000000015625
    End Function

    Public Function GetFpgaVersion() As Integer
        Return 1
    End Function

    Public Function GetNoInputs() As Integer
        Return 16
    End Function

    Public Sub SetInputThreshold(input As Integer, voltage As Double)
        Send("SetInputThreshold", input, voltage)
    End Sub

    Public Sub SetDelay(input As Integer, steps As Integer)
        Delays(input) = steps
        Send("SetDelay", input, steps)
    End Sub

    Public Sub SetInversionMask(mask As Integer)
        Send("SetInversionMask", mask)
    End Sub

    Friend Shared Sub Send(command As String, ParamArray args As Object())
        Console.WriteLine((command & " " & String.Join(" ", args)).TrimEnd())
    End Sub
End Class
