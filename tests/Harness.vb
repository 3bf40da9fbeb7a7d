<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts Form_Main as the program does, against the TimeTag stand-in and the project's
''' My.Settings, and drives it as a user does.
''' </summary>
Module Harness
    Private Output As New IO.StringWriter
    ''' <summary>What a handler threw while the form ran, where the program would show its error box.</summary>
    Private Thrown As Exception

    Function Settings() As DorreRa.My.MySettings
        Return DorreRa.My.MySettings.Default
    End Function

    ''' <summary>Forgets the saved settings, as on a first run.</summary>
    Sub ClearSettings()
        Settings.Setting_Thresh = Nothing
        Settings.Setting_Delay = Nothing
        Settings.Setting_Polarity = Nothing
        Settings.Setting_Patterns_pos = Nothing
        Settings.Setting_Patterns_neg = Nothing
    End Sub

    Function Start(Optional tags As String = Nothing) As DorreRa.Form_Main
        Threading.Thread.CurrentThread.CurrentCulture = Globalization.CultureInfo.InvariantCulture
        Dim file As String = Nothing
        If tags IsNot Nothing Then
            file = IO.Path.GetTempFileName()
            IO.File.WriteAllText(file, tags)
        End If
        Environment.SetEnvironmentVariable("TIMETAG_TAGS", file)
        Output = New IO.StringWriter
        Console.SetOut(Output)
        Thrown = Nothing
        RemoveHandler Application.ThreadException, AddressOf Record
        AddHandler Application.ThreadException, AddressOf Record
        Dim form As New DorreRa.Form_Main
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    Private Sub Record(sender As Object, e As Threading.ThreadExceptionEventArgs)
        Thrown = e.Exception
    End Sub

    ''' <summary>The commands that the stand-in printed since the last call.</summary>
    Function Sent() As String()
        Dim lines = Output.ToString().Split({vbCr, vbLf}, StringSplitOptions.RemoveEmptyEntries)
        Output.GetStringBuilder().Clear()
        Return lines
    End Function

    ''' <summary>Runs action; the modal box that it opens is handed to answer.</summary>
    Sub Answering(action As Action, answer As Action(Of Form))
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   For Each box As Form In Application.OpenForms
                                       If box.Modal Then
                                           timer.Stop()
                                           answer(box)
                                           Exit For
                                       End If
                                   Next
                               End Sub
        timer.Start()
        action()
        timer.Dispose()
    End Sub

    ''' <summary>
    ''' Does what a user's click or entry on the control does: it takes the focus, then a button is
    ''' clicked, a radio button checked or a number entered.
    ''' </summary>
    Sub Use(control As Control, Optional value As Decimal = 0)
        control.Focus()
        If TypeOf control Is NumericUpDown Then
            CType(control, NumericUpDown).Value = value
        ElseIf TypeOf control Is RadioButton Then
            CType(control, RadioButton).Checked = True
        Else
            CType(control, Button).PerformClick()
        End If
    End Sub

    ''' <summary>Clicks the button of a modal box that shows this text.</summary>
    Sub Press(box As Control, text As String)
        For Each control As Control In box.Controls
            If control.Text = text Then CType(control, Button).PerformClick()
        Next
    End Sub

    ''' <summary>Types a file name into a save dialog and saves.</summary>
    Sub SaveAs(dialog As Form, path As String)
        dialog.Controls.OfType(Of ComboBox)().First(Function(c) c.Items.Count = 0).Text = path
        Press(dialog, "Save")
    End Sub

    Sub CloseAnswered(form As Form)
        Answering(AddressOf form.Close, Sub(box) Press(box, "OK"))
    End Sub

    ''' <summary>A mouse click on the given line of a text box.</summary>
    Sub ClickLine(box As TextBoxBase, line As Integer)
        Dim at = box.GetPositionFromCharIndex(box.GetFirstCharIndexFromLine(line))
        GetType(Control).GetMethod("OnMouseClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
            Invoke(box, {New MouseEventArgs(MouseButtons.Left, 1, at.X + 2, at.Y + 2, 0)})
    End Sub

    ''' <summary>Lets the form run until the condition holds.</summary>
    Sub WaitFor(condition As Func(Of Boolean))
        Dim limit = Date.Now.AddSeconds(10)
        While Not condition() AndAlso Thrown Is Nothing AndAlso Date.Now < limit
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
        If Thrown IsNot Nothing Then Throw New InvalidOperationException("A handler threw.", Thrown)
        Assert.True(condition())
    End Sub
End Module
