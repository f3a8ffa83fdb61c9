''' <summary>
''' Dialog for editing the weekly backup and update schedules. Its Timer1 also runs the scheduled
''' tasks once the schedules match the clock.
''' </summary>
Public Class FRM_DBTASKSDIALOG


    ''' <summary>
    ''' Fills the editable fields from the saved backup and update schedules.
    ''' </summary>
    Private Sub FRM_DBTASKSDIALOG_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim tempstr As String = Nothing
        Dim tempstr2 As String = Nothing
        Dim tempstr3 As String = Nothing
        Dim tempstr4 As String = Nothing
        Dim tempstr5 As String = Nothing
        Dim tempstr6 As String = Nothing
        Dim tempstr7 As String = Nothing
        Dim tempstr8 As String = Nothing
        Dim tempstr9 As String = Nothing
        Dim tempstr10 As String = Nothing

        Try
            GetDBBackupSchedule(tempstr, tempstr2, tempstr3, tempstr4, tempstr5)
            GetDBUpdateSchedule(tempstr6, tempstr7, tempstr8, tempstr9, tempstr10)

            ' Either case of "y" checks the box. Anything else, including an empty value, leaves
            ' it unchecked.
            If tempstr = "y" Or tempstr = "Y" Then
                setsbkchedule_weekly.Checked = True
            Else
                setsbkchedule_weekly.Checked = False
            End If
            setsbkchedule_dayofweek.Text = tempstr2
            setsbkchedule_hour.Text = tempstr3
            setsbkchedule_minute.Text = tempstr4
            setsbkchedule_AMPM.Text = tempstr5

            If tempstr6 = "y" Or tempstr6 = "Y" Then
                setsupdatechedule_weekly.Checked = True
            Else
                setsupdatechedule_weekly.Checked = False
            End If
            setsupdatechedule_dayofweek.Text = tempstr7
            setsupdatechedule_hour.Text = tempstr8
            setsupdatechedule_minute.Text = tempstr9
            setsupdatechedule_AMPM.Text = tempstr10

        Catch ex As Exception
            Logger("FRM_DBTASKSDIALOG_Load()_Exception Error=" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Validates the minute fields, saves both schedules and closes. On invalid input the dialog
    ''' stays open with focus on the faulty minute box.
    ''' </summary>
    Private Sub btn_OK_Click(sender As Object, e As EventArgs) Handles btn_OK.Click
        Dim tempstr As String = Nothing
        Dim tempstr2 As String = Nothing
        Dim tempstr3 As String = Nothing
        Dim tempstr4 As String = Nothing
        Dim tempstr5 As String = Nothing
        Dim tempstr6 As String = Nothing
        Dim tempstr7 As String = Nothing
        Dim tempstr8 As String = Nothing
        Dim tempstr9 As String = Nothing
        Dim tempstr10 As String = Nothing


        Try
            ' The flag is always written as upper-case "Y" or "N".
            If setsbkchedule_weekly.Checked = True Then
                tempstr = "Y"
            Else
                tempstr = "N"
            End If
            ' Day, hour and AM/PM come from drop-down lists and are not checked here. A box with
            ' nothing selected passes on empty text.
            tempstr2 = Trim(setsbkchedule_dayofweek.Text)
            tempstr3 = Trim(setsbkchedule_hour.Text)
            tempstr4 = Trim(setsbkchedule_minute.Text)

            ' The minute box is not a drop-down list, so free text can reach here. Empty text
            ' fails IsNumeric, and more than two characters or a value outside 0-59 is rejected.
            ' Example: "7" is stored as "07", while "30" is kept as is.
            If Len(tempstr4) <= 2 Then
                If IsNumeric(tempstr4) Then
                    If (Int(tempstr4) >= 0 And Int(tempstr4) <= 59) Then
                        If (Int(tempstr4) <= 9 And Len(tempstr4) = 1) Then
                            tempstr4 = "0" + tempstr4
                        Else
                            tempstr4 = tempstr4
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


            tempstr5 = Trim(setsbkchedule_AMPM.Text)

            If setsupdatechedule_weekly.Checked = True Then
                tempstr6 = "Y"
            Else
                tempstr6 = "N"
            End If
            tempstr7 = Trim(setsupdatechedule_dayofweek.Text)
            tempstr8 = Trim(setsupdatechedule_hour.Text)
            tempstr9 = Trim(setsupdatechedule_minute.Text)

            If Len(tempstr9) <= 2 Then
                If IsNumeric(tempstr9) Then
                    If (Int(tempstr9) >= 0 And Int(tempstr9) <= 59) Then
                        If (Int(tempstr9) <= 9 And Len(tempstr9) = 1) Then
                            tempstr9 = "0" + tempstr9
                        Else
                            tempstr9 = tempstr9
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

            tempstr10 = Trim(setsupdatechedule_AMPM.Text)

            ' Both minutes are validated before either schedule is saved. A bad update minute
            ' therefore saves neither schedule and leaves the dialog open.
            SetDBBackupSchedule(tempstr, tempstr2, tempstr3, tempstr4, tempstr5)
            SetDBUpdateSchedule(tempstr6, tempstr7, tempstr8, tempstr9, tempstr10)

            Me.Close()

        Catch ex As Exception
            Logger("btn_OK_Click()_Exception Error=" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Closes without saving any changes.
    ''' </summary>
    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' Runs every 60000 ms while this form instance exists. The order is backup, then basic update,
    ''' then advanced update. Each check catches its own exceptions, so one failing check does not
    ''' stop the ones after it.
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
    ''' Starts the database backup when the current day, hour, minute and AM/PM equal the saved
    ''' backup schedule. Nothing records that the backup already ran, so only the one-minute tick
    ''' spacing limits it to one start per matching minute.
    ''' </summary>
    Sub CheckBackupTime()
        Dim tempstr As String = Nothing
        Dim tempstr2 As String = Nothing
        Dim tempstr3 As String = Nothing
        Dim tempstr4 As String = Nothing
        Dim tempstr5 As String = Nothing
        Dim tempstr6 As String = Nothing
        Dim tempstr7 As String = Nothing
        Dim tempstr8 As String = Nothing
        Dim tempstr9 As String = Nothing

        Try

            GetDBBackupSchedule(tempstr4, tempstr5, tempstr6, tempstr7, tempstr8)
            ' The day names are fixed English text, not culture names, so they match the day list
            ' items exactly. DayOfWeek counts from Sunday as 0.
            Select Case DateTime.Now.DayOfWeek
                Case 0
                    tempstr = "Sunday"
                Case 1
                    tempstr = "Monday"
                Case 2
                    tempstr = "Tuesday"
                Case 3
                    tempstr = "Wednesday"
                Case 4
                    tempstr = "Thursday"
                Case 5
                    tempstr = "Friday"
                Case 6
                    tempstr = "Saturday"
            End Select

            tempstr2 = DateTime.Now.ToLocalTime.Hour

            ' Maps 0-23 to the two-digit 12-hour text used by the hour list. Example: 0 gives
            ' "12", 12 gives "12", and 15 gives "03".
            Select Case tempstr2
                   'conversion from 24 hour format to 12 hour format
                Case 0
                    tempstr2 = "12"
                Case 1
                    tempstr2 = "01"
                Case 2
                    tempstr2 = "02"
                Case 3
                    tempstr2 = "03"
                Case 4
                    tempstr2 = "04"
                Case 5
                    tempstr2 = "05"
                Case 6
                    tempstr2 = "06"
                Case 7
                    tempstr2 = "07"
                Case 8
                    tempstr2 = "08"
                Case 9
                    tempstr2 = "09"
                Case 10
                    tempstr2 = "10"
                Case 11
                    tempstr2 = "11"
                Case 12
                    tempstr2 = "12"
                Case 13
                    tempstr2 = "01"
                Case 14
                    tempstr2 = "02"
                Case 15
                    tempstr2 = "03"
                Case 16
                    tempstr2 = "04"
                Case 17
                    tempstr2 = "05"
                Case 18
                    tempstr2 = "06"
                Case 19
                    tempstr2 = "07"
                Case 20
                    tempstr2 = "08"
                Case 21
                    tempstr2 = "09"
                Case 22
                    tempstr2 = "10"
                Case 23
                    tempstr2 = "11"
                Case Else

            End Select

            ' Minute is an Integer stored as text, and the comparison below is numeric. Example: 7
            ' becomes "07".
            tempstr3 = DateTime.Now.Minute

            If tempstr3 < 10 Then
                tempstr3 = "0" + tempstr3
            End If


            ' The designator is formatted in the invariant culture, so it is "AM" or "PM" whatever
            ' the machine's own time format is.
            tempstr9 = DateTime.Now.ToLocalTime.ToString("tt", Globalization.CultureInfo.InvariantCulture)

            If tempstr9.Contains("AM") Then
                tempstr9 = "AM"
            Else
                If tempstr9.Contains("PM") Then
                    tempstr9 = "PM"
                Else
                    tempstr9 = "?"
                End If
            End If

            ' Only "y" or "Y" enables the schedule. Any other value, including an empty one,
            ' leaves the task off.
            If tempstr4 = "y" Or tempstr4 = "Y" Then
                ' All four parts are compared as exact strings: an English day name, a two-digit
                ' 12-hour hour, a two-digit minute and AM/PM. A saved hour or minute without its
                ' leading zero never matches.
                If tempstr5 = tempstr And tempstr6 = tempstr2 And tempstr7 = tempstr3 And tempstr8 = tempstr9 Then
                    BackupDatabaseFile()
                End If
            End If

        Catch ex As Exception
            Logger("CheckBackupTime()_Exception Error=" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Starts the advanced stock table update on the same match rule as CheckBackupTime, using the
    ''' update schedule.
    ''' </summary>
    Sub CheckAdvanceStockTableUpdateTime()
        Dim tempstr As String = Nothing
        Dim tempstr2 As String = Nothing
        Dim tempstr3 As String = Nothing
        Dim tempstr4 As String = Nothing
        Dim tempstr5 As String = Nothing
        Dim tempstr6 As String = Nothing
        Dim tempstr7 As String = Nothing
        Dim tempstr8 As String = Nothing
        Dim tempstr9 As String = Nothing

        Try

            GetDBUpdateSchedule(tempstr4, tempstr5, tempstr6, tempstr7, tempstr8)
            Select Case DateTime.Now.DayOfWeek
                Case 0
                    tempstr = "Sunday"
                Case 1
                    tempstr = "Monday"
                Case 2
                    tempstr = "Tuesday"
                Case 3
                    tempstr = "Wednesday"
                Case 4
                    tempstr = "Thursday"
                Case 5
                    tempstr = "Friday"
                Case 6
                    tempstr = "Saturday"
            End Select

            tempstr2 = DateTime.Now.ToLocalTime.Hour

            Select Case tempstr2
                   'conversion from 24 hour format to 12 hour format
                Case 0
                    tempstr2 = "12"
                Case 1
                    tempstr2 = "01"
                Case 2
                    tempstr2 = "02"
                Case 3
                    tempstr2 = "03"
                Case 4
                    tempstr2 = "04"
                Case 5
                    tempstr2 = "05"
                Case 6
                    tempstr2 = "06"
                Case 7
                    tempstr2 = "07"
                Case 8
                    tempstr2 = "08"
                Case 9
                    tempstr2 = "09"
                Case 10
                    tempstr2 = "10"
                Case 11
                    tempstr2 = "11"
                Case 12
                    tempstr2 = "12"
                Case 13
                    tempstr2 = "01"
                Case 14
                    tempstr2 = "02"
                Case 15
                    tempstr2 = "03"
                Case 16
                    tempstr2 = "04"
                Case 17
                    tempstr2 = "05"
                Case 18
                    tempstr2 = "06"
                Case 19
                    tempstr2 = "07"
                Case 20
                    tempstr2 = "08"
                Case 21
                    tempstr2 = "09"
                Case 22
                    tempstr2 = "10"
                Case 23
                    tempstr2 = "11"
                Case Else

            End Select

            tempstr3 = DateTime.Now.Minute

            If tempstr3 < 10 Then
                tempstr3 = "0" + tempstr3
            End If


            tempstr9 = DateTime.Now.ToLocalTime.ToString("tt", Globalization.CultureInfo.InvariantCulture)

            If tempstr9.Contains("AM") Then
                tempstr9 = "AM"
            Else
                If tempstr9.Contains("PM") Then
                    tempstr9 = "PM"
                Else
                    tempstr9 = "?"
                End If
            End If

            If tempstr4 = "y" Or tempstr4 = "Y" Then
                If tempstr5 = tempstr And tempstr6 = tempstr2 And tempstr7 = tempstr3 And tempstr8 = tempstr9 Then
                    FRM_MAIN.AutoUpdateAdvanceStockTable()
                End If
            End If

        Catch ex As Exception
            Logger("CheckAdvanceStockTableUpdateTime()_Exception Error=" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Starts the basic stock table update on the same match rule as CheckBackupTime, using the
    ''' update schedule.
    ''' </summary>
    Sub CheckBasicStockTableUpdateTime()
        Dim tempstr As String = Nothing
        Dim tempstr2 As String = Nothing
        Dim tempstr3 As String = Nothing
        Dim tempstr4 As String = Nothing
        Dim tempstr5 As String = Nothing
        Dim tempstr6 As String = Nothing
        Dim tempstr7 As String = Nothing
        Dim tempstr8 As String = Nothing
        Dim tempstr9 As String = Nothing

        Try

            ' This reads the same update schedule as CheckAdvanceStockTableUpdateTime, so one
            ' saved update time starts both the basic and the advanced table updates.
            GetDBUpdateSchedule(tempstr4, tempstr5, tempstr6, tempstr7, tempstr8)
            Select Case DateTime.Now.DayOfWeek
                Case 0
                    tempstr = "Sunday"
                Case 1
                    tempstr = "Monday"
                Case 2
                    tempstr = "Tuesday"
                Case 3
                    tempstr = "Wednesday"
                Case 4
                    tempstr = "Thursday"
                Case 5
                    tempstr = "Friday"
                Case 6
                    tempstr = "Saturday"
            End Select

            tempstr2 = DateTime.Now.ToLocalTime.Hour

            Select Case tempstr2
                   'conversion from 24 hour format to 12 hour format
                Case 0
                    tempstr2 = "12"
                Case 1
                    tempstr2 = "01"
                Case 2
                    tempstr2 = "02"
                Case 3
                    tempstr2 = "03"
                Case 4
                    tempstr2 = "04"
                Case 5
                    tempstr2 = "05"
                Case 6
                    tempstr2 = "06"
                Case 7
                    tempstr2 = "07"
                Case 8
                    tempstr2 = "08"
                Case 9
                    tempstr2 = "09"
                Case 10
                    tempstr2 = "10"
                Case 11
                    tempstr2 = "11"
                Case 12
                    tempstr2 = "12"
                Case 13
                    tempstr2 = "01"
                Case 14
                    tempstr2 = "02"
                Case 15
                    tempstr2 = "03"
                Case 16
                    tempstr2 = "04"
                Case 17
                    tempstr2 = "05"
                Case 18
                    tempstr2 = "06"
                Case 19
                    tempstr2 = "07"
                Case 20
                    tempstr2 = "08"
                Case 21
                    tempstr2 = "09"
                Case 22
                    tempstr2 = "10"
                Case 23
                    tempstr2 = "11"
                Case Else

            End Select

            tempstr3 = DateTime.Now.Minute

            If tempstr3 < 10 Then
                tempstr3 = "0" + tempstr3
            End If


            tempstr9 = DateTime.Now.ToLocalTime.ToString("tt", Globalization.CultureInfo.InvariantCulture)

            If tempstr9.Contains("AM") Then
                tempstr9 = "AM"
            Else
                If tempstr9.Contains("PM") Then
                    tempstr9 = "PM"
                Else
                    tempstr9 = "?"
                End If
            End If

            If tempstr4 = "y" Or tempstr4 = "Y" Then
                If tempstr5 = tempstr And tempstr6 = tempstr2 And tempstr7 = tempstr3 And tempstr8 = tempstr9 Then
                    FRM_MAIN.AutoUpdateBasicStockTable()
                End If
            End If

        Catch ex As Exception
            Logger("CheckBasicStockTableUpdateTime()_Exception Error=" & ex.Message)
        End Try
    End Sub

End Class
