Imports System.ComponentModel
Imports WildCombo
Imports System.Data.SqlClient

Public NotInheritable Class ComboLookupDialog
#Region "Public Properties"
    Protected ResultValue As String = String.Empty
    Protected ResultText As String = String.Empty
#End Region
    ''' <summary>
    ''' Created late-bound from the host assembly, so member calls on it resolve only at run time.
    ''' </summary>
    Private sqlcmd As Object = AppHelpers.HostAssembly.CreateInstance(StackGuard.cr(-1286662555))
    Private mdr As Object
    Private WithEvents worker As New BackgroundWorker()
    Private sqlda As Object = AppHelpers.HostAssembly.CreateInstance(StackGuard.cr(-1286662242))
    Private _result As IList(Of String) = New List(Of String)()
    ''' <summary>
    ''' Shows the lookup waypoint dialog but passes the reference of the first parameter as the result
    ''' </summary>
    ''' <param name="Let_First"></param>
    ''' <param name="Let_Second"></param>
    ''' <returns></returns>
    Public Function ShowLookup(ByRef Let_First As String, ByRef Let_Second As String) As DialogResult
        Txt_Second.Text = Let_Second
        'Get the data
        sqlcmd.Connection = AppHelpers.GetLogbookConnection()
        sqlcmd.CommandType = CommandType.Text
        sqlcmd.CommandText = "select distinct waypointbaseid from waypoints"
        sqlda.SelectCommand = sqlcmd
        ' Starts loading before ShowDialog blocks, so the query runs while the dialog is already
        ' on screen.
        worker.RunWorkerAsync()
        ShowDialog()
        ' ShowDialog returns only after the form closes; the results stay empty unless OK was
        ' clicked.
        Let_First = ResultValue
        Let_Second = ResultText
        Return DialogResult
    End Function
    ''' <summary>
    ''' Background work to load the waypoint ids from the database
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub worker_DoWork(sender As Object, e As DoWorkEventArgs) Handles worker.DoWork
        Dim worker_table As New DataTable("test")
        sqlda.Fill(worker_table)
        For Each item As DataRow In worker_table.Rows
            ' The column name must match the one selected in Execute.
            _result.Add(item("waypointbaseid").ToString())
        Next
    End Sub
    ''' <summary>
    ''' Upon worker completion update the displayed combo box to contain the new lists
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub worker_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles worker.RunWorkerCompleted
        ' RunWorkerCompleted is raised on the thread that started the worker, so the combo can be
        ' updated here.
        If e.Error IsNot Nothing Then
            MessageBox.Show(e.Error.Message, Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If
        Cbo_First.Items.Clear()
        Cbo_First.Items.AddRange(_result.ToArray())
    End Sub
    ''' <summary>
    ''' On click, the form exits and the result can be used by the caller
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub Btn_Accept_Click(sender As Object, e As System.EventArgs) Handles Btn_Accept.Click
        DialogResult = DialogResult.OK
        ' This is the combo text, which can be typed and need not be an item in the list.
        ResultValue = Cbo_First.Text
        ResultText = Txt_Second.Text
        Close()
    End Sub
    ''' <summary>
    ''' On click, the form exits
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub Btn_Cancel_Click(sender As Object, e As System.EventArgs) Handles Btn_Cancel.Click
        DialogResult = DialogResult.Cancel
        Close()
    End Sub
    ''' <summary>
    ''' When a new word is selected in the combo box, look up the full text and update the label as such
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub Cbo_First_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Cbo_First.SelectedIndexChanged
        sqlcmd.CommandText = "Select waypointname from waypoints where waypointbaseid=@waypointbaseid"
        ' Clearing first keeps repeated selections from adding a second @waypointbaseid parameter.
        sqlcmd.Parameters.Clear()
        Dim idParameter As Object = sqlcmd.CreateParameter()
        idParameter.ParameterName = "@waypointbaseid"
        idParameter.Value = Cbo_First.Text
        sqlcmd.Parameters.Add(idParameter)

        'We need to open the connection if it's been closed.
        'otherwise, the next action will cause an error.
        If AppHelpers.GetLogbookConnection().State = ConnectionState.Closed Then
            AppHelpers.GetLogbookConnection().Open()
        End If
        'Execute the query, open the readable stream back to the application
        'and loop through the rows that were read.

        mdr = Nothing
        Try
            mdr = sqlcmd.ExecuteReader()

            ' With several rows the label ends on the last name; with none it keeps its previous text.
            While mdr.Read()
                Lbl_First.Text = mdr(0)
            End While
        Finally
            If mdr IsNot Nothing Then mdr.Close()
            ' Close Connection to DB
            AppHelpers.GetLogbookConnection().Close()
        End Try
    End Sub

End Class
