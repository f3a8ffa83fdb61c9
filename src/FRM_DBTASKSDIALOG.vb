''' <summary>
''' Edits and enforces two weekly schedules, one for database backups and one for stock table
''' updates, each stored as a weekly flag, day name, hour, minute and AM/PM text. Loading the dialog
''' copies both stored schedules into the controls. OK validates the two minute fields, writes both
''' schedules back and closes, while Cancel closes without saving. Timer1 drives the enforcement
''' side: on each tick three checkers re-read the stored schedules, render the current local time in
''' the same text form and run the matching task only when every field is equal. So the text saved
''' here must keep the exact form the checkers build, such as a two-digit hour and minute.
''' </summary>
Public Class FRM_DBTASKSDIALOG


    ''' <summary>
    ''' The values the two Get calls leave in these locals are shown as they are. Only the weekly
    ''' flag is interpreted: the box is checked for "y" or "Y" and unchecked for anything else,
    ''' including Nothing. All control assignments come after both Get calls, so a failure in either
    ''' is logged and no control is changed.
    ''' </summary>
    Private Sub FRM_DBTASKSDIALOG_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim sBackupWeekly As String = Nothing
        Dim sBackupDay As String = Nothing
        Dim sBackupHour As String = Nothing
        Dim sBackupMinute As String = Nothing
        Dim sBackupAMPM As String = Nothing
        Dim sUpdateWeekly As String = Nothing
        Dim sUpdateDay As String = Nothing
        Dim sUpdateHour As String = Nothing
        Dim sUpdateMinute As String = Nothing
        Dim sUpdateAMPM As String = Nothing

        Try
            GetDBBackupSchedule(sBackupWeekly, sBackupDay, sBackupHour, sBackupMinute, sBackupAMPM)
            GetDBUpdateSchedule(sUpdateWeekly, sUpdateDay, sUpdateHour, sUpdateMinute, sUpdateAMPM)

            If sBackupWeekly = "y" Or sBackupWeekly = "Y" Then
                setsbkchedule_weekly.Checked = True
            Else
                setsbkchedule_weekly.Checked = False
            End If
            setsbkchedule_dayofweek.Text = sBackupDay
            setsbkchedule_hour.Text = sBackupHour
            setsbkchedule_minute.Text = sBackupMinute
            setsbkchedule_AMPM.Text = sBackupAMPM

            If sUpdateWeekly = "y" Or sUpdateWeekly = "Y" Then
                setsupdatechedule_weekly.Checked = True
            Else
                setsupdatechedule_weekly.Checked = False
            End If
            setsupdatechedule_dayofweek.Text = sUpdateDay
            setsupdatechedule_hour.Text = sUpdateHour
            setsupdatechedule_minute.Text = sUpdateMinute
            setsupdatechedule_AMPM.Text = sUpdateAMPM

        Catch ex As Exception
            Logger("FRM_DBTASKSDIALOG_Load()_Exception Error=" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Both minute fields must pass before anything is saved. The backup minute is checked first,
    ''' and any failure shows a message, focuses that field and returns with the dialog still open
    ''' and neither schedule written. Day, hour and AM/PM are saved as trimmed text with no checks.
    ''' An exception is logged and also leaves the dialog open.
    ''' </summary>
    Private Sub btn_OK_Click(sender As Object, e As EventArgs) Handles btn_OK.Click
        Dim sBackupWeekly As String = Nothing
        Dim sBackupDay As String = Nothing
        Dim sBackupHour As String = Nothing
        Dim sBackupMinute As String = Nothing
        Dim sBackupAMPM As String = Nothing
        Dim sUpdateWeekly As String = Nothing
        Dim sUpdateDay As String = Nothing
        Dim sUpdateHour As String = Nothing
        Dim sUpdateMinute As String = Nothing
        Dim sUpdateAMPM As String = Nothing


        Try
            ' The flag is always saved as upper-case "Y" or "N"; Load and the checkers accept
            ' either "y" or "Y".
            If setsbkchedule_weekly.Checked = True Then
                sBackupWeekly = "Y"
            Else
                sBackupWeekly = "N"
            End If
            sBackupDay = Trim(setsbkchedule_dayofweek.Text)
            sBackupHour = Trim(setsbkchedule_hour.Text)
            sBackupMinute = Trim(setsbkchedule_minute.Text)

            ' Three nested tests: at most two characters, numeric, and 0 to 59. Each failure
            ' branch shows the same message and focus. Empty text passes the length test but fails
            ' IsNumeric.
            If Len(sBackupMinute) <= 2 Then
                If IsNumeric(sBackupMinute) Then
                    If (Int(sBackupMinute) >= 0 And Int(sBackupMinute) <= 59) Then
                        ' A single digit gets a leading zero so it equals the checkers' minute
                        ' text: "7" is saved as "07", which matches DateTime.Now.Minute 7 rendered
                        ' as "07". Values such as "07" and "45" pass through unchanged.
                        If (Int(sBackupMinute) <= 9 And Len(sBackupMinute) = 1) Then
                            sBackupMinute = "0" + sBackupMinute
                        End If
                    Else
                        MsgBox("Please enter a valid database backup minute value (0-59).", MsgBoxStyle.OkOnly, "Invalid database backup minute value")
                        setsbkchedule_minute.Focus()
                        Exit Sub
                    End If
                Else
                    MsgBox("Please enter a valid database backup minute value (0-59).", MsgBoxStyle.OkOnly, "Invalid database backup minute value")
                    setsbkchedule_minute.Focus()
                    Exit Sub
                End If
            Else
                MsgBox("Please enter a valid database backup minute value (0-59).", MsgBoxStyle.OkOnly, "Invalid database backup minute value")
                setsbkchedule_minute.Focus()
                Exit Sub
            End If


            sBackupAMPM = Trim(setsbkchedule_AMPM.Text)

            If setsupdatechedule_weekly.Checked = True Then
                sUpdateWeekly = "Y"
            Else
                sUpdateWeekly = "N"
            End If
            sUpdateDay = Trim(setsupdatechedule_dayofweek.Text)
            sUpdateHour = Trim(setsupdatechedule_hour.Text)
            sUpdateMinute = Trim(setsupdatechedule_minute.Text)

            ' This applies the same three checks and padding as the backup minute, and it is
            ' reached only after the backup minute has passed.
            If Len(sUpdateMinute) <= 2 Then
                If IsNumeric(sUpdateMinute) Then
                    If (Int(sUpdateMinute) >= 0 And Int(sUpdateMinute) <= 59) Then
                        If (Int(sUpdateMinute) <= 9 And Len(sUpdateMinute) = 1) Then
                            sUpdateMinute = "0" + sUpdateMinute
                        End If
                    Else
                        MsgBox("Please enter a valid database update minute value (0-59).", MsgBoxStyle.OkOnly, "Invalid database update minute value")
                        setsupdatechedule_minute.Focus()
                        Exit Sub
                    End If
                Else
                    MsgBox("Please enter a valid database update minute value (0-59).", MsgBoxStyle.OkOnly, "Invalid database update minute value")
                    setsupdatechedule_minute.Focus()
                    Exit Sub
                End If
            Else
                MsgBox("Please enter a valid database update minute value (0-59).", MsgBoxStyle.OkOnly, "Invalid database update minute value")
                setsupdatechedule_minute.Focus()
                Exit Sub
            End If

            sUpdateAMPM = Trim(setsupdatechedule_AMPM.Text)

            ' Both writes happen only here, after both minutes have passed, and the backup
            ' schedule is written first.
            SetDBBackupSchedule(sBackupWeekly, sBackupDay, sBackupHour, sBackupMinute, sBackupAMPM)
            SetDBUpdateSchedule(sUpdateWeekly, sUpdateDay, sUpdateHour, sUpdateMinute, sUpdateAMPM)

            ' Closing comes after the writes, so an exception from either write goes to the Catch
            ' and the dialog stays open.
            Me.Close()

        Catch ex As Exception
            Logger("btn_OK_Click()_Exception Error=" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Edits are discarded, since only OK calls the Set methods.
    ''' </summary>
    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' Runs the three checks in a fixed order: backup, then basic stock table, then advance stock
    ''' table. Each check catches and logs its own exceptions, so one failing check does not stop
    ''' the ones after it. Both stock table checks read the same update schedule, so when it
    ''' matches, both updates are called in the same tick.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Try
            CheckBackupTime()
            CheckBasicStockTableUpdateTime()
            CheckAdvanceStockTableUpdateTime()
        Catch ex As Exception
            Logger("Timer1_Tick()_Exception Error=" & ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Calls BackupDatabaseFile when the stored backup schedule is weekly and its day, hour, minute
    ''' and AM/PM text all equal the current local time rendered as text. The schedule is re-read on
    ''' every call, so a change saved from OK takes effect at the next tick. Nothing records a
    ''' previous run, so each tick that falls inside the matching minute calls the backup again.
    ''' </summary>
    Sub CheckBackupTime()
        Dim sToday As String = Nothing
        Dim sHourNow As String = Nothing
        Dim sMinuteNow As String = Nothing
        Dim sWeekly As String = Nothing
        Dim sDay As String = Nothing
        Dim sHour As String = Nothing
        Dim sMinute As String = Nothing
        Dim sAMPM As String = Nothing
        Dim sAMPMNow As String = Nothing

        Try

            GetDBBackupSchedule(sWeekly, sDay, sHour, sMinute, sAMPM)
            ' The day names are fixed English text, not culture names, so they match the day list
            ' items exactly.
            Select Case DateTime.Now.DayOfWeek
                Case DayOfWeek.Sunday
                    sToday = "Sunday"
                Case DayOfWeek.Monday
                    sToday = "Monday"
                Case DayOfWeek.Tuesday
                    sToday = "Tuesday"
                Case DayOfWeek.Wednesday
                    sToday = "Wednesday"
                Case DayOfWeek.Thursday
                    sToday = "Thursday"
                Case DayOfWeek.Friday
                    sToday = "Friday"
                Case DayOfWeek.Saturday
                    sToday = "Saturday"
            End Select

            ' Assigning the integer Hour to a String gives unpadded text such as "14"; the Select
            ' below compares that text numerically against the integer cases.
            sHourNow = DateTime.Now.ToLocalTime.Hour

            ' Hours 0 and 12 both become "12", 13 becomes "01" and 9 becomes "09". A stored hour
            ' therefore matches only in this two-digit 12-hour form, so "2" never equals "02".
            ' Case Else cannot be reached, because Hour is always 0 to 23.
            Select Case sHourNow
                   'conversion from 24 hour format to 12 hour format
                Case 0
                    sHourNow = "12"
                Case 1
                    sHourNow = "01"
                Case 2
                    sHourNow = "02"
                Case 3
                    sHourNow = "03"
                Case 4
                    sHourNow = "04"
                Case 5
                    sHourNow = "05"
                Case 6
                    sHourNow = "06"
                Case 7
                    sHourNow = "07"
                Case 8
                    sHourNow = "08"
                Case 9
                    sHourNow = "09"
                Case 10
                    sHourNow = "10"
                Case 11
                    sHourNow = "11"
                Case 12
                    sHourNow = "12"
                Case 13
                    sHourNow = "01"
                Case 14
                    sHourNow = "02"
                Case 15
                    sHourNow = "03"
                Case 16
                    sHourNow = "04"
                Case 17
                    sHourNow = "05"
                Case 18
                    sHourNow = "06"
                Case 19
                    sHourNow = "07"
                Case 20
                    sHourNow = "08"
                Case 21
                    sHourNow = "09"
                Case 22
                    sHourNow = "10"
                Case 23
                    sHourNow = "11"
                Case Else

            End Select

            ' Minute becomes text such as "7". The < 10 test compares it as a number, and "+"
            ' between two strings concatenates, giving "07" to match the padded minute that OK
            ' saves.
            sMinuteNow = DateTime.Now.Minute

            If sMinuteNow < 10 Then
                sMinuteNow = "0" + sMinuteNow
            End If


            ' The designator is formatted in the invariant culture, so it is "AM" or "PM" whatever
            ' the machine's own time format is.
            sAMPMNow = DateTime.Now.ToLocalTime.ToString("tt", Globalization.CultureInfo.InvariantCulture)

            ' If the designator is neither "AM" nor "PM", "?" is used in its place.
            If sAMPMNow.Contains("AM") Then
                sAMPMNow = "AM"
            Else
                If sAMPMNow.Contains("PM") Then
                    sAMPMNow = "PM"
                Else
                    sAMPMNow = "?"
                End If
            End If

            ' VB's And evaluates every operand. The call runs only if the weekly flag is y or Y
            ' and all four fields are equal. For example, a schedule of Monday, "02", "05", "PM"
            ' fires during 14:05 on a Monday.
            If sWeekly = "y" Or sWeekly = "Y" Then
                If sDay = sToday And sHour = sHourNow And sMinute = sMinuteNow And sAMPM = sAMPMNow Then
                    BackupDatabaseFile()
                End If
            End If

        Catch ex As Exception
            Logger("CheckBackupTime()_Exception Error=" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Uses the same matching as CheckBackupTime, but against the update schedule, and on a match
    ''' it calls FRM_MAIN.AutoUpdateAdvanceStockTable. The Tick handler calls this after
    ''' CheckBasicStockTableUpdateTime, so on a shared match the basic table update is called first.
    ''' </summary>
    Sub CheckAdvanceStockTableUpdateTime()
        Dim sToday As String = Nothing
        Dim sHourNow As String = Nothing
        Dim sMinuteNow As String = Nothing
        Dim sWeekly As String = Nothing
        Dim sDay As String = Nothing
        Dim sHour As String = Nothing
        Dim sMinute As String = Nothing
        Dim sAMPM As String = Nothing
        Dim sAMPMNow As String = Nothing

        Try

            GetDBUpdateSchedule(sWeekly, sDay, sHour, sMinute, sAMPM)
            Select Case DateTime.Now.DayOfWeek
                Case DayOfWeek.Sunday
                    sToday = "Sunday"
                Case DayOfWeek.Monday
                    sToday = "Monday"
                Case DayOfWeek.Tuesday
                    sToday = "Tuesday"
                Case DayOfWeek.Wednesday
                    sToday = "Wednesday"
                Case DayOfWeek.Thursday
                    sToday = "Thursday"
                Case DayOfWeek.Friday
                    sToday = "Friday"
                Case DayOfWeek.Saturday
                    sToday = "Saturday"
            End Select

            ' This renders the current time as text in the same way as CheckBackupTime. Any change
            ' to that rendering must be made in all three checkers, or their matches drift apart.
            sHourNow = DateTime.Now.ToLocalTime.Hour

            Select Case sHourNow
                   'conversion from 24 hour format to 12 hour format
                Case 0
                    sHourNow = "12"
                Case 1
                    sHourNow = "01"
                Case 2
                    sHourNow = "02"
                Case 3
                    sHourNow = "03"
                Case 4
                    sHourNow = "04"
                Case 5
                    sHourNow = "05"
                Case 6
                    sHourNow = "06"
                Case 7
                    sHourNow = "07"
                Case 8
                    sHourNow = "08"
                Case 9
                    sHourNow = "09"
                Case 10
                    sHourNow = "10"
                Case 11
                    sHourNow = "11"
                Case 12
                    sHourNow = "12"
                Case 13
                    sHourNow = "01"
                Case 14
                    sHourNow = "02"
                Case 15
                    sHourNow = "03"
                Case 16
                    sHourNow = "04"
                Case 17
                    sHourNow = "05"
                Case 18
                    sHourNow = "06"
                Case 19
                    sHourNow = "07"
                Case 20
                    sHourNow = "08"
                Case 21
                    sHourNow = "09"
                Case 22
                    sHourNow = "10"
                Case 23
                    sHourNow = "11"
                Case Else

            End Select

            sMinuteNow = DateTime.Now.Minute

            If sMinuteNow < 10 Then
                sMinuteNow = "0" + sMinuteNow
            End If


            sAMPMNow = DateTime.Now.ToLocalTime.ToString("tt", Globalization.CultureInfo.InvariantCulture)

            If sAMPMNow.Contains("AM") Then
                sAMPMNow = "AM"
            Else
                If sAMPMNow.Contains("PM") Then
                    sAMPMNow = "PM"
                Else
                    sAMPMNow = "?"
                End If
            End If

            ' Fires for the same stored update time as CheckBasicStockTableUpdateTime; the two
            ' differ only in which FRM_MAIN method is called.
            If sWeekly = "y" Or sWeekly = "Y" Then
                If sDay = sToday And sHour = sHourNow And sMinute = sMinuteNow And sAMPM = sAMPMNow Then
                    FRM_MAIN.AutoUpdateAdvanceStockTable()
                End If
            End If

        Catch ex As Exception
            Logger("CheckAdvanceStockTableUpdateTime()_Exception Error=" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Checks the same update schedule as CheckAdvanceStockTableUpdateTime and calls
    ''' FRM_MAIN.AutoUpdateBasicStockTable on a match. It is the first of the two update checks in
    ''' each tick.
    ''' </summary>
    Sub CheckBasicStockTableUpdateTime()
        Dim sToday As String = Nothing
        Dim sHourNow As String = Nothing
        Dim sMinuteNow As String = Nothing
        Dim sWeekly As String = Nothing
        Dim sDay As String = Nothing
        Dim sHour As String = Nothing
        Dim sMinute As String = Nothing
        Dim sAMPM As String = Nothing
        Dim sAMPMNow As String = Nothing

        Try

            GetDBUpdateSchedule(sWeekly, sDay, sHour, sMinute, sAMPM)
            Select Case DateTime.Now.DayOfWeek
                Case DayOfWeek.Sunday
                    sToday = "Sunday"
                Case DayOfWeek.Monday
                    sToday = "Monday"
                Case DayOfWeek.Tuesday
                    sToday = "Tuesday"
                Case DayOfWeek.Wednesday
                    sToday = "Wednesday"
                Case DayOfWeek.Thursday
                    sToday = "Thursday"
                Case DayOfWeek.Friday
                    sToday = "Friday"
                Case DayOfWeek.Saturday
                    sToday = "Saturday"
            End Select

            sHourNow = DateTime.Now.ToLocalTime.Hour

            Select Case sHourNow
                   'conversion from 24 hour format to 12 hour format
                Case 0
                    sHourNow = "12"
                Case 1
                    sHourNow = "01"
                Case 2
                    sHourNow = "02"
                Case 3
                    sHourNow = "03"
                Case 4
                    sHourNow = "04"
                Case 5
                    sHourNow = "05"
                Case 6
                    sHourNow = "06"
                Case 7
                    sHourNow = "07"
                Case 8
                    sHourNow = "08"
                Case 9
                    sHourNow = "09"
                Case 10
                    sHourNow = "10"
                Case 11
                    sHourNow = "11"
                Case 12
                    sHourNow = "12"
                Case 13
                    sHourNow = "01"
                Case 14
                    sHourNow = "02"
                Case 15
                    sHourNow = "03"
                Case 16
                    sHourNow = "04"
                Case 17
                    sHourNow = "05"
                Case 18
                    sHourNow = "06"
                Case 19
                    sHourNow = "07"
                Case 20
                    sHourNow = "08"
                Case 21
                    sHourNow = "09"
                Case 22
                    sHourNow = "10"
                Case 23
                    sHourNow = "11"
                Case Else

            End Select

            sMinuteNow = DateTime.Now.Minute

            If sMinuteNow < 10 Then
                sMinuteNow = "0" + sMinuteNow
            End If


            sAMPMNow = DateTime.Now.ToLocalTime.ToString("tt", Globalization.CultureInfo.InvariantCulture)

            If sAMPMNow.Contains("AM") Then
                sAMPMNow = "AM"
            Else
                If sAMPMNow.Contains("PM") Then
                    sAMPMNow = "PM"
                Else
                    sAMPMNow = "?"
                End If
            End If

            ' As in the other checkers, no run is recorded, so the call repeats on every tick
            ' within the matching minute.
            If sWeekly = "y" Or sWeekly = "Y" Then
                If sDay = sToday And sHour = sHourNow And sMinute = sMinuteNow And sAMPM = sAMPMNow Then
                    FRM_MAIN.AutoUpdateBasicStockTable()
                End If
            End If

        Catch ex As Exception
            Logger("CheckBasicStockTableUpdateTime()_Exception Error=" & ex.Message)
        End Try
    End Sub

End Class
