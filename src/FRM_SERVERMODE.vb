' Lets the user choose between an embedded and a client/server Firebird connection, and stores
' that choice in the SERVERTYPE column of SERVERMODETABLE. Load reads the stored value through the
' current SQLConnectionString, then sets the radio buttons and the shared ServerMode from it. OK
' switches SQLConnectionString to the matching preset and writes the new mode through that string.
' Cancel puts the buttons back to the committed ServerMode. All three handlers log failures
' through Logger, show a message box and keep the form open.
Imports Microsoft
Imports System.Resources
Imports System.Windows
Imports System.Data.Sql
Imports FirebirdSql
Imports FirebirdSql.Data
Imports FirebirdSql.Data.FirebirdClient

Public Class FRM_SERVERMODE
    Private Sub btn_ConfigureServerMode_Cancel_Click(sender As Object, e As EventArgs) Handles btn_ConfigureServerMode_Cancel.Click

        ' /////////////////////// CANCEL VB SCRIPT---////////////////////////// 

        Dim LogString As String = Nothing

        Try

            ' Throws away the unsaved selection by matching the buttons to the committed
            ' ServerMode. Any value other than the two known names selects Embedded, just as Load
            ' does.
            If (ServerMode = "ClientServer") Then
                RadioButton_ClientServer.Checked = True

            ElseIf (ServerMode = "Embedded") Then
                RadioButton_Embedded.Checked = True

            Else
                RadioButton_Embedded.Checked = True

            End If

            Me.Close()

        Catch ex As Exception

            LogString = Now.ToString() & ", " & "btn_ConfigureServerMode_Cancel_Click()_Exception Error, Message=" & ex.Message
            Call Logger(LogString)

            ' Display a short message to inform the user.
            MessageBox.Show("btn_ConfigureServerMode_Cancel_Click()_Exception Error" & "=" & ex.Message, _
            "Exception Error", MessageBoxButtons.OK)
            Exit Sub

        End Try
    End Sub

    ''' <summary>
    ''' The three branches are identical apart from the preset string and the mode name. Pools are
    ''' cleared, the shared values are switched, and the update is then written through the new
    ''' string, so it lands in the database reached under the new mode.
    ''' </summary>
    Private Sub btn_ConfigureServerMode_OK_Click(sender As Object, e As EventArgs) Handles btn_ConfigureServerMode_OK.Click
        ' /////////////////////// OK VB SCRIPT---////////////////////////// 
        Dim LogString As String = Nothing

        Dim MyFbCommand As FirebirdSql.Data.FirebirdClient.FbCommand = Nothing
        Dim OldServerMode As String = ServerMode
        Dim OldSQLConnectionString As String = SQLConnectionString

        Try

            If (RadioButton_Embedded.Checked = True) Then
                ' Drops pooled connections that were opened under the old string before the mode
                ' changes.
                FirebirdSql.Data.FirebirdClient.FbConnection.ClearAllPools()

                'Firebird SQL Database Server Embedded connectivity mode config string.

                SQLConnectionString = SQLConnectionString_Embedded

                ' ServerMode and SQLConnectionString are assigned before Open; if Open or the
                ' update throws, the Catch puts both back and the form remains open.
                ServerMode = "Embedded"

                ' Create Connection 
                Dim myFbConn As New FirebirdSql.Data.FirebirdClient.FbConnection(SQLConnectionString)
                ' The UPDATE has no WHERE clause, so it writes the mode to every row of
                ' SERVERMODETABLE. Load later reads the value back from whichever row the query
                ' returns first.
                MyFbCommand = New FirebirdSql.Data.FirebirdClient.FbCommand("UPDATE ""SERVERMODETABLE""SET ""SERVERTYPE""='" _
                              & Trim(ServerMode) & "'", myFbConn)


                myFbConn.Open()

                MyFbCommand.ExecuteNonQuery()

                myFbConn.Close()

            ElseIf (RadioButton_ClientServer.Checked = True) Then
                FirebirdSql.Data.FirebirdClient.FbConnection.ClearAllPools()

                SQLConnectionString = SQLConnectionString_ClientServer

                ServerMode = "ClientServer"
                ' Create Connection 
                Dim myFbConn As New FirebirdSql.Data.FirebirdClient.FbConnection(SQLConnectionString)

                MyFbCommand = New FirebirdSql.Data.FirebirdClient.FbCommand("UPDATE ""SERVERMODETABLE""SET ""SERVERTYPE""='" _
                               & Trim(ServerMode) & "'", myFbConn)

                myFbConn.Open()

                MyFbCommand.ExecuteNonQuery()
                myFbConn.Close()

            Else
                ' With neither button checked, the code falls back to Embedded, the same default
                ' that Load and Cancel use.
                FirebirdSql.Data.FirebirdClient.FbConnection.ClearAllPools()

                SQLConnectionString = SQLConnectionString_Embedded

                ServerMode = "Embedded"

                Dim myFbConn As New FirebirdSql.Data.FirebirdClient.FbConnection(SQLConnectionString)

                MyFbCommand = New FirebirdSql.Data.FirebirdClient.FbCommand("UPDATE ""SERVERMODETABLE""SET ""SERVERTYPE""='" _
                              & Trim(ServerMode) & "'", myFbConn)

                myFbConn.Open()

                MyFbCommand.ExecuteNonQuery()
                myFbConn.Close()

            End If

            Me.Close()

        Catch ex As Exception
            ' MyFbCommand is assigned only after its connection exists. If it is Nothing, the
            ' failure came earlier and there is no connection to close.
            If MyFbCommand IsNot Nothing Then MyFbCommand.Connection.Close()
            ServerMode = OldServerMode
            SQLConnectionString = OldSQLConnectionString

            LogString = Now.ToString() & ", " & "btn_ConfigureServerMode_OK_Click()_Exception Error, Message=" & ex.Message
            Call Logger(LogString)

            ' Display a short message to inform the user.
            MessageBox.Show("btn_ConfigureServerMode_OK_Click()_Exception Error" & "=" & ex.Message, _
            "Exception Error", MessageBoxButtons.OK)
            Exit Sub

        End Try
    End Sub

    Private Sub FRM_SERVERMODE_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' FORM LOADING VB SCRIPT 

        Dim LogString As String = Nothing
        Dim ServerModeString As String
        ' Built from the connection string in effect when the form opens, so the stored mode is
        ' read through whichever mode is currently active.
        Dim myFbConn As New FirebirdSql.Data.FirebirdClient.FbConnection(SQLConnectionString)

        Try

            btn_ConfigureServerMode_Cancel.Focus()

            Dim MyFbCommand As New FirebirdSql.Data.FirebirdClient.FbCommand("SELECT " & _
            """SERVERTYPE""" & " FROM " & """SERVERMODETABLE""", myFbConn)

            myFbConn.Open()

            ' ExecuteScalar returns the first column of the first row. On an empty table it
            ' returns Nothing, which matches neither name and takes the Embedded default.
            ServerModeString = CStr(MyFbCommand.ExecuteScalar())
            myFbConn.Close()

            If (ServerModeString = "ClientServer") Then
                RadioButton_ClientServer.Checked = True
                ServerMode = "ClientServer"
            ElseIf (ServerModeString = "Embedded") Then
                RadioButton_Embedded.Checked = True
                ServerMode = "Embedded"
            Else
                RadioButton_Embedded.Checked = True 'Default server mode is Embedded
                ServerMode = "Embedded"
            End If

        Catch ex As Exception
            ' Closes a connection that may have been opened before the failure, so it is not left
            ' open when the handler exits.
            myFbConn.Close()

            LogString = Now.ToString() & ", " & "FRM_SERVERMODE_Load()_Exception Error, Message=" & ex.Message
            Call Logger(LogString)

            ' Display a short message to inform the user.
            MessageBox.Show("FRM_SERVERMODE_Load()_Exception Error" & "=" & ex.Message, _
            "Exception Error", MessageBoxButtons.OK)
            Exit Sub
        End Try
    End Sub
End Class
