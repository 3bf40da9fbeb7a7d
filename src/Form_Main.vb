Imports System.IO
Imports System.Text
Imports TimeTag

Public Class Form_Main

    'Last update 21/04/2021

    'Tagger status
    Private myTagger As TTInterface
    Private mylogic As Logic
    Private Resolution As Double
    Private Errors As Integer

    'Channel Information, [Arrays run from 1..16, as command inputs are ]
    Private No_channels As Integer 'Number of channels connected, as received
    Private Ch_Edge(16) As Integer     'edge, 0 = pos. edge, 1 = neg. edge
    Private Ch_Thresh(16) As Double     'Threshold in Volt (MAX= 5.0375 V)
    Private Ch_Delay(16) As Double     'Delay (in ns)

    ' Singles counts
    Private Singles1, Singles2, Coincidences As Integer, Singles As Integer
    Private Single_c(16) As Integer ' Singles Counts data per channel
    ''' <summary>
    ''' Index 0 of these arrays is never used; channels run 1..16 and patterns 1..64.
    ''' </summary>
    Private Coinc_c(64) As Integer ' Coincidence counts data for each pattern
    ''' <summary>
    ''' Bit n-1 stands for channel n in both masks.
    ''' </summary>
    Private Pattern_pos(64) As Integer 'Logic to define pattern, First byte = Channel 08.. 01 = positive logic for edge triggers,
    Private Pattern_neg(64) As Integer 'Second byte = Channels 16..09 , (Binary 0=don't care, 1=active)

    ' Logging info
    Private CSV_file As StreamWriter
    Private CSV_file_text As String
    Dim FPGA_v As Double
    Dim TimerCounter As Double
    Private Sub Channel_Set_Clicked(sender As Object, e As MouseEventArgs) Handles Channel_Set.MouseClick
        Dim kk As Integer
        Dim caretIndex As Integer
        caretIndex = Channel_Set.GetCharIndexFromPosition(e.Location)
        kk = Channel_Set.GetLineFromCharIndex(caretIndex)
        ' Limit to display range....
        If kk < 1 Then
            kk = 1
        End If
        If kk > 16 Then
            kk = 16
        End If
        'Updating setting variables
        Num_Chan.Value = kk
        ' Num_Chan is set first because these assignments fire the delay and threshold handlers,
        ' which act on the channel in Num_Chan.
        Num_Delay.Value = Ch_Delay(kk)
        Num_Thresh.Value = Ch_Thresh(kk)
        If Ch_Edge(kk) = 0 Then
            Pos_Edge.Checked = True
        End If
        If Ch_Edge(kk) = 1 Then
            Neg_Edge.Checked = True
        End If
        channel_display_select(0)
    End Sub

    Private Sub Chanel_Set_All_Click(sender As Object, e As EventArgs) Handles Chanel_Set_All.Click
        Dim jj As Integer
        For jj = 1 To 16
            ' Sets all 16 array slots, not just No_channels like the edge and delay "All" buttons.
            Ch_Thresh(jj) = System.Convert.ToDouble(Num_Thresh.Value)
            myTagger.SetInputThreshold(jj, Ch_Thresh(jj))
        Next

        Channel_Set.Text = Refresh_channel_display(0)
        channel_display_select(0)
    End Sub

    Private Sub Num_Delay_ValueChanged(sender As Object, e As EventArgs) Handles Num_Delay.ValueChanged
        Dim channel As Integer
        Dim mydelay As Double
        channel = System.Convert.ToInt32(Num_Chan.Value)
        'quantizing delay according to FPGA based timing resolution
        mydelay = Math.Floor(System.Convert.ToDouble(Num_Delay.Value) * 0.000000001 / Resolution)
        myTagger.SetDelay(channel, mydelay)
        ' Stores the delay actually applied, 4 steps back to 1.0 ns in the example above, so the
        ' display and saved settings match the hardware.
        Ch_Delay(channel) = mydelay * Resolution / 0.000000001
        Channel_Set.Text = Refresh_channel_display(0)
        channel_display_select(0)
    End Sub

    ''' <summary>
    ''' Only Pos_Edge is wired, but the two radio buttons share a group, so checking either one
    ''' flips Pos_Edge.Checked and both directions land here.
    ''' </summary>
    Private Sub Pos_Edge_CheckedChanged(sender As Object, e As EventArgs) Handles Pos_Edge.CheckedChanged
        Dim kk1, kk2 As Integer
        Dim overall_mask As Integer
        overall_mask = 0

        'work out edge settings for differnet channels to allow for different status
        kk1 = System.Convert.ToInt32(Num_Chan.Value)
        If Pos_Edge.Checked = True Then
            Ch_Edge(kk1) = 0
        End If

        If Neg_Edge.Checked = True Then
            Ch_Edge(kk1) = 1
        End If

        For kk2 = 1 To No_channels
            ' Bit n-1 of the inversion mask is set for each channel n with Ch_Edge = 1, e.g.
            ' channels 1 and 3 negative gives 1 + 4 = 5. Only channels up to No_channels are
            ' included.
            overall_mask = overall_mask + (2 ^ (kk2 - 1)) * Ch_Edge(kk2)
        Next

        ' The mask is sent only once a positive resolution has been read from the tagger;
        ' otherwise only Ch_Edge changes.
        If Resolution > 0 Then
            myTagger.SetInversionMask(overall_mask)
        End If

        Channel_Set.Text = Refresh_channel_display(0)
        channel_display_select(0)
    End Sub

    Private Sub Set_all_edges_Click(sender As Object, e As EventArgs) Handles Set_all_edges.Click
        Dim kk2 As Integer
        Dim overall_mask As Integer

        overall_mask = 0
        'Setting edge array
        For kk2 = 1 To No_channels
            If Pos_Edge.Checked = True Then
                Ch_Edge(kk2) = 0
            End If
            If Neg_Edge.Checked = True Then
                Ch_Edge(kk2) = 1
            End If
            overall_mask = overall_mask + (2 ^ (kk2 - 1)) * Ch_Edge(kk2)
        Next

        'Setting edge mask
        If Resolution > 0 Then
            myTagger.SetInversionMask(overall_mask)
        End If

        Channel_Set.Text = Refresh_channel_display(0)
        channel_display_select(0)
    End Sub

    Private Sub set_all_delays_Click(sender As Object, e As EventArgs) Handles set_all_delays.Click
        Dim kk2 As Integer
        Dim mydelay As Double

        For kk2 = 1 To No_channels
            mydelay = Math.Floor(System.Convert.ToDouble(Num_Delay.Value) * 0.000000001 / Resolution)
            myTagger.SetDelay(kk2, mydelay)
            Ch_Delay(kk2) = mydelay * Resolution / 0.000000001
        Next

        Channel_Set.Text = Refresh_channel_display(0)
        channel_display_select(0)

    End Sub

    ''' <summary>
    ''' One handler for all 16 pattern buttons; generate_pattern takes the channel from the button
    ''' name.
    ''' </summary>
    Private Sub Pattern_Buttons_Click(sender As Object, e As EventArgs) Handles Button16.Click, Button15.Click, Button14.Click, Button13.Click, Button12.Click, Button11.Click, Button10.Click, Button9.Click, Button8.Click, Button7.Click, Button6.Click, Button5.Click, Button4.Click, Button3.Click, Button2.Click, Button1.Click
        generate_pattern(sender)
    End Sub

    Private Sub Num_Coinc_win_ValueChanged(sender As Object, e As EventArgs) Handles Num_Coinc_win.ValueChanged
        Dim mywindow As Integer
        If Timer1.Enabled = True Then
            ' Calculate the formatted window
            mywindow = CInt(Math.Floor(System.Convert.ToDouble(Num_Coinc_win.Value) * 0.000000001 / Resolution))
            mylogic.SetWindowWidth(mywindow)
        End If

    End Sub

    Private Sub Num_count_time_ValueChanged(sender As Object, e As EventArgs) Handles Num_count_time.ValueChanged
        ' Seconds to milliseconds: 0.1 s gives 100 ms and 10000 s gives 10,000,000 ms, which stays
        ' within Int32.
        Timer1.Interval = System.Convert.ToInt32(Math.Floor(Num_count_time.Value * 1000))
    End Sub
    ''' <summary>
    ''' Reads the logic counters once per interval, refreshes both displays and appends one CSV row
    ''' when logging. CountString and CoincString start as Nothing, which VB concatenation treats as
    ''' empty.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        'This should be readout of integration time and singles
        Dim kk1 As Integer
        Dim CountString As String
        Dim CSV_String As String
        Dim CoincString As String
        ' Doing reading the logic status stuff first...
        mylogic.ReadLogic()

        ' The time counter counts 5 ns ticks, e.g. 200,000,000 ticks gives 1.000 s.
        TimerCounter = mylogic.GetTimeCounter() * 0.000000005
        'Displaying time
        Disp_actual_time.Text = TimerCounter.ToString("#.000")

        CSV_String = TimerCounter.ToString & ","

        'Singles:
        For kk1 = 1 To No_channels
            ' A single is a positive pattern with only that channel's bit set, e.g. channel 3 uses
            ' 4.
            Single_c(kk1) = mylogic.CalcCountPos(2 ^ (kk1 - 1))
            CountString = CountString & Single_c(kk1).ToString("######0") & vbNewLine
            CSV_String = CSV_String & Single_c(kk1).ToString & ","
        Next

        Disp_singles_counts.Text = CountString

        'Coincidences:
        For kk1 = 1 To 64
            ' All 64 patterns are read. Undefined ones, with both masks zero, are written as 0 so
            ' each row has 1 + No_channels + 64 fields like the header.
            Coinc_c(kk1) = mylogic.CalcCount(Pattern_pos(kk1), Pattern_neg(kk1))
            If (Pattern_pos(kk1) > 0) Or (Pattern_neg(kk1) > 0) Then
                CoincString = CoincString & "P" & kk1.ToString("00") & ": " & Coinc_c(kk1).ToString("######0").PadLeft(8) & vbNewLine
                CSV_String = CSV_String & Coinc_c(kk1).ToString & ","
            Else
                CSV_String = CSV_String & "0,"
            End If

        Next

        Disp_Coinc_Counts.Text = CoincString

        'Check if logging
        If Button_Save_Data.Text.StartsWith("Saving") = True Then
            CSV_file.WriteLine(CSV_String)
        End If

    End Sub

    Private Sub Disp_Pattern_RTF_Clicked(sender As Object, e As MouseEventArgs) Handles Disp_Pattern_RTF.MouseClick
        Dim caretIndex As Integer
        Dim kk As Integer
        caretIndex = Disp_Pattern_RTF.GetCharIndexFromPosition(e.Location)
        kk = Disp_Pattern_RTF.GetLineFromCharIndex(caretIndex) + 1

        Num_pattern_select.Value = kk
        'set of pattern_select automatically updates the highlighted text
        scroll_select(0)
        'Also setting the push buttons and output status displayed
        set_pattern_buttons(kk)
    End Sub

    Private Sub Num_Thresh_ValueChanged(sender As Object, e As EventArgs) Handles Num_Thresh.ValueChanged
        Dim channel As Integer
        channel = System.Convert.ToInt32(Num_Chan.Value)
        Ch_Thresh(channel) = System.Convert.ToDouble(Num_Thresh.Value)
        myTagger.SetInputThreshold(channel, Ch_Thresh(channel))  'Mapping setting
        Channel_Set.Text = Refresh_channel_display(0)
        channel_display_select(0)
    End Sub


    ''' <summary>
    ''' Runs on Shown, not Load. It opens the tagger, switches to logic mode, then pushes the saved
    ''' settings to the hardware before the timer starts.
    ''' </summary>
    Private Sub Form_Main_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        Dim ChannelDelay As Integer
        Dim jj As Integer

        myTagger = New TTInterface
        myTagger.Open() 'We have to open it even if we don't use it to access status, e.g. to "ping" it or "power on/off"
        'Writing out initial information from hardware
        Resolution = myTagger.GetResolution()
        FPGA_v = myTagger.GetFpgaVersion()
        No_channels = myTagger.GetNoInputs() 'This retrieves the current "virtual number" of channels
        Num_Chan.Maximum = No_channels
        Display_Status.Text = "FPGA Version: " & FPGA_v.ToString() + vbNewLine + "Timing Resolution: " & Resolution.ToString + " s" & vbNewLine & "Number of Inputs: " & No_channels.ToString + vbNewLine
        'Initialising the logic for use:
        mylogic = New Logic(myTagger)

        ' Switch to logic mode----------------------------------------------------------
        mylogic.SwitchLogicMode()

        'Loading in settings and setting up hardware with the correct settings...............
        'Thresholds
        If My.Settings.Setting_Thresh Is Nothing Then
            ' The first run has no saved thresholds; 0.5 V is applied to every channel through the
            ' All button.
            My.Settings.Setting_Thresh = New Specialized.StringCollection
            Num_Thresh.Value = 0.5
            Chanel_Set_All.PerformClick()
        Else
            For jj = 1 To No_channels
                If jj <= My.Settings.Setting_Thresh.Count Then
                    ' Saved strings are converted to Double with the current culture, the same
                    ' culture ToString used when saving.
                    Ch_Thresh(jj) = My.Settings.Setting_Thresh.Item(jj - 1)
                    myTagger.SetInputThreshold(jj, Ch_Thresh(jj))  'Mapping setting
                Else
                    Ch_Thresh(jj) = 0.5
                    myTagger.SetInputThreshold(jj, Ch_Thresh(jj))  'Mapping setting
                End If
            Next

        End If
        'Delays
        If My.Settings.Setting_Delay Is Nothing Then
            My.Settings.Setting_Delay = New Specialized.StringCollection
        Else
            For jj = 1 To No_channels
                If (jj <= My.Settings.Setting_Delay.Count) Then
                    Ch_Delay(jj) = CDbl(My.Settings.Setting_Delay.Item(jj - 1))
                    ' Same step rounding as the delay control. Ch_Delay keeps the saved value, and
                    ' channels with no saved entry keep 0 with no SetDelay call.
                    ChannelDelay = Math.Floor(Ch_Delay(jj) * 0.000000001 / Resolution) 'quantizing delay according to FPGA based timing resolution
                    myTagger.SetDelay(jj, ChannelDelay)  'Mapping setting
                End If
            Next
        End If
        'Polarities
        If My.Settings.Setting_Polarity Is Nothing Then
            My.Settings.Setting_Polarity = New Specialized.StringCollection
        Else
            Dim overall_mask As Integer
            overall_mask = 0
            For jj = 1 To No_channels
                If jj <= My.Settings.Setting_Polarity.Count Then
                    ' Channels without a saved polarity keep 0 (positive edge) and add nothing to
                    ' the mask.
                    Ch_Edge(jj) = My.Settings.Setting_Polarity.Item(jj - 1)
                    overall_mask = overall_mask + (2 ^ (jj - 1)) * Ch_Edge(jj)
                End If
            Next
            'Setting edge mask
            If Resolution > 0 Then
                myTagger.SetInversionMask(overall_mask)
            End If
        End If
        'Patterns
        If My.Settings.Setting_Patterns_neg Is Nothing Then
            My.Settings.Setting_Patterns_neg = New Specialized.StringCollection
            My.Settings.Setting_Patterns_pos = New Specialized.StringCollection
        Else
            For jj = 1 To 64
                ' Expects 64 entries in each pattern collection; closing always writes both
                ' collections together with 64 entries each.
                Pattern_neg(jj) = My.Settings.Setting_Patterns_neg.Item(jj - 1)
                Pattern_pos(jj) = My.Settings.Setting_Patterns_pos.Item(jj - 1)
            Next
        End If
        ' Mahe sure that the window is setup correctly (after any updates to control software)
        mylogic.SetWindowWidth(CInt(Math.Floor(System.Convert.ToDouble(Num_Coinc_win.Value) * 0.000000001 / Resolution)))
        'Read logic a few times and start timer to start it all off
        mylogic.ReadLogic()
        System.Threading.Thread.Sleep(100)
        mylogic.ReadLogic()
        TimerCounter = mylogic.GetTimeCounter() * 0.000000005
        Singles1 = mylogic.CalcCountPos(1)
        Singles2 = mylogic.CalcCountPos(2)
        Coincidences = mylogic.CalcCountPos(3)
        ' Stays disabled until a file is accepted in the save dialog.
        Button_Save_Data.Enabled = False
        ' Enabled last, after all settings are on the hardware.
        Timer1.Enabled = True
        'Updating displays for values (which may be hidden in futuer builds)
        update_pattern_display(0)
        scroll_select(0)
        Channel_Set.Text = Refresh_channel_display(0)
        'Also setting the push buttons and output status displayed
        If Me.Controls.Find("Button1", True).Length > 0 Then
            set_pattern_buttons(Int(Num_pattern_select.Value))
        End If
    End Sub
    Private Sub Num_pattern_select_ValueChanged(sender As Object, e As EventArgs) Handles Num_pattern_select.ValueChanged
        update_pattern_display(0)
        scroll_select(0)

        If Me.Controls.Find("Button1", True).Length > 0 Then
            set_pattern_buttons(Int(Num_pattern_select.Value))
        End If
    End Sub

    Private Sub Form_Main_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        'saving variables on closing program
        Dim jj As Integer
        MsgBox("Thanks for using the counter. Bye")

        ' Orderly closing of hardware (typically closes network connection) - very cruicial
        myTagger.Close()
        ' A log still open is closed, so its buffered rows reach the file.
        If Button_Save_Data.Text.StartsWith("Saving") Then CSV_file.Close()
        'Saving Data init
        For jj = 1 To No_channels
            'Thresholds
            If My.Settings.Setting_Thresh.Count >= jj Then
                My.Settings.Setting_Thresh.Item(jj - 1) = Ch_Thresh(jj).ToString
            Else
                My.Settings.Setting_Thresh.Add(Ch_Thresh(jj).ToString)
            End If
            'Delays
            If My.Settings.Setting_Delay.Count >= jj Then
                My.Settings.Setting_Delay.Item(jj - 1) = Ch_Delay(jj).ToString
            Else
                My.Settings.Setting_Delay.Add(Ch_Delay(jj).ToString)
            End If
            'Polarities
            If My.Settings.Setting_Polarity.Count >= jj Then
                My.Settings.Setting_Polarity.Item(jj - 1) = Ch_Edge(jj).ToString
            Else
                My.Settings.Setting_Polarity.Add(Ch_Edge(jj).ToString)
            End If
        Next
        'Patterns
        For jj = 1 To 64
            ' Pattern_pos's count decides for both pattern collections, since they are always
            ' written together.
            If My.Settings.Setting_Patterns_pos.Count >= 64 Then
                My.Settings.Setting_Patterns_pos.Item(jj - 1) = Pattern_pos(jj).ToString
                My.Settings.Setting_Patterns_neg.Item(jj - 1) = Pattern_neg(jj).ToString
            Else
                My.Settings.Setting_Patterns_pos.Add(Pattern_pos(jj).ToString)
                My.Settings.Setting_Patterns_neg.Add(Pattern_neg(jj).ToString)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Assigning the stored values fires the delay and threshold handlers, which send them to the
    ''' tagger again for this channel. Values must lie within each control's Minimum and Maximum, or
    ''' the assignment throws.
    ''' </summary>
    Private Sub Num_Chan_ValueChanged(sender As Object, e As EventArgs) Handles Num_Chan.ValueChanged
        Dim channel As Integer


        channel = Num_Chan.Value
        'Updating setting variables
        Num_Delay.Value = Ch_Delay(channel)
        Num_Thresh.Value = Ch_Thresh(channel)

        ' If the stored edge matches the radio button already checked, no CheckedChanged fires.
        If Ch_Edge(channel) = 0 Then
            Pos_Edge.Checked = True
        End If
        If Ch_Edge(channel) = 1 Then
            Neg_Edge.Checked = True
        End If

        Channel_Set.Text = Refresh_channel_display(0)

        channel_display_select(0)

    End Sub

    Private Sub Button_Save_Data_Click(sender As Object, e As EventArgs) Handles Button_Save_Data.Click
        Dim CSV_header As String

        If Button_Save_Data.Text.StartsWith("Start") Then
            ' An empty path opens the file dialog first; FileOk sets Disp_CSV_File.Text before the
            ' file is opened. The timer ticks on during the dialog: the button says Saving only after it.
            If Disp_CSV_File.Text = "" Then Disp_CSV_File_Clicked(sender, e)
            Button_Save_Data.Text = "Saving.... CLICK to stop"
            Button_Save_Data.BackColor = Drawing.Color.Purple
            Disp_CSV_File.Enabled = False


            ' Opened in append mode, so each start adds another banner and header to the same
            ' file.
            CSV_file = My.Computer.FileSystem.OpenTextFileWriter(Disp_CSV_File.Text, True)
            CSV_file.WriteLine(DateAndTime.DateString & "," & DateAndTime.TimeString & ", " & "******************* RENVATIX Logic Counter ***********************")
            CSV_header = "Measurement Interval [s]" & ","
            For ii As Integer = 1 To No_channels
                CSV_header = CSV_header & "Singles " & ii.ToString("00") & "[counts]" & ","
            Next
            For ii As Integer = 1 To 64
                CSV_header = CSV_header & "Pattern " & ii.ToString("00") & "[counts]" & ","
            Next
            CSV_file.WriteLine(CSV_header)

        Else
            Button_Save_Data.Text = "Start Saving Data to CSV"
            Button_Save_Data.BackColor = Drawing.Color.LightGray()
            CSV_file.Close()
            Disp_CSV_File.Enabled = True
        End If
    End Sub



    Private Sub Disp_CSV_File_Clicked(sender As Object, e As EventArgs) Handles Disp_CSV_File.MouseClick
        Dim CSV_File_Window As System.Windows.Forms.SaveFileDialog
        CSV_File_Window = SaveFileDialog1
        CSV_File_Window.Title = "Please Select a File"
        CSV_File_Window.FileName = Disp_CSV_File.Text
        CSV_File_Window.Filter = "Comma Seperated Values (*.csv)|*.csv|All Files (*.*)|*.*"
        CSV_File_Window.ShowDialog()

    End Sub
    Private Sub select_CSV_file2(sender As Object, e As EventArgs) Handles SaveFileDialog1.FileOk
        Disp_CSV_File.Text = SaveFileDialog1.FileName.ToString
        If SaveFileDialog1.CheckPathExists = True Then Button_Save_Data.Enabled = True Else Button_Save_Data.Enabled = False
    End Sub

    Public Function Refresh_channel_display(k As Integer) As String
        Dim orig_text As String
        Dim jj As Integer
        orig_text = "Ch" & vbTab & "Thr [V]" & vbTab & "Edge" & vbTab & "Del [ns]" & vbNewLine

        For jj = 1 To No_channels
            orig_text = orig_text & jj.ToString("00") & vbTab & Ch_Thresh(jj).ToString & vbTab & Ch_Edge(jj).ToString("0") & vbTab & Ch_Delay(jj).ToString & vbNewLine
        Next
        'Set
        Refresh_channel_display = orig_text

    End Function

    Public Function generate_pattern(element As Object) As Integer
        ' Under development -> need to use 16 bit pattern to implement OR functions in a much faster manner

        Dim state, myname As String
        Dim pattern_no, channel_no As Integer
        myname = CallByName(element, "name", CallType.Get)
        state = CallByName(element, "text", CallType.Get)

        pattern_no = System.Convert.ToInt32(Num_pattern_select.Value)
        'channel_no can't be parsed directly as there might also be control elements in the main windows
        Dim Matches As System.Text.RegularExpressions.Match = System.Text.RegularExpressions.Regex.Match(myname, "\d+")
        If Matches.Success Then
            ' The first digits in the control name give the channel, e.g. Button3 gives 3 and bit
            ' 2.
            channel_no = Matches.Groups.Item(0).Value - 1
        End If
        ' Choose the state to change the control elements to.

        If state = "False" Then
            CallByName(element, "text", CallType.Set, "Off")
            CallByName(element, "BackColor", CallType.Set, Color.LightGray)
            'modify pattern (values are cummulative)
            Pattern_pos(pattern_no) = Pattern_pos(pattern_no) And (Not 2 ^ channel_no)
            Pattern_neg(pattern_no) = Pattern_neg(pattern_no) And (Not 2 ^ channel_no)
        ElseIf state = "Off" Then
            CallByName(element, "text", CallType.Set, "True")
            CallByName(element, "BackColor", CallType.Set, Color.Green)
            'modify pattern (values are cummulative)
            Pattern_pos(pattern_no) = Pattern_pos(pattern_no) Or (2 ^ channel_no)
            Pattern_neg(pattern_no) = Pattern_neg(pattern_no) And (Not 2 ^ channel_no)
        ElseIf state = "True" Then
            CallByName(element, "text", CallType.Set, "False")
            CallByName(element, "BackColor", CallType.Set, Color.Red)
            'modify pattern (values are cummulative)
            Pattern_pos(pattern_no) = Pattern_pos(pattern_no) And (Not 2 ^ channel_no)
            Pattern_neg(pattern_no) = Pattern_neg(pattern_no) Or (2 ^ channel_no)
        Else
            CallByName(element, "text", CallType.Set, "Off")
            CallByName(element, "BackColor", CallType.Set, Color.LightGray)
            'modify pattern (values are cummulative)
            Pattern_pos(pattern_no) = Pattern_pos(pattern_no) And (Not 2 ^ channel_no)
            Pattern_neg(pattern_no) = Pattern_neg(pattern_no) And (Not 2 ^ channel_no)
        End If

        'Updating displays for values (which may be hidden in futuer builds)
        update_pattern_display(0)
        scroll_select(0)
    End Function

    Public Function set_pattern_buttons(pattern_no As Object) As Integer
        Dim i As Integer
        ' Function to update the configuration buttons (if they should exist)
        Dim currentname, state, state1, state2 As String
        ' Updating the pattern buttons
        Dim element As Control
        ' The binary string is padded to 16 characters, so character 16 - i is bit i - 1. E.g.
        ' Pattern_pos = 5 gives "0000000000000101", which marks Button1 and Button3 True.
        state1 = Convert.ToString(Pattern_pos(pattern_no), 2).PadLeft(16, "0")
        state2 = Convert.ToString(Pattern_neg(pattern_no), 2).PadLeft(16, "0")
        'We only have to parse the top half of the bits....
        For i = 1 To 16
            currentname = "Button" + i.ToString
            element = Me.Controls.Find(currentname, True)(0)
            state = element.Text

            If state1(16 - i) = "1" Then
                element.Text = "True"
                element.BackColor = Color.Green
            Else
                element.Text = "Off"
                element.BackColor = Color.LightGray
            End If

            ' Checked after the positive mask, so a bit set in both masks shows as False here.
            If state2(16 - i) = "1" Then
                element.Text = "False"
                element.BackColor = Color.Red
            End If
            ' Buttons above No_channels are shown Off and disabled; their bits in the masks stay
            ' as they are.
            If i > No_channels Then
                element.Text = "Off"
                element.BackColor = Color.LightGray
                element.Enabled = False
            End If
        Next
    End Function

    Public Function update_pattern_display(k As Object)
        'Main pattern display
        Dim pos_state, neg_state As String
        Dim kk1, i As Integer
        Dim orig_text, my_text As String

        For kk1 = 1 To 64
            'copying the status information to the display
            pos_state = StrReverse(Convert.ToString(Pattern_pos(kk1), 2).PadLeft(16, "0"))
            neg_state = StrReverse(Convert.ToString(Pattern_neg(kk1), 2).PadLeft(16, "0"))
            my_text = "................"
            For i = 1 To 16
                ' The order of the if statement matter!!  First positive (True) edges have priority
                If pos_state(i - 1) = "1" Then
                    Mid(my_text, i, 1) = "T"
                ElseIf neg_state(i - 1) = "1" Then
                    Mid(my_text, i, 1) = "X"
                End If

            Next

            orig_text = orig_text & "P" & kk1.ToString("00") & ": " & my_text.Insert(8, " ") & vbNewLine
        Next
        Disp_Pattern_RTF.Text = orig_text
        update_pattern_display = 0
    End Function

    Public Function scroll_select(i As Object) As Integer
        'Function which automatically scrolls to the appropriate position in the redit views displaying pattern_data
        'and activates the highlighting in the RTF box_
        Dim pattern_no As Integer
        Dim pattern_start, pattern_end, tmp As Integer
        Dim tmp2 As Integer

        pattern_no = System.Convert.ToInt32(Num_pattern_select.Value)

        'first we might have to scroll up, then we set the caret
        tmp = pattern_no - 12 ' 12 to leave some space...
        If tmp < 0 Then
            tmp = 0
        End If
        tmp2 = Disp_Pattern_RTF.GetFirstCharIndexFromLine(tmp)
        Disp_Pattern_RTF.SelectionStart = tmp2
        Disp_Pattern_RTF.SelectionLength = 0
        Disp_Pattern_RTF.ScrollToCaret()
        ' then we highlight the appropriate pattern name:
        pattern_start = Disp_Pattern_RTF.GetFirstCharIndexFromLine(pattern_no - 1)
        pattern_end = Disp_Pattern_RTF.GetFirstCharIndexFromLine(pattern_no) - 1
        Disp_Pattern_RTF.SelectionStart = pattern_start
        Disp_Pattern_RTF.SelectionLength = pattern_end - pattern_start
        Disp_Pattern_RTF.Select()
        ' Success - return 0
        scroll_select = 0

    End Function

    Public Function channel_display_select(i As Object) As Integer
        'This function scrolls to and activates channel status display for the currently selected channel in the setting window
        Dim pattern_no As Integer
        Dim pattern_start, pattern_end, tmp As Integer
        Dim tmp2 As Integer

        ' Adds 1 for the header line, so the line index found below equals the channel number.
        pattern_no = System.Convert.ToInt32(Num_Chan.Value + 1)

        tmp = pattern_no - 16
        If tmp < 0 Then
            tmp = 0
        End If
        tmp2 = Channel_Set.GetFirstCharIndexFromLine(tmp)
        Channel_Set.SelectionStart = tmp2
        Channel_Set.SelectionLength = 0
        Channel_Set.ScrollToCaret()

        pattern_start = Channel_Set.GetFirstCharIndexFromLine(pattern_no - 1)
        pattern_end = Channel_Set.GetFirstCharIndexFromLine(pattern_no) - 1
        ' GetFirstCharIndexFromLine returns -1 past the last line; highlighting is skipped then.
        If pattern_end > pattern_start Then
            Channel_Set.SelectionStart = pattern_start
            Channel_Set.SelectionLength = pattern_end - pattern_start
        End If
        Channel_Set.Select()

        ' Success - return 0
        channel_display_select = 0

    End Function

End Class
