''' <summary>One test for each job of Form_Main, then the rules that they rest on.</summary>
Public Class FormMainTests
    Implements IDisposable

    ''' <summary>
    ''' Each test stores the form it started here so that Dispose can close it even after a failed
    ''' assertion.
    ''' </summary>
    Private Form As DorreRa.Form_Main

    ''' <summary>
    ''' Settings are shared by every test, so each one begins as a first run with nothing stored.
    ''' </summary>
    Public Sub New()
        ClearSettings()
    End Sub

    ''' <summary>
    ''' The close is answered with OK on any box it opens. WaitFor(True) then rethrows anything a
    ''' handler recorded while the form ran.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        If Form IsNot Nothing AndAlso Not Form.IsDisposed Then CloseAnswered(Form)
        WaitFor(Function() True)
    End Sub

    Private Shared Function Row(ParamArray fields As Object()) As String
        Return String.Join(vbTab, fields)
    End Function

    <Fact>
    Public Sub StartUpShowsStatusAndSendsFirstRunSettings()
        Form = Start()
        Assert.Equal("FPGA Version: 1" & vbNewLine & "Timing Resolution: 1.5625E-10 s" & vbNewLine & "Number of Inputs: 16" & vbNewLine, Form.Display_Status.Text)
        Dim commands = Sent()
        Assert.Equal({"Open", "SwitchLogicMode"}, commands.Take(2))
        For channel = 1 To 16
            Assert.Contains("SetInputThreshold " & channel & " 0.5", commands)
        Next
        ' The default window is 6 steps, which is 0.9375 ns at 0.15625 ns per step.
        Assert.Contains("SetWindowWidth 6", commands)
        Assert.Equal(Row("Ch", "Thr [V]", "Edge", "Del [ns]"), Form.Channel_Set.Lines(0))
        Assert.Equal(Row("16", "0.5", "0", "0"), Form.Channel_Set.Lines(16))
        Assert.Equal("P64: ........ ........", Form.Disp_Pattern_RTF.Lines(63))
    End Sub

    <Fact>
    Public Sub TickShowsSinglesCoincidencesAndTime()
        ' With 0.9375 ns windows, the tags group into events with patterns 3 (100 and 100.5), 5
        ' (300 and 300.9, which is within 0.9375), 2 (500) and 7 (700 to 700.4).
        Form = Start("1,100" & vbLf & "2,100.5" & vbLf & "1,300" & vbLf & "3,300.9" & vbLf & "2,500" & vbLf &
                     "1,700" & vbLf & "2,700.2" & vbLf & "3,700.4" & vbLf)
        Use(Form.Button1)
        Use(Form.Button2)
        ' Pattern 1 requires channels 1 and 2. Pattern 2 requires channel 1 and excludes channel
        ' 3, because the second press of Button3 turns it to False.
        Use(Form.Num_pattern_select, 2)
        Use(Form.Button1)
        Use(Form.Button3)
        Use(Form.Button3)
        Use(Form.Num_count_time, 0.1D)
        WaitFor(Function() Form.Disp_Coinc_Counts.Text.StartsWith("P01"))
        Assert.Equal({"3", "3", "2", "0"}, Form.Disp_singles_counts.Lines.Take(4))
        ' Pattern 1 matches events 3 and 7, giving 2. Pattern 2 matches only event 3, giving 1.
        Assert.Equal({"P01:        2", "P02:        1"}, Form.Disp_Coinc_Counts.Lines.Take(2))
        Assert.InRange(Double.Parse(Form.Disp_actual_time.Text), 0.05, 60)
    End Sub

    <Fact>
    Public Sub TuningOneChannelSendsAndLoadsItsValues()
        Form = Start()
        Use(Form.Num_Chan, 16)
        ' This discards whatever the channel switch printed, so that only the three edits below
        ' are compared.
        Sent()
        Use(Form.Num_Thresh, 1.2D)
        Use(Form.Num_Delay, 0.5D)
        Use(Form.Neg_Edge)
        ' 0.5 ns divided by 0.15625 is 3.2, sent as 3 steps. The negative edge on channel 16 sets
        ' bit 15, giving 32768.
        Assert.Equal({"SetInputThreshold 16 1.2", "SetDelay 16 3", "SetInversionMask 32768"}, Sent())
        Assert.Equal(Row("16", "1.2", "1", "0.46875"), Form.Channel_Set.Lines(16))

        Use(Form.Num_Chan, 1)
        ' Channel 1 still shows its defaults, so the edits stayed with channel 16.
        Assert.Equal({0D, 0.5D, True}, {Form.Num_Delay.Value, Form.Num_Thresh.Value, Form.Pos_Edge.Checked})
        ' Clicking a row of the settings table loads that channel into the controls.
        ClickLine(Form.Channel_Set, 16)
        Assert.Equal({16D, 0.46875D, 1.2D, True}, {Form.Num_Chan.Value, Form.Num_Delay.Value, Form.Num_Thresh.Value, Form.Neg_Edge.Checked})
    End Sub

    <Fact>
    Public Sub AllButtonsSetEveryInput()
        Form = Start()
        Use(Form.Num_Thresh, 1.5D)
        Use(Form.Num_Delay, 2D)
        Use(Form.Neg_Edge)
        Sent()
        Use(Form.Chanel_Set_All)
        Use(Form.set_all_delays)
        Use(Form.Set_all_edges)
        Dim commands = Sent()
        For channel = 1 To 16
            Assert.Contains("SetInputThreshold " & channel & " 1.5", commands)
            Assert.Contains("SetDelay " & channel & " 12", commands)
            ' 2 ns gives 12.8 steps, sent as 12, shown as 12 × 0.15625 = 1.875.
            Assert.Equal(Row(channel.ToString("00"), "1.5", "1", "1.875"), Form.Channel_Set.Lines(channel))
        Next
        ' All 16 negative edges set all 16 bits, giving 65535.
        Assert.Equal("SetInversionMask 65535", commands.Last())
    End Sub

    <Fact>
    Public Sub WindowGoesInStepsAndCountTimeSetsTheInterval()
        Form = Start()
        Sent()
        Use(Form.Num_Coinc_win, 5D)
        Use(Form.Num_count_time, 2.5D)
        ' 5 ns is exactly 32 steps. The count time sends nothing; it only sets the timer interval
        ' in milliseconds.
        Assert.Equal({"SetWindowWidth 32"}, Sent())
        Assert.Equal(2500, Form.Timer1.Interval)
    End Sub

    <Fact>
    Public Sub ChannelButtonsCycleAndSelectingAPatternSetsThem()
        Form = Start()
        Use(Form.Button3)
        Assert.Equal({"True", "P01: ..T..... ........"}, {Form.Button3.Text, Form.Disp_Pattern_RTF.Lines(0)})
        Use(Form.Button3)
        Assert.Equal({"False", "P01: ..X..... ........"}, {Form.Button3.Text, Form.Disp_Pattern_RTF.Lines(0)})
        Use(Form.Button3)
        Assert.Equal({"Off", "P01: ........ ........"}, {Form.Button3.Text, Form.Disp_Pattern_RTF.Lines(0)})

        Use(Form.Button10)
        Use(Form.Num_pattern_select, 5)
        Assert.Equal("Off", Form.Button10.Text)
        Use(Form.Button1)
        Assert.Equal({"P01: ........ .T......", "P05: T....... ........"}, {Form.Disp_Pattern_RTF.Lines(0), Form.Disp_Pattern_RTF.Lines(4)})
        ClickLine(Form.Disp_Pattern_RTF, 0)
        Assert.Equal({"1", "True", "Off"}, {Form.Num_pattern_select.Value.ToString(), Form.Button10.Text, Form.Button1.Text})
    End Sub

    <Fact>
    Public Sub LogsEachTickToTheChosenCsvFile()
        Dim folder = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
        IO.Directory.CreateDirectory(folder)
        Dim first = IO.Path.Combine(folder, "first.csv"), second = IO.Path.Combine(folder, "second.csv")
        Form = Start("1,100" & vbLf)
        ' Clicking the file box opens a save dialog, and SaveAs types the path into it.
        Answering(Sub() ClickLine(Form.Disp_CSV_File, 0), Sub(dialog) SaveAs(dialog, first))
        Assert.Equal(first, Form.Disp_CSV_File.Text)
        Use(Form.Num_count_time, 0.1D)
        Use(Form.Button_Save_Data)
        Assert.StartsWith("Saving", Form.Button_Save_Data.Text)
        ' Clearing the time makes the wait below end only after a fresh tick.
        Form.Disp_actual_time.Text = ""
        WaitFor(Function() Form.Disp_actual_time.Text <> "")
        Use(Form.Button_Save_Data)
        Dim lines = IO.File.ReadAllLines(first)
        Assert.EndsWith("******************* RENVATIX Logic Counter ***********************", lines(0))
        Dim header = lines(1).Split(","c)
        Assert.Equal({"Measurement Interval [s]", "Singles 01[counts]"}, header.Take(2))
        ' The header has one interval column, 16 singles and 64 patterns: 81 fields, the last at
        ' index 80.
        Assert.Equal({"Singles 16[counts]", "Pattern 01[counts]"}, header.Skip(16).Take(2))
        Assert.Equal("Pattern 64[counts]", header(80))
        Dim counts = lines(2).Split(","c)
        Assert.Equal(header.Length, counts.Length)
        Assert.Equal({"1", "0"}, counts.Skip(1).Take(2))
        Assert.Equal("Start Saving Data to CSV", Form.Button_Save_Data.Text)

        ' With no file chosen, starting to save opens the save dialog first.
        Form.Disp_CSV_File.Text = ""
        Answering(Sub() Use(Form.Button_Save_Data), Sub(dialog) SaveAs(dialog, second))
        WaitFor(Function() Form.Disp_actual_time.Text <> "" AndAlso IO.File.Exists(second))
        Use(Form.Button_Save_Data)
        ' Saving was stopped before any tick, so only the title and header lines are there.
        Assert.Equal(2, IO.File.ReadAllLines(second).Length)

        Form.Disp_actual_time.Text = ""
        Use(Form.Button_Save_Data)
        WaitFor(Function() Form.Disp_actual_time.Text <> "")
        ' Closing while saving still leaves whole rows in the file.
        CloseAnswered(Form)
        lines = IO.File.ReadAllLines(second)
        Assert.InRange(lines.Length, 5, 1000)
        Assert.Equal(header.Length, lines.Last().Split(","c).Length)
    End Sub

    <Fact>
    Public Sub ClosingStoresTheSettingsThatTheNextStartSends()
        Form = Start()
        Use(Form.Num_Chan, 2)
        Use(Form.Num_Thresh, 1.1D)
        Use(Form.Num_Delay, 0.3125D)
        Use(Form.Neg_Edge)
        Use(Form.Num_pattern_select, 7)
        Use(Form.Button4)
        Use(Form.Button5)
        Use(Form.Button5)
        Sent()
        CloseAnswered(Form)
        Assert.Equal({"Close"}, Sent())
        ' The stored lists are zero-based: index 1 is channel 2 and index 6 is pattern 7. Button4
        ' sets bit 3, giving 8; Button5 pressed twice excludes bit 4, giving 16.
        Assert.Equal({"1.1", "0.3125", "1", "8", "16"}, {Settings.Setting_Thresh(1), Settings.Setting_Delay(1), Settings.Setting_Polarity(1), Settings.Setting_Patterns_pos(6), Settings.Setting_Patterns_neg(6)})
        Assert.Equal({16, 64}, {Settings.Setting_Delay.Count, Settings.Setting_Patterns_neg.Count})

        Form = Start()
        Dim commands = Sent()
        Assert.Contains("SetInputThreshold 2 1.1", commands)
        ' 0.3125 ns is exactly 2 steps.
        Assert.Contains("SetDelay 2 2", commands)
        Assert.Contains("SetInversionMask 2", commands)
        Assert.Equal(Row("02", "1.1", "1", "0.3125"), Form.Channel_Set.Lines(2))
        Assert.Equal("P07: ...TX... ........", Form.Disp_Pattern_RTF.Lines(6))
    End Sub

    <Fact>
    Public Sub DelaysGoDownToWholeStepsAndEdgesAddUpInTheMask()
        Form = Start()
        Sent()
        Use(Form.Num_Delay, -0.1D)
        ' -0.1 ns is -0.64 steps, which goes down to -1, shown as -0.15625.
        Assert.Equal({"SetDelay 1 -1"}, Sent())
        Assert.Equal(Row("01", "0.5", "0", "-0.15625"), Form.Channel_Set.Lines(1))

        Use(Form.Neg_Edge)
        Use(Form.Num_Chan, 3)
        Use(Form.Neg_Edge)
        Use(Form.Num_Chan, 1)
        Use(Form.Pos_Edge)
        ' Channel 1 negative gives 1. Adding channel 3 gives 1 Or 4 = 5. Returning channel 1 to
        ' positive leaves 4. Distinct drops any repeated mask commands.
        Assert.Equal({"SetInversionMask 1", "SetInversionMask 5", "SetInversionMask 4"}, Sent().Where(Function(c) c.StartsWith("SetInversionMask")).Distinct())
    End Sub
End Class
