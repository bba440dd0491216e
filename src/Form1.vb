''' <summary>
''' Totals the device's call history as summed outgoing and incoming talk time in minutes and a
''' count of missed calls, shown in three output labels. The load handler lays the controls out in
''' rows sized from the form width, and the two date pickers clamp each other so the start never
''' passes the end. When the checkbox is set, the pickers are disabled and every call record is
''' counted. Otherwise only records whose start date falls in the picked range are counted, and the
''' combo box value can round outgoing durations up to whole minutes. Totals are computed only from
''' the second menu item, after the user confirms.
''' </summary>
Public Class Form1

    ''' <summary>
    ''' Ends the application from the first menu item.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        Application.Exit()
    End Sub

    ''' <summary>
    ''' Each control's position comes from the sizes of controls above or beside it, so a width must
    ''' be set before a later line reads it. Label2 gets Label1's width here, and DateTimePicker2's
    ''' width then subtracts it.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' LABEL 1 
        With Label1
            .Location = (New Point(2, 2))
        End With
        ' DATETIMEPICKER 1
        With DateTimePicker1
            .Location = New Point(Label1.Width + 4, 2)
            .Width = Me.Width - Label1.Width - 4
        End With
        ' LABEL 2
        With Label2
            .Location = (New Point(2, Label1.Height + 6))
            .Width = Label1.Width
        End With
        ' DATETIMEPICKER 2
        With DateTimePicker2
            .Location = New Point(Label1.Width + 4, Label1.Height + 6)
            .Width = Me.Width - Label2.Width - 4
        End With
        ' CHECKBOX 1 ALL Call History
        With CheckBox1
            .Location = New Point(2, Label1.Height + Label2.Height + 12)
            ' The third row splits the width left after 4-pixel margins: half for the checkbox and
            ' a quarter each for Label7 and ComboBox1. With a 240-pixel form that gives 236 * 1/2
            ' - 2 = 116 and 236 * 1/4 - 4 = 55.
            .Width = (Me.Width - 4) * (1 / 2) - 2
        End With
        ' LABEL 7 Rnd
        With Label7
            .Location = New Point(CheckBox1.Width + 4, Label1.Height + Label2.Height + 13)
            .Width = (Me.Width - 4) * (1 / 4) - 4
        End With
        ' COMBOBOX 1 Rnd
        With ComboBox1
            .Location = New Point(CheckBox1.Width + Label7.Width + 6, Label1.Height + Label2.Height + 12)
            .Width = (Me.Width - 4) * (1 / 4) - 4
        End With
        ' LABEL 3  OUTPUT
        With Label3
            ' The three output rows stack below, each adding the heights above it plus 2 more
            ' pixels of gap. Their texts are set to the bare captions that the totals are later
            ' appended to.
            .Location = New Point(2, CheckBox1.Height + Label1.Height + Label2.Height + 14)
            .Width = Me.Width - 4
            .Text = "Outgoing Calls: "
        End With
        ' LABEL 4  OUTPUT
        With Label4
            .Location = New Point(2, CheckBox1.Height + Label1.Height + Label2.Height + Label3.Height + 16)
            .Width = Me.Width - 4
            .Text = "Incoming Calls: "
        End With
        ' LABEL 5  OUTPUT
        With Label5
            .Location = New Point(2, CheckBox1.Height + Label1.Height + Label2.Height + Label3.Height + Label4.Height + 18)
            .Width = Me.Width - 4
            .Text = "Missed Calls: "
        End With
        ' LABEL 6 
        With Label6
            ' Uses its own height to sit 2 pixels above the bottom edge of the form.
            .Location = New Point(0, Me.Height - Label6.Height - 2)
            .Width = Me.Width
        End With

    End Sub

    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        ' The captions are reset first so a cancelled run shows no stale totals.
        Label3.Text = "Outgoing Calls: "
        Label4.Text = "Incoming Calls: "
        Label5.Text = "Missed Calls: "

        ' Cancel skips the whole calculation, leaving the labels at the reset captions.
        Dim answer As Integer = MsgBox("Computing Call Logs, Please Wait...", MsgBoxStyle.OkCancel)
        If answer = MsgBoxResult.Ok Then
            Dim cl As New InTheHand.WindowsMobile.Telephony.CallHistory()
            Dim i, mc As Integer
            mc = 0
            ' Default TimeSpan values are zero, so both sums start empty, and mc counts missed
            ' calls.
            Dim outg As System.TimeSpan
            Dim inc As System.TimeSpan
            For i = 0 To (cl.Count - 1)
                If CheckBox1.Checked Then
                    ' For all call logs will be true blank datetimepicker use 
                    If cl(i).CallType = InTheHand.WindowsMobile.Telephony.CallType.Outgoing Then
                        ' The duration is EndTime minus StartTime, added as a TimeSpan. In this
                        ' mode no date filter or rounding applies.
                        outg = outg.Add(cl(i).EndTime.Subtract(cl(i).StartTime))
                    ElseIf cl(i).CallType = InTheHand.WindowsMobile.Telephony.CallType.Incoming Then
                        inc = inc.Add(cl(i).EndTime.Subtract(cl(i).StartTime))
                    ElseIf cl(i).CallType = InTheHand.WindowsMobile.Telephony.CallType.Missed Then
                        mc = mc + 1
                    End If
                Else
                    ' for datetimepicker use
                    If cl(i).StartTime.Date > DateTimePicker1.Value.Date Or cl(i).StartTime.Date = DateTimePicker1.Value.Date Then
                        ' Start
                        If cl(i).StartTime.Date < DateTimePicker2.Value.Date Or cl(i).StartTime.Date = DateTimePicker2.Value.Date Then
                            ' Reached only when the start date lies within both picker dates.
                            ' Dates alone are compared, so both end days are included.
                            If cl(i).CallType = InTheHand.WindowsMobile.Telephony.CallType.Outgoing Then
                                ' Rnd
                                If ComboBox1.SelectedItem <> "" Or ComboBox1.SelectedItem Is Nothing = False Then
                                    ' Seconds is the 0–59 seconds part of the duration, not its
                                    ' total. At or above the chosen value the call rounds up: with
                                    ' 30, a 2:40 call drops 40 seconds and gains a minute,
                                    ' counting as 3:00.
                                    If cl(i).EndTime.Subtract(cl(i).StartTime).Seconds = CInt(ComboBox1.SelectedItem) Or cl(i).EndTime.Subtract(cl(i).StartTime).Seconds > CInt(ComboBox1.SelectedItem) Then
                                        ' 1min - 1sec = 59sec
                                        Dim secs As System.TimeSpan = New TimeSpan(0, 0, cl(i).EndTime.Subtract(cl(i).StartTime).Seconds)
                                        Dim oneMinute As System.TimeSpan = New TimeSpan(0, 1, 0)
                                        outg = outg.Add(cl(i).EndTime.Subtract(cl(i).StartTime)).Subtract(secs).Add(oneMinute)
                                    Else
                                        ' Below Rnd the seconds part is dropped. With Rnd 30, a 2:10 call
                                        ' counts as 2:00.
                                        outg = outg.Add(cl(i).EndTime.Subtract(cl(i).StartTime)).Subtract(New TimeSpan(0, 0, cl(i).EndTime.Subtract(cl(i).StartTime).Seconds))
                                    End If
                                Else
                                    ' Without a chosen value, the exact duration is added.
                                    outg = outg.Add(cl(i).EndTime.Subtract(cl(i).StartTime))
                                End If
                            ElseIf cl(i).CallType = InTheHand.WindowsMobile.Telephony.CallType.Incoming Then
                                ' Incoming durations are never rounded, even when a value is
                                ' chosen.
                                inc = inc.Add(cl(i).EndTime.Subtract(cl(i).StartTime))
                            ElseIf cl(i).CallType = InTheHand.WindowsMobile.Telephony.CallType.Missed Then
                                mc = mc + 1
                            End If
                        End If
                        ' End
                    Else
                        ' Stops the loop at the first record whose start date is before the range
                        ' start, so no later record is examined.
                        Exit For
                    End If
                End If
            Next
            Dim och, ich As Double
            ' Totals are shown as minutes to two decimals; for example, 3 minutes 30 seconds
            ' becomes 3.5.
            och = Math.Round(outg.TotalMinutes, 2)
            ich = Math.Round(inc.TotalMinutes, 2)
            Label3.Text = "Outgoing Calls: " & och & " minutes"
            Label4.Text = "Incoming Calls: " & ich & " minutes"
            Label5.Text = "Missed Calls: " & mc
        End If
    End Sub

    Private Sub DateTimePicker2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker2.ValueChanged
        ' An end earlier than the start is raised to the start. The assignment raises this event
        ' again, but the check then fails, so it does not loop.
        If DateTimePicker1.Value > DateTimePicker2.Value Then
            DateTimePicker2.Value = DateTimePicker1.Value
        End If
    End Sub
    Private Sub DateTimePicker1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker1.ValueChanged
        ' Mirrors the handler above: a start later than the end is pulled back to the end.
        If DateTimePicker1.Value > DateTimePicker2.Value Then
            DateTimePicker1.Value = DateTimePicker2.Value
        End If
    End Sub

    Private Sub CheckBox1_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckStateChanged
        ' The pickers are disabled because all-history mode ignores both the date range and the
        ' rounding choice.
        If CheckBox1.Checked = True Then
            DateTimePicker1.Enabled = False
            DateTimePicker2.Enabled = False
        Else
            DateTimePicker1.Enabled = True
            DateTimePicker2.Enabled = True
        End If
    End Sub
End Class
