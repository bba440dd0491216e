''' <summary>
''' Drives Form1 through its own controls and checks the text of its three output labels. WriteLog
''' puts a call log in a temp file and points the process-wide CALL_HISTORY variable at it, which
''' CallHistory reads when constructed, so the log must be written before Get is clicked. ClickGet
''' presses the Get menu item and answers the modal prompt it raises. AssertLabels then compares the
''' captions.
''' </summary>
Public Class Form1Tests

    ' Writes a call log of "Type,Start,End" lines, newest first, and points CALL_HISTORY at it.
    Private Shared Sub WriteLog(ByVal ParamArray calls() As String)
        ' GetTempFileName creates an empty file with a unique name, so each call gets its own log
        ' file.
        Dim path As String = IO.Path.GetTempFileName()
        IO.File.WriteAllLines(path, calls)
        Environment.SetEnvironmentVariable("CALL_HISTORY", path)
    End Sub

    Private Shared Function Open() As Form1
        Dim form As New Form1()
        form.Show()
        Return form
    End Function

    ' Clicks Get and answers its modal prompt with the given result.
    Private Shared Sub ClickGet(ByVal form As Form1, ByVal answer As DialogResult)
        ' A WinForms timer ticks on the UI thread, so it still fires while PerformClick is blocked
        ' inside the prompt's modal loop.
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   ' Any open form other than the one under test is taken to be
                                   ' the prompt, and setting its DialogResult closes it with that
                                   ' result.
                                   For Each open As Form In Application.OpenForms
                                       If open IsNot form Then
                                           ' Stopping first keeps later ticks from touching other
                                           ' forms once the prompt is answered.
                                           timer.Stop()
                                           open.DialogResult = answer
                                           Exit For
                                       End If
                                   Next
                               End Sub
        timer.Start()
        form.MenuItem2.PerformClick()
    End Sub

    ''' <summary>
    ''' Each argument is the text expected after the caption, and an empty string means the bare
    ''' caption.
    ''' </summary>
    Private Shared Sub AssertLabels(ByVal form As Form1, ByVal outgoing As String, ByVal incoming As String, ByVal missed As String)
        Assert.Equal("Outgoing Calls: " & outgoing, form.Label3.Text)
        Assert.Equal("Incoming Calls: " & incoming, form.Label4.Text)
        Assert.Equal("Missed Calls: " & missed, form.Label5.Text)
    End Sub

    <Fact>
    Public Sub StartLaysOutTheOutputLabels()
        Using form As Form1 = Open()
            AssertLabels(form, "", "", "")
        End Using
    End Sub

    <Fact>
    Public Sub ExitClosesTheProgram()
        ' This form is not in a Using block because Exit is expected to close it, leaving no open
        ' forms.
        Dim form As Form1 = Open()
        form.MenuItem1.PerformClick()
        Assert.Empty(Application.OpenForms)
    End Sub

    <Fact>
    Public Sub GetSumsCallsFromToInclusiveAndStopsAtTheFirstCallBeforeFrom()
        ' With From on 12-10 and To on 12-11, the expected totals compare whole days. The 12-12
        ' call is after To and is skipped. The 12-11 outgoing call lasts 160 s, shown as 2.67
        ' minutes. The 12-10 incoming call lasts 90 s, or 1.5 minutes, and the missed call counts
        ' 1. The 12-09 call ends the scan, so the 12-11 incoming call after it is never counted.
        WriteLog("Outgoing,2026-12-12 09:00:00,2026-12-12 09:05:00",
                 "Outgoing,2026-12-11 10:00:00,2026-12-11 10:02:40",
                 "Incoming,2026-12-10 00:05:00,2026-12-10 00:06:30",
                 "Missed,2026-12-10 00:01:00,2026-12-10 00:01:00",
                 "Outgoing,2026-12-09 23:00:00,2026-12-09 23:01:00",
                 "Incoming,2026-12-11 08:00:00,2026-12-11 08:10:00")
        Using form As Form1 = Open()
            form.DateTimePicker1.Value = New DateTime(2026, 12, 10, 23, 0, 0)
            form.DateTimePicker2.Value = New DateTime(2026, 12, 11, 0, 0, 0)
            ClickGet(form, DialogResult.OK)
            AssertLabels(form, "2.67 minutes", "1.5 minutes", "1")
        End Using
    End Sub

    <Fact>
    Public Sub GetWithRndRoundsAnOutgoingCallUpFromRndAndDownBelowIt()
        ' With a 30-second threshold, 2:40 has 40 leftover seconds and rounds up to 3 minutes,
        ' while 2:10 has 10 and rounds down to 2, giving 5.
        WriteLog("Outgoing,2026-12-10 10:00:00,2026-12-10 10:02:40",
                 "Outgoing,2026-12-10 09:00:00,2026-12-10 09:02:10")
        Using form As Form1 = Open()
            form.DateTimePicker1.Value = New DateTime(2026, 12, 10)
            form.DateTimePicker2.Value = New DateTime(2026, 12, 10)
            form.ComboBox1.SelectedItem = "30"
            ClickGet(form, DialogResult.OK)
            Assert.Equal("Outgoing Calls: 5 minutes", form.Label3.Text)
        End Using
    End Sub

    <Fact>
    Public Sub GetWithAllCallLogsCountsEveryCallAtItsExactLength()
        ' With All Call Logs checked, dates and rounding are ignored, so the 2020 calls count and
        ' 2:40 stays 2.67 minutes.
        WriteLog("Outgoing,2026-12-10 10:00:00,2026-12-10 10:02:40",
                 "Incoming,2020-01-01 10:00:00,2020-01-01 10:01:30",
                 "Missed,2020-01-01 09:00:00,2020-01-01 09:00:00")
        Using form As Form1 = Open()
            form.DateTimePicker1.Value = New DateTime(2026, 12, 11)
            form.DateTimePicker2.Value = New DateTime(2026, 12, 11)
            form.ComboBox1.SelectedItem = "30"
            form.CheckBox1.CheckState = CheckState.Checked
            ClickGet(form, DialogResult.OK)
            AssertLabels(form, "2.67 minutes", "1.5 minutes", "1")
        End Using
    End Sub

    <Fact>
    Public Sub GetThenCancelLeavesTheBareCaptions()
        WriteLog("Missed,2026-12-10 10:00:00,2026-12-10 10:00:00")
        Using form As Form1 = Open()
            form.CheckBox1.CheckState = CheckState.Checked
            ClickGet(form, DialogResult.OK)
            Assert.Equal("Missed Calls: 1", form.Label5.Text)
            ' Cancelling the second prompt resets all three labels to their captions instead of
            ' keeping the previous totals.
            ClickGet(form, DialogResult.Cancel)
            AssertLabels(form, "", "", "")
        End Using
    End Sub

    <Fact>
    Public Sub FromIsKeptNoLaterThanTo()
        Using form As Form1 = Open()
            form.DateTimePicker1.Value = New DateTime(2026, 12, 10)
            ' Setting To earlier than From pulls To up to From, and setting From later than To
            ' pulls From back to To.
            form.DateTimePicker2.Value = New DateTime(2026, 12, 9)
            Assert.Equal(New DateTime(2026, 12, 10), form.DateTimePicker2.Value)
            form.DateTimePicker1.Value = New DateTime(2026, 12, 11)
            Assert.Equal(New DateTime(2026, 12, 10), form.DateTimePicker1.Value)
        End Using
    End Sub

    <Fact>
    Public Sub AllCallLogsDisablesTheDatePickers()
        Using form As Form1 = Open()
            form.CheckBox1.CheckState = CheckState.Checked
            ' Both pickers follow the checkbox: they are disabled while it is checked and enabled
            ' again when it is cleared.
            Assert.False(form.DateTimePicker1.Enabled Or form.DateTimePicker2.Enabled)
            form.CheckBox1.CheckState = CheckState.Unchecked
            Assert.True(form.DateTimePicker1.Enabled And form.DateTimePicker2.Enabled)
        End Using
    End Sub
End Class
