' Copies rows listed in a DataUploader queue table on a timer. Each tick reads the queue into the
' shared dtDataUpload, stops the timer and hands the rows to a BackgroundWorker. For each entry,
' the worker checks the table and key column on CONN_O and deletes rows with that key there. If
' Method is "Insert", it then re-inserts the rows fetched through DTCreate, and it finally removes
' the entry through CONN. ProgressChanged moves the bar per finished entry, and RunWorkerCompleted
' restarts the timer, so only one batch runs at a time.
Imports System.Data.SqlClient
Imports ExcelLibrary.SpreadSheet
Imports ExcelLibrary.CompoundDocumentFormat
Imports System.Data.OleDb
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq


Public Class Uploader
    ''' <summary>
    ''' Filled on each tick and read by the worker while the timer is stopped, so it is not refilled
    ''' mid-batch.
    ''' </summary>
    Dim dtDataUpload As New DataTable
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Style values 0 to 9 each pick a back color, with 4 and 7 sharing WhiteSmoke; any other
        ' value keeps the form's default color.
        StyleManager.ManagerStyle = My.Settings.Style
        If My.Settings.Style = 0 Then
            Me.BackColor = Color.FromArgb(194, 217, 247)
        End If
        If My.Settings.Style = 1 Then
            Me.BackColor = Color.FromArgb(202, 205, 214)
        End If
        If My.Settings.Style = 2 Then
            Me.BackColor = Color.FromArgb(125, 125, 125)
        End If
        If My.Settings.Style = 3 Then
            Me.BackColor = Color.FromArgb(238, 243, 250)
        End If
        If My.Settings.Style = 4 Then
            Me.BackColor = Color.WhiteSmoke
        End If
        If My.Settings.Style = 5 Then
            Me.BackColor = Color.FromArgb(207, 221, 238)
        End If
        If My.Settings.Style = 6 Then
            Me.BackColor = Color.FromArgb(211, 211, 211)
        End If
        If My.Settings.Style = 7 Then
            Me.BackColor = Color.WhiteSmoke
        End If
        If My.Settings.Style = 8 Then
            Me.BackColor = Color.FromArgb(208, 215, 226)
        End If
        If My.Settings.Style = 9 Then
            Me.BackColor = Color.White
        End If

        TimerInsert.Enabled = True
        TimerInsert.Start()
    End Sub

    
    Private Sub TimerInsert_Tick(sender As Object, e As EventArgs) Handles TimerInsert.Tick
        ' Any exception here is dropped; if it happens before Stop, the timer keeps polling on
        ' later ticks.
        Try
            DTCreate("SELECT * FROM DataUploader", dtDataUpload)
            ' An empty queue leaves the timer running so it polls again.
            If dtDataUpload.Rows.Count > 0 Then
                PB.Value = 0
                PB.Maximum = dtDataUpload.Rows.Count
                ' Stopping the timer before RunWorkerAsync keeps later ticks from starting the
                ' worker while it is busy; RunWorkerCompleted starts it again.
                TimerInsert.Stop()
                BackgroundInsert.RunWorkerAsync()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BackgroundInsert_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundInsert.DoWork

        Try
            Dim tablename As String
            Dim keycol As String
            Dim keyval As String
            For Each dr As DataRow In dtDataUpload.Rows
                tablename = dr("TableName")
                keycol = dr("KeyCol")
                keyval = dr("KeyVal")
                ' cmd2 runs the existence check, the delete and every insert on the CONN_O
                ' connection.
                Dim cmd2 As New SqlCommand
                With cmd2
                    .Connection = CONN_O.Open
                    .Parameters.Clear()
                    .CommandText = "SELECT CASE WHEN OBJECT_ID(@TableName) IS NOT NULL AND COL_LENGTH(@TableName, @KeyCol) IS NOT NULL THEN 1 ELSE 0 END"
                    .Parameters.AddWithValue("@TableName", tablename)
                    .Parameters.AddWithValue("@KeyCol", keycol)
                    ' An unknown table or key column skips only this entry. It stays in
                    ' DataUploader and is read again on the next tick.
                    If CInt(.ExecuteScalar()) <> 1 Then
                        Continue For
                    End If
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@KeyVal", dr("KeyVal"))
                End With
                With cmd2
                    ' Rows with this key are deleted first, so an "Insert" entry replaces them and
                    ' any other Method value only deletes.
                    .CommandText = "DELETE FROM " & tablename & " WHERE " & keycol & "=@KeyVal"
                    .ExecuteNonQuery()
                End With

                If dr("Method") = "Insert" Then
                    Dim dtdua As New DataTable
                    ' Quotes in the key are doubled so the value stays inside the string literal.
                    DTCreate("SELECT * FROM " & tablename & " WHERE " & keycol & "='" & keyval.Replace("'", "''") & "'", dtdua)
                    For Each d As DataRow In dtdua.Rows
                        Dim isisaja As String = ""
                        Dim idx As Integer = 0
                        cmd2.Parameters.Clear()
                        ' Parameters follow the SELECT's column order, and an INSERT without a
                        ' column list needs the target to have the same columns in the same order.
                        For Each c As DataColumn In dtdua.Columns
                            isisaja &= "@p" & idx & ","
                            cmd2.Parameters.AddWithValue("@p" & idx, d("" & c.ColumnName & ""))
                            idx += 1
                        Next
                        isisaja = "(" & isisaja & ")"
                        ' For example, three columns build "(@p0,@p1,@p2,)", and dropping the
                        ' trailing comma gives "(@p0,@p1,@p2)".
                        isisaja = isisaja.Replace(",)", ")")
                        With cmd2
                            .CommandText = "INSERT INTO " & tablename & " VALUES " & isisaja & ""
                            .ExecuteNonQuery()
                        End With
                    Next
                End If

                ' The entry is removed through CONN only after its copy succeeded; matching all
                ' three key fields also removes duplicate entries for the same key.
                Dim cmd3 As New SqlCommand
                With cmd3
                    .Connection = CONN.Open
                    .CommandText = "DELETE FROM  DataUploader WHERE TableName=@TableName AND KeyCol=@KeyCol AND KeyVal=@KeyVal"
                    .Parameters.AddWithValue("@TableName", tablename)
                    .Parameters.AddWithValue("@KeyCol", keycol)
                    .Parameters.AddWithValue("@KeyVal", keyval)
                    .ExecuteNonQuery()
                End With
                ' Reported once per completed entry; skipped entries do not move the bar.
                BackgroundInsert.ReportProgress(0)
            Next
        Catch ex As Exception
            ' The entry that failed and the later ones stay in DataUploader and are read again on
            ' the next tick; RunWorkerCompleted shows the error.
            e.Result = ex
        End Try
    End Sub

    Private Sub BackgroundInsert_ProgressChanged(sender As Object, e As System.ComponentModel.ProgressChangedEventArgs) Handles BackgroundInsert.ProgressChanged
        PB.Value += 1
    End Sub

    Private Sub BackgroundInsert_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundInsert.RunWorkerCompleted
        ' A batch stopped by an error shows it and leaves the bar where it stopped; otherwise the
        ' bar is set full, also past entries skipped for an unknown table.
        If TypeOf e.Result Is Exception Then
            MsgBox("Upload Gagal" & vbCrLf & CType(e.Result, Exception).Message, MsgBoxStyle.Critical)
        Else
            PB.Value = PB.Maximum
        End If
        TimerInsert.Start()
    End Sub
End Class
