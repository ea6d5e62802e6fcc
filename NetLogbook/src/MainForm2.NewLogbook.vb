Partial Public NotInheritable Class MainForm2
    Inherits System.Windows.Forms.Form

    Private Sub ExportToFile()
        'ATTENTION: this sub copies an .slg file to a new one (presumably a V2 file)
        Dim newBookConnection As Object = AppHelpers.HostAssembly.CreateInstance(StackGuard.cr(-1286630758))
        Dim res As DialogResult

        If AppHelpers.GetLogbookConnection() Is Nothing Then
            AppHelpers.SetLogbookConnection(AppHelpers.HostAssembly.CreateInstance(StackGuard.cr(-1286630758)))
        Else
            res = MessageBox.Show(StackGuard.cr(-1286725929), StackGuard.cr(-1286608992), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        End If

        Dim resp As DialogResult
        If res = Windows.Forms.DialogResult.Yes Then
            resp = MessageBox.Show(StackGuard.cr(-1286725901), StackGuard.cr(-1286608992), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        End If

        If resp = Windows.Forms.DialogResult.Yes Then
            Dim import As New ImportForm
            import.Dymn.Visible = False
            import.RadioButton4.Enabled = True
            import.ShowDialog()
        End If

        Dim fdl As SaveFileDialog = SaveFileDialog1  'here we define the Save DialogBox...

        SaveFileDialog1.Reset()

        fdl.AddExtension = True
        fdl.DefaultExt = StackGuard.cr(-1286610371)
        fdl.Filter = StackGuard.cr(-1286726117)
        fdl.InitialDirectory = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), StackGuard.cr(-1286609307))
        fdl.Title = StackGuard.cr(-1286726105)

        fdl.OverwritePrompt = False 'here we put a False to OverwritePrompt, since we'll ask it manually...

        If SaveFileDialog1.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
            Dim nf As String

            nf = SaveFileDialog1.FileName 'Gets the file name

            Do While IO.File.Exists(nf)
                MessageBox.Show(StackGuard.cr(-1286726066) & nf, StackGuard.cr(-1286664340), MessageBoxButtons.OK, MessageBoxIcon.Error)
                If fdl.ShowDialog = Windows.Forms.DialogResult.Cancel Then
                    Exit Sub
                End If
                nf = fdl.FileName
            Loop

            Cursor = Cursors.WaitCursor

            'ok, now we have the file, we make the structure...
            Dim password As String = String.Empty
            If AppHelpers.BookHasPassword Then
                password = InputBox(StackGuard.cr(-1286726037), StackGuard.cr(-1286726024))
            End If
            Dim connstr As String = StackGuard.cr(-1286631686) & nf & StackGuard.cr(-1286725733) & password & StackGuard.cr(-1286609785)
            Dim adoxcat As Object = AppHelpers.HostAssembly.CreateInstance(StackGuard.cr(-1286631918))

            CallByName(adoxcat, StackGuard.cr(-1286631860), CallType.Let, connstr)
            CallByName(adoxcat, StackGuard.cr(-1286631832), CallType.Method)
            newBookConnection.ConnectionString = connstr

            Dim oleCmd As Object = AppHelpers.HostAssembly.CreateInstance(StackGuard.cr(-1286662555))
            oleCmd.Connection = newBookConnection
            oleCmd.CommandType = CommandType.Text

            Dim sqlText As String

            sqlText = StackGuard.cr(-1286725704)
            oleCmd.CommandText = sqlText
            If newBookConnection.State = ConnectionState.Closed Then newBookConnection.Open()
            oleCmd.ExecuteNonQuery()
            newBookConnection.Close()

            sqlText = StackGuard.cr(-1286726629)
            oleCmd.CommandText = sqlText
            If newBookConnection.State = ConnectionState.Closed Then newBookConnection.Open()
            oleCmd.ExecuteNonQuery()
            newBookConnection.Close()

            sqlText = StackGuard.cr(-1286726226)
            oleCmd.CommandText = sqlText
            If newBookConnection.State = ConnectionState.Closed Then newBookConnection.Open()
            oleCmd.ExecuteNonQuery()
            newBookConnection.Close()

            sqlText = StackGuard.cr(-1286733079)
            oleCmd.CommandText = sqlText
            If newBookConnection.State = ConnectionState.Closed Then newBookConnection.Open()
            oleCmd.ExecuteNonQuery()
            newBookConnection.Close()

            sqlText = StackGuard.cr(-1286732891)
            oleCmd.CommandText = sqlText
            If newBookConnection.State = ConnectionState.Closed Then newBookConnection.Open()
            oleCmd.ExecuteNonQuery()
            newBookConnection.Close()

            sqlText = StackGuard.cr(-1286733800)
            oleCmd.CommandText = sqlText
            If newBookConnection.State = ConnectionState.Closed Then newBookConnection.Open()
            oleCmd.ExecuteNonQuery()
            newBookConnection.Close()

            sqlText = StackGuard.cr(-1286733724)
            oleCmd.CommandText = sqlText
            If newBookConnection.State = ConnectionState.Closed Then newBookConnection.Open()
            oleCmd.ExecuteNonQuery()
            newBookConnection.Close()

            sqlText = StackGuard.cr(-1286732065)
            oleCmd.CommandText = sqlText
            If newBookConnection.State = ConnectionState.Closed Then newBookConnection.Open()
            oleCmd.ExecuteNonQuery()
            newBookConnection.Close()

            sqlText = StackGuard.cr(-1286732177)
            oleCmd.CommandText = sqlText
            If newBookConnection.State = ConnectionState.Closed Then newBookConnection.Open()
            oleCmd.ExecuteNonQuery()
            newBookConnection.Close()

            sqlText = StackGuard.cr(-1286731883)
            oleCmd.CommandText = sqlText
            If newBookConnection.State = ConnectionState.Closed Then newBookConnection.Open()
            oleCmd.ExecuteNonQuery()
            newBookConnection.Close()

            sqlText = StackGuard.cr(-1286731815)
            oleCmd.CommandText = sqlText
            If newBookConnection.State = ConnectionState.Closed Then newBookConnection.Open()
            oleCmd.ExecuteNonQuery()
            newBookConnection.Close()

            sqlText = StackGuard.cr(-1286732019)
            oleCmd.CommandText = sqlText
            If newBookConnection.State = ConnectionState.Closed Then newBookConnection.Open()
            oleCmd.ExecuteNonQuery()
            newBookConnection.Close()

            sqlText = StackGuard.cr(-1286731983)
            oleCmd.CommandText = sqlText
            If newBookConnection.State = ConnectionState.Closed Then newBookConnection.Open()
            oleCmd.ExecuteNonQuery()
            newBookConnection.Close()

            sqlText = StackGuard.cr(-1286731931)
            oleCmd.CommandText = sqlText
            If newBookConnection.State = ConnectionState.Closed Then newBookConnection.Open()
            oleCmd.ExecuteNonQuery()
            newBookConnection.Close()

            sqlText = StackGuard.cr(-1286732639)
            oleCmd.CommandText = sqlText
            If newBookConnection.State = ConnectionState.Closed Then newBookConnection.Open()
            oleCmd.ExecuteNonQuery()
            newBookConnection.Close()

            sqlText = StackGuard.cr(-1286732546)
            oleCmd.CommandText = sqlText
            If newBookConnection.State = ConnectionState.Closed Then newBookConnection.Open()
            oleCmd.ExecuteNonQuery()
            newBookConnection.Close()

            sqlText = StackGuard.cr(-1286732740)
            oleCmd.CommandText = sqlText
            If newBookConnection.State = ConnectionState.Closed Then newBookConnection.Open()
            oleCmd.ExecuteNonQuery()
            newBookConnection.Close()

            sqlText = StackGuard.cr(-1286732704)
            oleCmd.CommandText = sqlText
            If newBookConnection.State = ConnectionState.Closed Then newBookConnection.Open()
            oleCmd.ExecuteNonQuery()
            newBookConnection.Close()

            sqlText = StackGuard.cr(-1286732374)
            oleCmd.CommandText = sqlText
            If newBookConnection.State = ConnectionState.Closed Then newBookConnection.Open()
            oleCmd.ExecuteNonQuery()
            newBookConnection.Close()

            sqlText = StackGuard.cr(-1286732336)
            oleCmd.CommandText = sqlText
            If newBookConnection.State = ConnectionState.Closed Then newBookConnection.Open()
            oleCmd.ExecuteNonQuery()
            newBookConnection.Close()

            sqlText = StackGuard.cr(-1286732542)
            oleCmd.CommandText = sqlText
            If newBookConnection.State = ConnectionState.Closed Then newBookConnection.Open()
            oleCmd.ExecuteNonQuery()
            newBookConnection.Close()

            sqlText = StackGuard.cr(-1286732494)
            oleCmd.CommandText = sqlText
            If newBookConnection.State = ConnectionState.Closed Then newBookConnection.Open()
            oleCmd.ExecuteNonQuery()
            newBookConnection.Close()

            sqlText = StackGuard.cr(-1286732444)
            oleCmd.CommandText = sqlText
            If newBookConnection.State = ConnectionState.Closed Then newBookConnection.Open()
            oleCmd.ExecuteNonQuery()
            newBookConnection.Close()

            sqlText = StackGuard.cr(-1286731114)
            oleCmd.CommandText = sqlText
            If newBookConnection.State = ConnectionState.Closed Then newBookConnection.Open()
            oleCmd.ExecuteNonQuery()
            newBookConnection.Close()

            sqlText = StackGuard.cr(-1286731044)
            oleCmd.CommandText = sqlText
            If newBookConnection.State = ConnectionState.Closed Then newBookConnection.Open()
            oleCmd.ExecuteNonQuery()
            newBookConnection.Close()

            sqlText = StackGuard.cr(-1286731260)
            oleCmd.CommandText = sqlText
            If newBookConnection.State = ConnectionState.Closed Then newBookConnection.Open()
            oleCmd.ExecuteNonQuery()
            newBookConnection.Close()

            sqlText = StackGuard.cr(-1286731198)
            oleCmd.CommandText = sqlText
            If newBookConnection.State = ConnectionState.Closed Then newBookConnection.Open()
            oleCmd.ExecuteNonQuery()
            newBookConnection.Close()

            sqlText = StackGuard.cr(-1286730868)
            oleCmd.CommandText = sqlText
            If newBookConnection.State = ConnectionState.Closed Then newBookConnection.Open()
            oleCmd.ExecuteNonQuery()
            newBookConnection.Close()

            'ok...here we have created an empty base, now it is populated with the data of the open logbook
            Dim i As Long

            If AppHelpers.GetLogbookConnection().ConnectionString <> String.Empty Then
                LoadedInstanceN.SelectCommand.CommandText = StackGuard.cr(-1286727211)
                LoadedInstanceN.SelectCommand.CommandType = CommandType.Text
                LoadedInstanceN.SelectCommand.Connection = AppHelpers.GetLogbookConnection()
                AppHelpers.HostAssembly.CreateInstance(StackGuard.cr(-1286662193)).DataAdapter = LoadedInstanceN
                _licenseData.Clear()
                LoadedInstanceN.FillSchema(_licenseData, SchemaType.Source, StackGuard.cr(-1286647876))
                LoadedInstanceN.Fill(_licenseData, StackGuard.cr(-1286647876))

                Dim value1 As String = _licenseData.Tables(StackGuard.cr(-1286647876)).Rows(0)(StackGuard.cr(-1286638547)) & ""
                Dim value2 As String = _licenseData.Tables(StackGuard.cr(-1286647876)).Rows(0)(StackGuard.cr(-1286638531)) & ""
                Dim value3 As String = _licenseData.Tables(StackGuard.cr(-1286647876)).Rows(0)(StackGuard.cr(-1286638515)) & ""
                Dim value4 As String = _licenseData.Tables(StackGuard.cr(-1286647876)).Rows(0)(StackGuard.cr(-1286638499)) & ""
                Dim value5 As String = _licenseData.Tables(StackGuard.cr(-1286647876)).Rows(0)(StackGuard.cr(-1286638483)) & ""
                Dim value6 As String = _licenseData.Tables(StackGuard.cr(-1286647876)).Rows(0)(StackGuard.cr(-1286638467)) & ""
                Dim value7 As String = _licenseData.Tables(StackGuard.cr(-1286647876)).Rows(0)(StackGuard.cr(-1286638198)) & ""
                Dim value8 As String = _licenseData.Tables(StackGuard.cr(-1286647876)).Rows(0)(StackGuard.cr(-1286638177)) & ""
                Dim dateValue As Date
                If IsDBNull(_licenseData.Tables(StackGuard.cr(-1286647876)).Rows(0)(StackGuard.cr(-1286638162))) Then
                    dateValue = Now.Date
                Else
                    dateValue = CDate(_licenseData.Tables(StackGuard.cr(-1286647876)).Rows(0)(StackGuard.cr(-1286638162)))
                End If
                Dim value9 As String = _licenseData.Tables(StackGuard.cr(-1286647876)).Rows(0)(StackGuard.cr(-1286638152)) & ""
                Dim value10 As String = _licenseData.Tables(StackGuard.cr(-1286647876)).Rows(0)(StackGuard.cr(-1286638153)) & ""
                Dim value11 As String = _licenseData.Tables(StackGuard.cr(-1286647876)).Rows(0)(StackGuard.cr(-1286638139)) & ""
                Dim value12 As String = _licenseData.Tables(StackGuard.cr(-1286647876)).Rows(0)(StackGuard.cr(-1286638125)) & ""
                Dim value13 As String = _licenseData.Tables(StackGuard.cr(-1286647876)).Rows(0)(StackGuard.cr(-1286638111)) & ""
                Dim value14 As String = _licenseData.Tables(StackGuard.cr(-1286647876)).Rows(0)(StackGuard.cr(-1286638081)) & ""

                LoadedInstanceN.SelectCommand.Connection = newBookConnection
                LoadedInstanceN.Fill(_licenseData, StackGuard.cr(-1286647876))

                Dim appdel As DataRow
                appdel = _licenseData.Tables(StackGuard.cr(-1286638371)).NewRow
                appdel(StackGuard.cr(-1286638547)) = value1
                appdel(StackGuard.cr(-1286638564)) = AppHelpers.UserName
                appdel(StackGuard.cr(-1286638531)) = value2
                appdel(StackGuard.cr(-1286638515)) = value3
                appdel(StackGuard.cr(-1286638499)) = value4
                appdel(StackGuard.cr(-1286638483)) = value5
                appdel(StackGuard.cr(-1286638467)) = value6
                appdel(StackGuard.cr(-1286638198)) = value7
                appdel(StackGuard.cr(-1286638177)) = value8
                appdel(StackGuard.cr(-1286638162)) = dateValue
                appdel(StackGuard.cr(-1286638152)) = value9
                appdel(StackGuard.cr(-1286638153)) = value10
                appdel(StackGuard.cr(-1286638139)) = value11
                appdel(StackGuard.cr(-1286638125)) = value12
                appdel(StackGuard.cr(-1286638111)) = value13
                appdel(StackGuard.cr(-1286638081)) = value14
                appdel(StackGuard.cr(-1286638361)) = InputBox(StackGuard.cr(-1286731001), StackGuard.cr(-1286649415))
                appdel(StackGuard.cr(-1286638349)) = Now
                _licenseData.Tables(StackGuard.cr(-1286638371)).Rows.Add(appdel)
                LoadedInstanceN.Update(_licenseData, StackGuard.cr(-1286638371))

                LoadedInstanceW.SelectCommand.CommandText = StackGuard.cr(-1286730931)
                LoadedInstanceW.SelectCommand.CommandType = CommandType.Text
                LoadedInstanceW.SelectCommand.Connection = AppHelpers.GetLogbookConnection()
                _expiryReminders.Clear()
                LoadedInstanceW.Fill(_expiryReminders)

                Dim lastReminder As Long = _expiryReminders.Tables(0).Rows.Count - 1
                Dim reminderCol1(lastReminder) As String
                Dim reminderCol2(lastReminder) As Date
                Dim reminderCol3(lastReminder) As Date
                For i = 0 To lastReminder
                    reminderCol1(i) = CStr(_expiryReminders.Tables(0).Rows(i)(StackGuard.cr(-1286728513)))
                    reminderCol2(i) = CDate(_expiryReminders.Tables(0).Rows(i)(StackGuard.cr(-1286728511)))
                    reminderCol3(i) = CDate(_expiryReminders.Tables(0).Rows(i)(StackGuard.cr(-1286728495)))
                Next

                LoadedInstanceW.SelectCommand.Connection = newBookConnection
                AppHelpers.HostAssembly.CreateInstance(StackGuard.cr(-1286662193)).DataAdapter = LoadedInstanceW
                LoadedInstanceW.Fill(_expiryReminders)

                Dim reminderRow As DataRow
                For i = 0 To lastReminder
                    reminderRow = _expiryReminders.Tables(0).NewRow()
                    reminderRow(StackGuard.cr(-1286728513)) = reminderCol1(i)
                    reminderRow(StackGuard.cr(-1286728511)) = reminderCol2(i)
                    reminderRow(StackGuard.cr(-1286728495)) = reminderCol3(i)
                    _expiryReminders.Tables(0).Rows.Add(reminderRow)
                    LoadedInstanceW.Update(_expiryReminders)
                Next
            Else
                LoadedInstanceN.SelectCommand.CommandText = StackGuard.cr(-1286729664)
                LoadedInstanceN.SelectCommand.CommandType = CommandType.Text
                LoadedInstanceN.SelectCommand.Connection = newBookConnection
                AppHelpers.HostAssembly.CreateInstance(StackGuard.cr(-1286662193)).DataAdapter = LoadedInstanceN
                _licenseData.Clear()
                LoadedInstanceN.FillSchema(_licenseData, SchemaType.Source, StackGuard.cr(-1286647876))
                LoadedInstanceN.Fill(_licenseData, StackGuard.cr(-1286647876))

                Dim emptyRow As DataRow
                emptyRow = _licenseData.Tables(StackGuard.cr(-1286638371)).NewRow
                emptyRow(StackGuard.cr(-1286638547)) = String.Empty
                emptyRow(StackGuard.cr(-1286638564)) = String.Empty
                emptyRow(StackGuard.cr(-1286638531)) = String.Empty
                emptyRow(StackGuard.cr(-1286638515)) = String.Empty
                emptyRow(StackGuard.cr(-1286638499)) = String.Empty
                emptyRow(StackGuard.cr(-1286638483)) = String.Empty
                emptyRow(StackGuard.cr(-1286638467)) = String.Empty
                emptyRow(StackGuard.cr(-1286638198)) = String.Empty
                emptyRow(StackGuard.cr(-1286638177)) = String.Empty
                emptyRow(StackGuard.cr(-1286638152)) = String.Empty
                emptyRow(StackGuard.cr(-1286638153)) = String.Empty
                emptyRow(StackGuard.cr(-1286638139)) = String.Empty
                emptyRow(StackGuard.cr(-1286638125)) = String.Empty
                emptyRow(StackGuard.cr(-1286638111)) = String.Empty
                emptyRow(StackGuard.cr(-1286638081)) = String.Empty
                emptyRow(StackGuard.cr(-1286638361)) = InputBox(StackGuard.cr(-1286731001), StackGuard.cr(-1286649415))
                emptyRow(StackGuard.cr(-1286638349)) = Now
                _licenseData.Tables(StackGuard.cr(-1286638371)).Rows.Add(emptyRow)
                LoadedInstanceN.Update(_licenseData, StackGuard.cr(-1286638371))
            End If

            If res = Windows.Forms.DialogResult.Yes Then
                Dim updateCmd As Object = AppHelpers.HostAssembly.CreateInstance(StackGuard.cr(-1286662555))
                updateCmd.CommandText = StackGuard.cr(-1286731542)
                updateCmd.CommandType = CommandType.Text
                updateCmd.Connection = AppHelpers.GetLogbookConnection()
                If AppHelpers.GetLogbookConnection().State = ConnectionState.Closed Then AppHelpers.GetLogbookConnection().Open()
                updateCmd.ExecuteNonQuery()
                AppHelpers.GetLogbookConnection().Close()

                TotalsCommand.CommandText = StackGuard.cr(-1286731762)
                TotalsCommand.CommandType = CommandType.Text
                TotalsCommand.Connection = AppHelpers.GetLogbookConnection()
                AppHelpers.HostAssembly.CreateInstance(StackGuard.cr(-1286662193)).DataAdapter = TotalsAdapter
                _totalsData.Clear()
                TotalsAdapter.Fill(_totalsData)

                Dim total As Long
                Dim lastTotal As Integer = _totalsData.Tables(0).Rows.Count - 1
                If lastTotal >= 0 Then
                    For i = 0 To lastTotal
                        total = total + _totalsData.Tables(0).Rows(i)(StackGuard.cr(-1286645290))
                    Next
                    Dim lastDate As Date = CDate(_totalsData.Tables(0).Rows(i - 1)(StackGuard.cr(-1286645278)))
                    TotalsAdapter.SelectCommand.Connection = newBookConnection
                    _totalsData.Clear()
                    TotalsAdapter.Fill(_totalsData)

                    Dim totalRow As DataRow = _totalsData.Tables(0).NewRow()
                    totalRow(StackGuard.cr(-1286645278)) = lastDate
                    totalRow(StackGuard.cr(-1286662478)) = StackGuard.cr(-1286644085)
                    totalRow(StackGuard.cr(-1286645290)) = total
                    totalRow(StackGuard.cr(-1286644092)) = StackGuard.cr(-1286645661)
                    _totalsData.Tables(0).Rows.Add(totalRow)
                    TotalsAdapter.Update(_totalsData)
                End If

                sqlText = StackGuard.cr(-1286731672)
                LoadedInstanceD.CommandText = sqlText
                LoadedInstanceD.Connection = AppHelpers.GetLogbookConnection()
                LoadedInstanceO.SelectCommand.CommandText = StackGuard.cr(-1286731444)
                LoadedInstanceO.SelectCommand.Connection = newBookConnection
                _detailData.Clear()
                LoadedInstanceO.FillSchema(_detailData, SchemaType.Source, StackGuard.cr(-1286651979))
                LoadedInstanceO.Fill(_detailData, StackGuard.cr(-1286651979))
                If AppHelpers.GetLogbookConnection().State = ConnectionState.Closed Then AppHelpers.GetLogbookConnection().Open()

                Dim rdr As Object = LoadedInstanceD.ExecuteReader()
                Dim keyText As String
                Dim detailRow As DataRow
                While rdr.Read()
                    keyText = rdr.GetString(0)
                    Dim colText1 As String = rdr.GetValue(1)
                    Dim colText2 As String = rdr.GetValue(2)
                    detailRow = _detailData.Tables(StackGuard.cr(-1286651979)).NewRow()
                    detailRow(StackGuard.cr(-1286645728)) = String.Empty
                    detailRow(StackGuard.cr(-1286645702)) = String.Empty
                    detailRow(StackGuard.cr(-1286645707)) = String.Empty
                    detailRow(StackGuard.cr(-1286644892)) = String.Empty
                    detailRow(StackGuard.cr(-1286645626)) = String.Empty
                    detailRow(StackGuard.cr(-1286645675)) = StackGuard.cr(-1286645661)
                    detailRow(StackGuard.cr(-1286644816)) = 0
                    detailRow(StackGuard.cr(-1286644790)) = 0
                    detailRow(StackGuard.cr(-1286644793)) = 0
                    detailRow(StackGuard.cr(-1286644783)) = 0
                    detailRow(StackGuard.cr(-1286644760)) = 0
                    detailRow(StackGuard.cr(-1286644766)) = 0
                    detailRow(StackGuard.cr(-1286644737)) = 0
                    detailRow(StackGuard.cr(-1286644983)) = 0
                    detailRow(StackGuard.cr(-1286657495)) = 0
                    detailRow(StackGuard.cr(-1286644992)) = 0
                    detailRow(StackGuard.cr(-1286644879)) = colText2
                    detailRow(StackGuard.cr(-1286645615)) = colText1
                    detailRow(StackGuard.cr(-1286644964)) = 0
                    detailRow(StackGuard.cr(-1286644952)) = 0
                    detailRow(StackGuard.cr(-1286644954)) = 0
                    detailRow(StackGuard.cr(-1286644942)) = 0
                    detailRow(StackGuard.cr(-1286644928)) = 0
                    detailRow(StackGuard.cr(-1286644900)) = 0
                    detailRow(StackGuard.cr(-1286644888)) = 0
                    detailRow(StackGuard.cr(-1286634038)) = String.Empty
                    detailRow(StackGuard.cr(-1286643932)) = keyText
                    detailRow(StackGuard.cr(-1286643917)) = keyText
                    _detailData.Tables(StackGuard.cr(-1286651979)).Rows.Add(detailRow)
                    LoadedInstanceO.Update(_detailData, StackGuard.cr(-1286651979))
                End While
                AppHelpers.GetLogbookConnection().Close()

                sqlText = StackGuard.cr(-1286730093)
                LoadedInstanceA.Parameters.Clear()
                LoadedInstanceA.Connection = AppHelpers.GetAirfieldsConnection()
                LoadedInstanceA.CommandText = sqlText
                Try
                    LoadedInstanceA.ExecuteNonQuery()
                Catch ex As Exception
                End Try

                sqlText = StackGuard.cr(-1286729995)
                LoadedInstanceO.SelectCommand.CommandText = sqlText
                LoadedInstanceO.SelectCommand.Connection = newBookConnection
                _detailData.Clear()
                LoadedInstanceO.Fill(_detailData, StackGuard.cr(-1286651979))

                Dim lastDetail As Long = _detailData.Tables(StackGuard.cr(-1286651979)).Rows.Count - 1
                Dim scalarText As String
                For i = 0 To lastDetail
                    keyText = CStr(_detailData.Tables(StackGuard.cr(-1286651979)).Rows(i)(StackGuard.cr(-1286643932)))
                    If AppHelpers.GetAirfieldsConnection().State = ConnectionState.Closed Then AppHelpers.GetAirfieldsConnection().Open()
                    LoadedInstanceA.Parameters.Add(StackGuard.cr(-1286645229), SqlDbType.NVarChar, 15).Value = keyText
                    scalarText = LoadedInstanceA.ExecuteScalar()
                    AppHelpers.GetAirfieldsConnection().Close()
                    _detailData.Tables(StackGuard.cr(-1286651979)).Rows(i)(StackGuard.cr(-1286644892)) = scalarText
                    _detailData.Tables(StackGuard.cr(-1286651979)).Rows(i)(StackGuard.cr(-1286645626)) = scalarText
                    LoadedInstanceA.Parameters.Clear()
                Next
                LoadedInstanceO.Update(_detailData, StackGuard.cr(-1286651979))

                sqlText = StackGuard.cr(-1286730130)
                LoadedInstanceD.CommandText = sqlText
                LoadedInstanceD.Connection = AppHelpers.GetLogbookConnection()
                Dim keys() As String = Nothing
                If AppHelpers.GetLogbookConnection().State = ConnectionState.Closed Then AppHelpers.GetLogbookConnection().Open()
                rdr = LoadedInstanceD.ExecuteReader()
                i = 0
                While rdr.Read()
                    i = i + 1
                    ReDim Preserve keys(i)
                    keys(i) = rdr.GetString(0)
                End While
                AppHelpers.GetLogbookConnection().Close()

                Dim texts(i, 5) As String
                LoadedInstanceD.Connection = AppHelpers.GetLogbookConnection()
                Dim j As Long
                For j = 1 To i
                    sqlText = StackGuard.cr(-1286729776) & keys(j) & StackGuard.cr(-1286729944)
                    LoadedInstanceD.CommandType = CommandType.Text
                    LoadedInstanceD.CommandText = sqlText
                    If AppHelpers.GetLogbookConnection().State = ConnectionState.Closed Then AppHelpers.GetLogbookConnection().Open()
                    rdr = LoadedInstanceD.ExecuteReader()
                    While rdr.Read()
                        texts(j, 0) = rdr.GetValue(0).ToString()
                        texts(j, 1) = rdr.GetString(1)
                        texts(j, 2) = rdr.GetString(2)
                    End While
                    AppHelpers.GetLogbookConnection().Close()

                    sqlText = StackGuard.cr(-1286729890) & keys(j) & StackGuard.cr(-1286730606)
                    LoadedInstanceD.CommandType = CommandType.Text
                    LoadedInstanceD.CommandText = sqlText
                    If AppHelpers.GetLogbookConnection().State = ConnectionState.Closed Then AppHelpers.GetLogbookConnection().Open()
                    rdr = LoadedInstanceD.ExecuteReader()
                    While rdr.Read()
                        texts(j, 3) = rdr.GetValue(0).ToString()
                        texts(j, 4) = rdr.GetString(1)
                        texts(j, 5) = rdr.GetString(2)
                    End While
                    AppHelpers.GetLogbookConnection().Close()

                    LoadedInstanceD.CommandText = StackGuard.cr(-1286730520) & keys(j) & StackGuard.cr(-1286662991)
                    LoadedInstanceD.CommandType = CommandType.Text
                    If AppHelpers.GetLogbookConnection().State = ConnectionState.Closed Then AppHelpers.GetLogbookConnection().Open()
                    Dim values(j, 16) As Double
                    rdr = LoadedInstanceD.ExecuteReader()
                    While rdr.Read()
                        values(j, 0) = rdr.GetDouble(0)
                        values(j, 1) = rdr.GetDouble(1)
                        values(j, 2) = rdr.GetDouble(2)
                        values(j, 3) = rdr.GetDouble(3)
                        values(j, 4) = rdr.GetDouble(4)
                        values(j, 5) = rdr.GetDouble(5)
                        values(j, 6) = rdr.GetDouble(6)
                        values(j, 7) = rdr.GetDouble(7)
                        values(j, 8) = rdr.GetDouble(8)
                        values(j, 9) = rdr.GetDouble(9)
                        values(j, 10) = rdr.GetDouble(10)
                        values(j, 11) = rdr.GetDouble(11)
                        values(j, 12) = rdr.GetDouble(12)
                        values(j, 13) = rdr.GetDouble(13)
                        values(j, 14) = rdr.GetDouble(14)
                        values(j, 15) = rdr.GetDouble(15)
                        values(j, 16) = rdr.GetDouble(16)
                    End While
                    AppHelpers.GetLogbookConnection().Close()

                    detailRow = _detailData.Tables(StackGuard.cr(-1286651979)).NewRow()
                    detailRow(StackGuard.cr(-1286645728)) = keys(j)
                    detailRow(StackGuard.cr(-1286645702)) = String.Empty
                    detailRow(StackGuard.cr(-1286645707)) = String.Empty
                    detailRow(StackGuard.cr(-1286644892)) = texts(j, 1)
                    detailRow(StackGuard.cr(-1286645626)) = texts(j, 4)
                    detailRow(StackGuard.cr(-1286645675)) = StackGuard.cr(-1286645661)
                    detailRow(StackGuard.cr(-1286644816)) = values(j, 0)
                    detailRow(StackGuard.cr(-1286644790)) = values(j, 1)
                    detailRow(StackGuard.cr(-1286644793)) = values(j, 2)
                    detailRow(StackGuard.cr(-1286644783)) = values(j, 3)
                    detailRow(StackGuard.cr(-1286644760)) = values(j, 4)
                    detailRow(StackGuard.cr(-1286644766)) = values(j, 5)
                    detailRow(StackGuard.cr(-1286644737)) = values(j, 6)
                    detailRow(StackGuard.cr(-1286644983)) = values(j, 7)
                    detailRow(StackGuard.cr(-1286657495)) = values(j, 8)
                    detailRow(StackGuard.cr(-1286644992)) = values(j, 9)
                    detailRow(StackGuard.cr(-1286644879)) = texts(j, 0)
                    detailRow(StackGuard.cr(-1286645615)) = texts(j, 3)
                    detailRow(StackGuard.cr(-1286644964)) = values(j, 10)
                    detailRow(StackGuard.cr(-1286644952)) = values(j, 11)
                    detailRow(StackGuard.cr(-1286644954)) = values(j, 12)
                    detailRow(StackGuard.cr(-1286644942)) = values(j, 13)
                    detailRow(StackGuard.cr(-1286644928)) = values(j, 14)
                    detailRow(StackGuard.cr(-1286644900)) = values(j, 15)
                    detailRow(StackGuard.cr(-1286644888)) = values(j, 16)
                    detailRow(StackGuard.cr(-1286634038)) = String.Empty
                    detailRow(StackGuard.cr(-1286643932)) = texts(j, 2)
                    detailRow(StackGuard.cr(-1286643917)) = texts(j, 5)
                    _detailData.Tables(StackGuard.cr(-1286651979)).Rows.Add(detailRow)
                    LoadedInstanceO.Update(_detailData, StackGuard.cr(-1286651979))
                Next

                CatalogAdapter.SelectCommand.CommandText = StackGuard.cr(-1286662347)
                CatalogAdapter.SelectCommand.CommandType = CommandType.Text
                CatalogAdapter.SelectCommand.Connection = AppHelpers.GetLogbookConnection()
                _catalogData.Clear()
                CatalogAdapter.FillSchema(_catalogData, SchemaType.Source, StackGuard.cr(-1286662974))
                CatalogAdapter.Fill(_catalogData, StackGuard.cr(-1286662974))

                Dim lastRow As Long = _catalogData.Tables(0).Rows.Count - 1
                Dim catCol1(lastRow) As String
                Dim catCol2(lastRow) As String
                Dim catCol3(lastRow) As Integer
                Dim catCol4(lastRow) As String
                Dim catCol5(lastRow) As String
                Dim catCol6(lastRow) As String
                Dim catCol7(lastRow) As String
                Dim catCol8(lastRow) As Long
                Dim catCol9(lastRow) As String
                Dim catCol10(lastRow) As String
                Dim catCol11(lastRow) As String
                Dim catCol12(lastRow) As String
                Dim catCol13(lastRow) As String
                Dim catCol14(lastRow) As String
                Dim catCol15(lastRow) As String
                Dim catCol16(lastRow) As String
                Dim catCol17(lastRow) As String
                Dim catCol18(lastRow) As Boolean
                For i = 0 To lastRow
                    catCol1(i) = CStr(_catalogData.Tables(StackGuard.cr(-1286662974)).Rows(i)(StackGuard.cr(-1286662495)))
                    catCol2(i) = CStr(_catalogData.Tables(StackGuard.cr(-1286662974)).Rows(i)(StackGuard.cr(-1286662478)))
                    catCol3(i) = CInt(_catalogData.Tables(StackGuard.cr(-1286662974)).Rows(i)(StackGuard.cr(-1286662449)))
                    catCol4(i) = _catalogData.Tables(StackGuard.cr(-1286662974)).Rows(i)(StackGuard.cr(-1286662922)) & ""
                    catCol5(i) = _catalogData.Tables(StackGuard.cr(-1286662974)).Rows(i)(StackGuard.cr(-1286663161)) & ""
                    catCol6(i) = _catalogData.Tables(StackGuard.cr(-1286662974)).Rows(i)(StackGuard.cr(-1286663149)) & ""
                    catCol7(i) = CStr(_catalogData.Tables(StackGuard.cr(-1286662974)).Rows(i)(StackGuard.cr(-1286663916)))
                    catCol8(i) = CLng(_catalogData.Tables(StackGuard.cr(-1286662974)).Rows(i)(StackGuard.cr(-1286663123)))
                    catCol9(i) = _catalogData.Tables(StackGuard.cr(-1286662974)).Rows(i)(StackGuard.cr(-1286663130)) & ""
                    catCol10(i) = _catalogData.Tables(StackGuard.cr(-1286662974)).Rows(i)(StackGuard.cr(-1286663116)) & ""
                    catCol11(i) = _catalogData.Tables(StackGuard.cr(-1286662974)).Rows(i)(StackGuard.cr(-1286663099)) & ""
                    catCol12(i) = _catalogData.Tables(StackGuard.cr(-1286662974)).Rows(i)(StackGuard.cr(-1286663085)) & ""
                    catCol13(i) = _catalogData.Tables(StackGuard.cr(-1286662974)).Rows(i)(StackGuard.cr(-1286663060)) & ""
                    catCol14(i) = _catalogData.Tables(StackGuard.cr(-1286662974)).Rows(i)(StackGuard.cr(-1286663065)) & ""
                    catCol15(i) = _catalogData.Tables(StackGuard.cr(-1286662974)).Rows(i)(StackGuard.cr(-1286663054)) & ""
                    catCol16(i) = _catalogData.Tables(StackGuard.cr(-1286662974)).Rows(i)(StackGuard.cr(-1286662782)) & ""
                    catCol17(i) = _catalogData.Tables(StackGuard.cr(-1286662974)).Rows(i)(StackGuard.cr(-1286662765)) & ""
                    catCol18(i) = CBool(_catalogData.Tables(StackGuard.cr(-1286662974)).Rows(i)(StackGuard.cr(-1286662437)))
                Next

                CatalogAdapter.SelectCommand.Connection = newBookConnection
                AppHelpers.HostAssembly.CreateInstance(StackGuard.cr(-1286662193)).DataAdapter = CatalogAdapter
                _catalogData.Clear()
                CatalogAdapter.SelectCommand.CommandText = StackGuard.cr(-1286662347)
                CatalogAdapter.FillSchema(_catalogData, SchemaType.Source, StackGuard.cr(-1286662974))
                CatalogAdapter.Fill(_catalogData, StackGuard.cr(-1286662974))

                Dim catalogRow As DataRow
                For i = 0 To lastRow
                    catalogRow = _catalogData.Tables(StackGuard.cr(-1286662974)).NewRow()
                    catalogRow(StackGuard.cr(-1286662495)) = catCol1(i)
                    catalogRow(StackGuard.cr(-1286662478)) = catCol2(i)
                    catalogRow(StackGuard.cr(-1286662449)) = catCol3(i)
                    catalogRow(StackGuard.cr(-1286662922)) = catCol4(i)
                    catalogRow(StackGuard.cr(-1286663161)) = catCol5(i)
                    catalogRow(StackGuard.cr(-1286663149)) = catCol6(i)
                    catalogRow(StackGuard.cr(-1286663916)) = catCol7(i)
                    catalogRow(StackGuard.cr(-1286663123)) = catCol8(i)
                    catalogRow(StackGuard.cr(-1286663130)) = catCol9(i)
                    catalogRow(StackGuard.cr(-1286663116)) = catCol10(i)
                    catalogRow(StackGuard.cr(-1286663099)) = catCol11(i)
                    catalogRow(StackGuard.cr(-1286663085)) = catCol12(i)
                    catalogRow(StackGuard.cr(-1286663060)) = catCol13(i)
                    catalogRow(StackGuard.cr(-1286663065)) = catCol14(i)
                    catalogRow(StackGuard.cr(-1286663054)) = catCol15(i)
                    catalogRow(StackGuard.cr(-1286662782)) = catCol16(i)
                    catalogRow(StackGuard.cr(-1286662765)) = catCol17(i)
                    catalogRow(StackGuard.cr(-1286662437)) = catCol18(i)
                    _catalogData.Tables(StackGuard.cr(-1286662974)).Rows.Add(catalogRow)
                    CatalogAdapter.Update(_catalogData, StackGuard.cr(-1286662974))
                Next

                LoadedInstanceR.SelectCommand.CommandText = StackGuard.cr(-1286665833)
                LoadedInstanceR.SelectCommand.CommandType = CommandType.Text
                LoadedInstanceR.SelectCommand.Connection = AppHelpers.GetLogbookConnection()
                AppHelpers.HostAssembly.CreateInstance(StackGuard.cr(-1286662193)).DataAdapter = LoadedInstanceR
                Dim listSet As New DataSet
                LoadedInstanceR.FillSchema(listSet, SchemaType.Source, StackGuard.cr(-1286720896))
                LoadedInstanceR.Fill(listSet, StackGuard.cr(-1286720896))

                lastRow = listSet.Tables(0).Rows.Count - 1
                Dim listCol1(lastRow) As String
                Dim listCol2(lastRow) As Long
                Dim listCol3(lastRow) As Object
                For i = 0 To lastRow
                    listCol1(i) = CStr(listSet.Tables(0).Rows(i)(StackGuard.cr(-1286720853)))
                    listCol2(i) = CLng(Val(listSet.Tables(0).Rows(i)(StackGuard.cr(-1286720835))))
                    listCol3(i) = listSet.Tables(0).Rows(i)(StackGuard.cr(-1286720824))
                Next

                LoadedInstanceR.SelectCommand.Connection = newBookConnection
                LoadedInstanceR.SelectCommand.CommandText = StackGuard.cr(-1286665833)
                listSet.Clear()
                LoadedInstanceR.Fill(listSet, StackGuard.cr(-1286720896))

                Dim listRow As DataRow
                For i = 0 To lastRow
                    listRow = listSet.Tables(StackGuard.cr(-1286720896)).NewRow()
                    listRow(StackGuard.cr(-1286720853)) = listCol1(i)
                    listRow(StackGuard.cr(-1286720835)) = listCol2(i)
                    listRow(StackGuard.cr(-1286720824)) = listCol3(i)
                    listSet.Tables(StackGuard.cr(-1286720896)).Rows.Add(listRow)
                    LoadedInstanceR.Update(listSet, StackGuard.cr(-1286720896))
                Next

                LoadedInstanceS.SelectCommand.CommandText = StackGuard.cr(-1286721012)
                LoadedInstanceS.SelectCommand.CommandType = CommandType.Text
                LoadedInstanceS.SelectCommand.Connection = AppHelpers.GetLogbookConnection()
                Dim extraSet As New DataSet
                LoadedInstanceS.FillSchema(extraSet, SchemaType.Source, StackGuard.cr(-1286720952))
                LoadedInstanceS.Fill(extraSet, StackGuard.cr(-1286720952))

                lastRow = extraSet.Tables(0).Rows.Count - 1
                Dim extraCol1(lastRow) As String
                Dim extraCol2(lastRow) As String
                Dim extraCol3(lastRow) As String
                Dim extraCol4(lastRow) As String
                Dim extraCol5(lastRow) As String
                Dim extraCol6(lastRow) As String
                Dim extraCol7(lastRow) As String
                Dim extraCol8(lastRow) As String
                Dim extraCol9(lastRow) As String
                Dim extraCol10(lastRow) As String
                Dim extraCol11(lastRow) As String
                Dim extraCol12(lastRow) As String
                Dim extraCol13(lastRow) As String
                Dim extraCol14(lastRow) As String
                Dim extraCol15(lastRow) As String
                Dim extraCol16(lastRow) As String
                Dim extraCol17(lastRow) As String
                Dim extraCol18(lastRow) As String
                Dim extraCol19(lastRow) As Object
                For i = 0 To lastRow
                    extraCol1(i) = CStr(extraSet.Tables(StackGuard.cr(-1286720952)).Rows(i)(StackGuard.cr(-1286720944)))
                    extraCol2(i) = extraSet.Tables(StackGuard.cr(-1286720952)).Rows(i)(StackGuard.cr(-1286720926)) & ""
                    extraCol3(i) = extraSet.Tables(StackGuard.cr(-1286720952)).Rows(i)(StackGuard.cr(-1286720910)) & ""
                    extraCol4(i) = extraSet.Tables(StackGuard.cr(-1286720952)).Rows(i)(StackGuard.cr(-1286720637)) & ""
                    extraCol5(i) = extraSet.Tables(StackGuard.cr(-1286720952)).Rows(i)(StackGuard.cr(-1286720623)) & ""
                    extraCol6(i) = extraSet.Tables(StackGuard.cr(-1286720952)).Rows(i)(StackGuard.cr(-1286720598)) & ""
                    extraCol7(i) = extraSet.Tables(StackGuard.cr(-1286720952)).Rows(i)(StackGuard.cr(-1286720584)) & ""
                    extraCol8(i) = extraSet.Tables(StackGuard.cr(-1286720952)).Rows(i)(StackGuard.cr(-1286720568)) & ""
                    extraCol9(i) = extraSet.Tables(StackGuard.cr(-1286720952)).Rows(i)(StackGuard.cr(-1286720552)) & ""
                    extraCol10(i) = extraSet.Tables(StackGuard.cr(-1286720952)).Rows(i)(StackGuard.cr(-1286720536)) & ""
                    extraCol11(i) = extraSet.Tables(StackGuard.cr(-1286720952)).Rows(i)(StackGuard.cr(-1286720517)) & ""
                    extraCol12(i) = extraSet.Tables(StackGuard.cr(-1286720952)).Rows(i)(StackGuard.cr(-1286720758)) & ""
                    extraCol13(i) = extraSet.Tables(StackGuard.cr(-1286720952)).Rows(i)(StackGuard.cr(-1286720744)) & ""
                    extraCol14(i) = extraSet.Tables(StackGuard.cr(-1286720952)).Rows(i)(StackGuard.cr(-1286720746)) & ""
                    extraCol15(i) = extraSet.Tables(StackGuard.cr(-1286720952)).Rows(i)(StackGuard.cr(-1286720730)) & ""
                    extraCol16(i) = extraSet.Tables(StackGuard.cr(-1286720952)).Rows(i)(StackGuard.cr(-1286720714)) & ""
                    extraCol17(i) = extraSet.Tables(StackGuard.cr(-1286720952)).Rows(i)(StackGuard.cr(-1286720700)) & ""
                    extraCol18(i) = extraSet.Tables(StackGuard.cr(-1286720952)).Rows(i)(StackGuard.cr(-1286657501)) & ""
                    extraCol19(i) = extraSet.Tables(StackGuard.cr(-1286720952)).Rows(i)(StackGuard.cr(-1286720686))
                Next

                LoadedInstanceS.SelectCommand.Connection = newBookConnection
                AppHelpers.HostAssembly.CreateInstance(StackGuard.cr(-1286662193)).DataAdapter = LoadedInstanceS
                extraSet.Clear()
                LoadedInstanceS.SelectCommand.CommandText = StackGuard.cr(-1286721012)
                LoadedInstanceS.FillSchema(extraSet, SchemaType.Source, StackGuard.cr(-1286720952))
                LoadedInstanceS.Fill(extraSet, StackGuard.cr(-1286720952))

                Dim extraRow As DataRow
                For i = 0 To lastRow
                    extraRow = extraSet.Tables(StackGuard.cr(-1286720952)).NewRow()
                    extraRow(StackGuard.cr(-1286720944)) = extraCol1(i)
                    extraRow(StackGuard.cr(-1286720926)) = extraCol2(i)
                    extraRow(StackGuard.cr(-1286720910)) = extraCol3(i)
                    extraRow(StackGuard.cr(-1286720637)) = extraCol4(i)
                    extraRow(StackGuard.cr(-1286720623)) = extraCol5(i)
                    extraRow(StackGuard.cr(-1286720598)) = extraCol6(i)
                    extraRow(StackGuard.cr(-1286720584)) = extraCol7(i)
                    extraRow(StackGuard.cr(-1286720568)) = extraCol8(i)
                    extraRow(StackGuard.cr(-1286720552)) = extraCol9(i)
                    extraRow(StackGuard.cr(-1286720536)) = extraCol10(i)
                    extraRow(StackGuard.cr(-1286720517)) = extraCol11(i)
                    extraRow(StackGuard.cr(-1286720758)) = extraCol12(i)
                    extraRow(StackGuard.cr(-1286720744)) = extraCol13(i)
                    extraRow(StackGuard.cr(-1286720746)) = extraCol14(i)
                    extraRow(StackGuard.cr(-1286720730)) = extraCol15(i)
                    extraRow(StackGuard.cr(-1286720714)) = extraCol16(i)
                    extraRow(StackGuard.cr(-1286720700)) = extraCol17(i)
                    extraRow(StackGuard.cr(-1286657501)) = extraCol18(i)
                    extraRow(StackGuard.cr(-1286720686)) = extraCol19(i)
                    extraSet.Tables(StackGuard.cr(-1286720952)).Rows.Add(extraRow)
                    LoadedInstanceS.Update(extraSet, StackGuard.cr(-1286720952))
                Next
            End If

            Cursor = Cursors.Default

            OpenDatabaseToolStripMenuItem.Text = StackGuard.cr(-1286603370) & nf
            AddRecentBook(nf)

            SettingsAccess.Settings.Book = nf
            SettingsAccess.Settings.Save()

            AppHelpers.GetLogbookConnection().ConnectionString = String.Empty
            uCreateOpenLogbook()
        End If
    End Sub
End Class
