Imports System.IO
Imports System.Net
Imports System.Runtime.InteropServices
Imports System.Drawing.Printing

Partial Public NotInheritable Class MainForm2
    Inherits Form

#Region " SUPPORTO "
    Private Sub SaveDatabaseBackup()
        Dim pwd As String = String.Empty
        Dim FileLoc As String = SettingsAccess.Settings.LocBackUp
        Dim FileBook As String = SettingsAccess.Settings.Book
        If FileLoc = String.Empty Then FileLoc = FileBook
        Try
            With SaveFileDialog1
                .Title = "Choice a directory to save the FILE."
                .InitialDirectory = FileLoc
                .DefaultExt = "swt"
                .AddExtension = True
                .FileName = String.Empty
                .Filter = "Swift E-Logbook Files (*.sl5)|*.sl5"

                If .ShowDialog() <> DialogResult.Cancel Then
                    Dim target As String = IO.Path.Combine(IO.Path.GetTempPath, IO.Path.GetRandomFileName)
                    IO.File.Copy(FileBook, target, True)
                    If AppHelpers.BookHasPassword Then
                        pwd = InputBox("Insert a Password for Logbook file encrypt.", "Security DB", String.Empty)
                    End If
                    Dim fn As String
                    Dim cFILE As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & target & ";" & _
                                        "Jet OLEDB:Engine Type=5;" & _
                                        "Jet OLEDB:Database Password=" & pwd & ";"

                    Dim cn As Object = AppHelpers.ComActivator.CreateInstance("ADODB.Connection")
                    cn.ConnectionString = cFILE

                    Try
                        cn.Open()
                    Catch
                    End Try

                    If Not (cn.Exists) Then
                        Try
                            cn.Execute(Nothing, cn.Properties.EngineType)
                        Catch
                        End Try
                    End If
                    If Not (cn.Exists) Then
                        Try
                            cn.Execute(Nothing, cn.Properties.Password)
                        Catch
                        End Try
                    End If
                    If Not (cn.Exists) Then
                        Try
                            cn.Execute(Nothing, cn.Properties.Encrypt)
                        Catch
                        End Try
                    End If

                    Try
                        cn.Open(cFILE)
                        cn.Close()
                    Catch
                    End Try

                    fn = IO.Path.GetDirectoryName(target) & "\" & IO.Path.GetFileNameWithoutExtension(target) & ".ldb"
                    Try
                        IO.File.Delete(fn)
                        fn = String.Empty
                    Catch
                    End Try
                    Dim tdbs As String = target.Substring(target.LastIndexOf("\") + 1)
                    Try
                        Dim bytes As Byte() = AppHelpers.CompressBytes(IO.File.ReadAllBytes(target))
                        If IO.File.Exists(.FileName) Then
                            IO.File.Delete(.FileName)
                        End If
                        IO.File.WriteAllBytes(.FileName, bytes)
                        IO.File.Delete(target)
                    Catch ex As Exception
                        MessageBox.Show("Error on save file :" & ex.ToString, String.Empty, MessageBoxButtons.OK)
                    End Try

                    Try
                        Dim TMPFile As String = IO.Path.Combine(IO.Path.GetTempPath, IO.Path.GetRandomFileName)
                        Dim ntdbf As String = TMPFile.Substring(TMPFile.LastIndexOf("\") + 1)
                        Dim tqui As String = ntdbf.Remove(ntdbf.LastIndexOf("."))
                        Dim abytes As Byte() = AppHelpers.DecompressBytes(IO.File.ReadAllBytes(.FileName))
                        IO.File.WriteAllBytes(TMPFile, abytes)
                        Dim CharFILE As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & TMPFile & ";" & _
                                            "Jet OLEDB:Engine Type=5;" & _
                                            "Jet OLEDB:Database Password=" & pwd & ";"
                        Dim cpp As Object = AppHelpers.ComActivator.CreateInstance("ADODB.Connection")
                        cpp.ConnectionString = CharFILE
                        If cpp.State <> ConnectionState.Open Then cpp.Open()
                        cpp.BeginTrans()
                        cpp.Close()
                        IO.File.Delete(TMPFile)
                    Catch
                        MessageBox.Show("Internal error while manipulating file " & .FileName, String.Empty, MessageBoxButtons.OK)
                    End Try

                    SettingsAccess.Settings.LocBackUp = IO.Path.GetDirectoryName(.FileName)
                    SettingsAccess.Settings.Save()
                End If
            End With

        Catch e As COMException
            MessageBox.Show(e.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch e As IOException
            MessageBox.Show(e.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub RestoreDatabaseBackup(ByVal backupFile As String)
        Dim FileLoc As String
        Dim TMPFile As String
        Dim FileBook As String = SettingsAccess.Settings.Book
        If backupFile <> String.Empty Then
            FileLoc = backupFile
        Else
            FileLoc = SettingsAccess.Settings.LocBackUp
            If FileLoc = String.Empty Then FileLoc = FileBook
            With OpenFileDialog1
                .Title = "Choice the backup file to restore."
                .InitialDirectory = FileLoc
                .DefaultExt = "swt"
                .FileName = String.Empty
                .Filter = "Swift E-Logbook Files (*.sl5)|*.sl5"
                If .ShowDialog() = DialogResult.Cancel Then Exit Sub
                FileLoc = .FileName
            End With
        End If
        Try
            TMPFile = IO.Path.Combine(IO.Path.GetTempPath, IO.Path.GetRandomFileName)
            IO.File.Copy(FileLoc, TMPFile, True)
            SaveFileDialog1.Title = "Choice where to restore the Logbook."
            SaveFileDialog1.InitialDirectory = FileBook
            SaveFileDialog1.DefaultExt = "mdb"
            SaveFileDialog1.AddExtension = True
            SaveFileDialog1.FileName = String.Empty
            SaveFileDialog1.Filter = "Logbook Database Files (*.mdb)|*.mdb"
            If SaveFileDialog1.ShowDialog() <> DialogResult.Cancel Then
                Try
                    Dim ntdbf As String = TMPFile.Substring(TMPFile.LastIndexOf("\") + 1)
                    Dim tqui As String = ntdbf.Remove(ntdbf.LastIndexOf("."))
                    Dim abytes As Byte() = AppHelpers.DecompressBytes(IO.File.ReadAllBytes(TMPFile))
                    IO.File.WriteAllBytes(SaveFileDialog1.FileName, abytes)
                Catch
                    Try
                        IO.File.Copy(FileLoc, SaveFileDialog1.FileName, True)
                    Catch
                        MessageBox.Show("Internal error while restoring the backup file.", String.Empty, MessageBoxButtons.OK)
                    End Try
                End Try
                IO.File.Delete(TMPFile)
                SettingsAccess.Settings.Book = SaveFileDialog1.FileName
                SettingsAccess.Settings.Save()
                uCreateOpenLogbook()
                ShowExpiryWarnings()
            End If
        Catch e As COMException
            MessageBox.Show(e.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub PrintWatermark(ByVal ev As System.Drawing.Printing.PrintPageEventArgs)
        If AppHelpers.SelectedIndex < 2 Then
            ' Configure pen and brushes for text, shapes, and background
            Dim myPen As Pen = New Pen(Color.Black)
            Dim solidBrush As SolidBrush = New SolidBrush(Color.White)
            Dim drawFont As Font = New Font(AppHelpers.DisplayFont.Name, 36, FontStyle.Bold)
            ' Draw rectangle
            myPen.Width = 3I
            ev.Graphics.RotateTransform(325, System.Drawing.Drawing2D.MatrixOrder.Prepend)
            ev.Graphics.FillRectangle(solidBrush, ComputeHeaderX(10), OffsetVertical(1100), ScaleHorizontal(1210), ScaleVertical(200))
            ev.Graphics.DrawRectangle(myPen, ComputeHeaderX(10), OffsetVertical(1100), ScaleHorizontal(1210), ScaleVertical(200))
            solidBrush = New SolidBrush(Color.Red)
            ev.Graphics.DrawString("Draft Only", drawFont, solidBrush, ComputeHeaderX(12), OffsetVertical(1150))
        End If
    End Sub

    Private Function DownloadFile(ByVal remoteUri As String, ByVal fileName As String) As Boolean
        ' This method will download remote file from WebURL
        Dim request As HttpWebRequest = WebRequest.Create(remoteUri)
        request.Credentials = CredentialCache.DefaultCredentials
        Dim Response As HttpWebResponse = Nothing
        Net.ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
        Net.ServicePointManager.DefaultConnectionLimit = 9999
        Try
            Response = request.GetResponse
        Catch ex As WebException

            If ex.Response Is Nothing Then
                If ex.Status.ToString = "ConnectFailure" Then MessageBox.Show("Connection Failure." & vbNewLine & "Please verify if Wi-Fi connection is enabled and/or try to downloading again.", String.Empty, MessageBoxButtons.OK)
                Return False
            Else

                If ex.Message.Contains("RemoteCertificateChainErrors") Then
                    MessageBox.Show("Connection denied to remote site." & vbNewLine & "The application don't can receive the request data.", String.Empty, MessageBoxButtons.OK)
                    Return False
                End If

            End If
        End Try

        Dim RemoteDate As DateTime
        Try
            Using responseStream As Stream = Response.GetResponseStream()
                WriteStreamToFile(responseStream, fileName)
            End Using
            If Date.TryParse(Response.GetResponseHeader("Last-Modified"), RemoteDate) Then IO.File.SetLastWriteTime(fileName, RemoteDate)
            Return True
        Catch
            Return False
        Finally
            If Not Response Is Nothing Then
                Response.Close()
            End If
        End Try
    End Function

    Private Shared Sub WriteStreamToFile(ByVal source As Stream, ByVal target As String)

        Dim buffer As Byte() = New Byte(4096) {}
        Dim count As Int32
        Dim tempFile As String = IO.Path.Combine(IO.Path.GetTempPath, IO.Path.GetRandomFileName)

        Try
            Using fs As IO.FileStream = System.IO.File.OpenWrite(tempFile)
                Do
                    count = source.Read(buffer, 0, buffer.Length)
                    If count > 0 Then fs.Write(buffer, 0, count)
                Loop While count > 0
            End Using
            If IO.File.Exists(target) Then IO.File.Delete(target)
            IO.File.Copy(tempFile, target)
        Catch
        Finally
            If IO.File.Exists(tempFile) Then IO.File.Delete(tempFile)
        End Try

    End Sub

    Private Sub RefreshRecordsFromRemote()
        Me.Cursor = Cursors.WaitCursor
        Me.Refresh()
        Dim lCommand As Object = AppHelpers.ComActivator.CreateInstance("ADODB.Command")
        lCommand.CommandType = CommandType.Text
        lCommand.ActiveConnection = AppHelpers.GetAirfieldsConnection()
        Dim lPath As String = IO.Path.Combine(IO.Path.GetTempPath, IO.Path.GetRandomFileName.Replace(Chr(46), String.Empty) & ".def")
        If Not DownloadFile(UpdateScriptsUrl & "ApplyGrid.def", lPath) Then
            Me.Cursor = Cursors.Default
            Return
        End If
        Dim lappRich As RichTextBox, scriptPath, lGridApply(), scriptLines(), gridFields(), scriptFields() As String, p As Integer, lv As Integer
        Using lTmpl As New RichTextBox
            lTmpl.LoadFile(lPath, RichTextBoxStreamType.PlainText)
            lGridApply = Split(lTmpl.Text, vbCrLf, , CompareMethod.Binary)
        End Using

        Dim lUpper As Integer = lGridApply.GetUpperBound(0)
        Dim appliedMark As Integer = 0
        lCommand.CommandText = "SELECT * FROM bookStyle"
        If AppHelpers.GetAirfieldsConnection().State = ConnectionState.Closed Then
            AppHelpers.GetAirfieldsConnection().open()
        End If
        If CInt(lCommand.RecordCount) = 0 Then
            lCommand.commandText = "INSERT INTO bookStyle (tId) VALUES (0);"
            lCommand.execute()
            lCommand.commandText = Chr(67) & "REATE INDEX [PrimaryKey] ON [bookStyle] ([ID]) WITH PRIMARY;"
            lCommand.execute()
        Else
            lCommand.CommandText = "SELECT MAX(tId) FROM bookStyle"
            appliedMark = CInt(lCommand.ExecuteScalar())
        End If
        Dim appliedCount As Integer = 0
        For p = 0 To lUpper
            If (lGridApply(p).Trim.Length > 0) Then
                gridFields = Split(lGridApply(p), ";", , CompareMethod.Binary)
                If Val(gridFields(0)) <= appliedMark Then Continue For
                scriptPath = Path.Combine(Path.GetTempPath, IO.Path.GetRandomFileName.Replace(Chr(46), String.Empty) & ".def")
                If DownloadFile(UpdateScriptsUrl & gridFields(1), scriptPath) Then
                    lappRich = New RichTextBox
                    Using lappRich
                        lappRich.LoadFile(scriptPath, RichTextBoxStreamType.PlainText)
                        scriptLines = Split(lappRich.Text, vbCrLf, , CompareMethod.Binary)
                    End Using
                    Dim lastLine As Integer = scriptLines.GetUpperBound(0)

                    Dim runSql As Boolean = False

                    For lv = 0 To lastLine
                        If Not (scriptLines(lv).Trim.Length > 0) Then Continue For
                        scriptFields = Split(scriptLines(lv), ";", , CompareMethod.Binary)
                        Dim query As String
                        query = scriptFields(1)
                        If query = "readme" Then
                            runSql = True
                        ElseIf query = "ignore" Then
                            runSql = False
                        ElseIf query = "apply" Then
                        Else
                            lCommand.CommandText = scriptFields(1)
                            Dim rowCount As Integer = CInt(lCommand.RecordCount)
                            Dim lLevel As Integer = CInt(Val(scriptFields(3)))
                            Dim comparison As String = scriptFields(2)
                            If comparison = ">" Then
                                runSql = (rowCount > lLevel)
                            ElseIf comparison = "<" Then
                                runSql = (rowCount < lLevel)
                            ElseIf comparison = "=" Then
                                runSql = rowCount = lLevel
                            End If
                        End If

                        If runSql Then
                            lCommand.CommandText = scriptFields(4)
                            lCommand.Execute()
                        End If

                    Next
                    appliedCount += 1
                    lCommand.commandText = vbCrLf & "INSERT INTO bookStyle (tId) VALUES (" & CLng(Val(gridFields(0))) & ")"
                    lCommand.execute()
                End If
            End If
        Next
        Me.Cursor = Cursors.Default

        If appliedCount > 0 Then
            MessageBox.Show("Applied No. " & appliedCount & " Script to database." & vbNewLine & "You can see the comment, in plain text, about Applied Script in adopted directory(ies).", "Troubleshooting", MessageBoxButtons.OK)
        Else
            MessageBox.Show("Not Founds Script to Apply in your Data", "Troubleshooting", MessageBoxButtons.OK)
        End If
        If AppHelpers.GetAirfieldsConnection().State = ConnectionState.Open Then
            AppHelpers.GetAirfieldsConnection().close()
        End If

    End Sub

    Private Sub RefreshButtonClick(ByVal sender As Object, ByVal e As System.EventArgs)
        RefreshRecordsFromRemote()
    End Sub
#End Region

End Class
