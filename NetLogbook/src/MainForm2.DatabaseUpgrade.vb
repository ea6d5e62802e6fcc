Imports System.IO
Imports System.Text

Partial Public NotInheritable Class MainForm2
    Inherits Form

    Private Sub UpgradeDatabase()
        Dim result As Integer
        Dim cmd As Object = AppHelpers.HostAssembly.CreateInstance(StackGuard.cr(-1286662555))
        CallByName(cmd, StackGuard.cr(-1286664698), CallType.Let, CommandType.Text)
        CallByName(cmd, StackGuard.cr(-1286662393), CallType.Let, AppHelpers.GetLogbookConnection())
        CallByName(cmd, StackGuard.cr(-1286662365), CallType.Let, StackGuard.cr(-1286718816))

        Try
            If CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286655805), CallType.Get) = ConnectionState.Closed Then
                CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286665961), CallType.Method)
            End If
            result = CInt(CallByName(cmd, StackGuard.cr(-1286665045), CallType.Get))
        Catch
        Finally
            CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286653065), CallType.Method)
        End Try

        If result <> 1 Then
            CallByName(cmd, StackGuard.cr(-1286662365), CallType.Let, StackGuard.cr(-1286718734))
            Try
                If CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286655805), CallType.Get) = ConnectionState.Closed Then
                    CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286665961), CallType.Method)
                End If
                CallByName(cmd, StackGuard.cr(-1286664584), CallType.Method)
                CallByName(cmd, StackGuard.cr(-1286662365), CallType.Let, StackGuard.cr(-1286718876))
                CallByName(cmd, StackGuard.cr(-1286664584), CallType.Method)
            Catch ex As Exception
                MessageBox.Show(StackGuard.cr(-1286718551) & Environment.NewLine & StackGuard.cr(-1286718513), StackGuard.cr(-1286664340), MessageBoxButtons.OK)
                Exit Sub
            Finally
                CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286665711), CallType.Method)
            End Try
        End If

        Dim ds As DataSet
        Dim i As Integer
        Dim cmdRead As Object
        Dim sb As StringBuilder
        Dim path As String
        Dim count As Integer = 0
        CallByName(cmd, StackGuard.cr(-1286662365), CallType.Let, StackGuard.cr(-1286718510))

        Try
            If CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286655805), CallType.Get) = ConnectionState.Closed Then
                CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286665961), CallType.Method)
            End If
            count = CInt(CallByName(cmd, StackGuard.cr(-1286665045), CallType.Get))
        Finally
            CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286665711), CallType.Method)
        End Try

        If count = 0 Then
            CallByName(cmd, StackGuard.cr(-1286662365), CallType.Let, StackGuard.cr(-1286718712))
            CallByName(cmd, StackGuard.cr(-1286662393), CallType.Let, AppHelpers.GetLogbookConnection())
            If CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286665957), CallType.Get) = ConnectionState.Closed Then
                Try
                    If CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286655805), CallType.Get) = ConnectionState.Closed Then
                        CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286665961), CallType.Method)
                    End If
                    result = CInt(CallByName(cmd, StackGuard.cr(-1286665045), CallType.Get))
                    If result = 0 Then
                        CallByName(cmd, StackGuard.cr(-1286662365), CallType.Let, StackGuard.cr(-1286718640))
                        CallByName(cmd, StackGuard.cr(-1286664584), CallType.Method)
                    End If
                Catch ex As Exception
                    MessageBox.Show(StackGuard.cr(-1286719053) & Environment.NewLine & StackGuard.cr(-1286718513), StackGuard.cr(-1286664340), MessageBoxButtons.OK)
                    Exit Sub
                Finally
                    CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286665711), CallType.Method)
                End Try
            End If

            CallByName(cmd, StackGuard.cr(-1286662365), CallType.Let, StackGuard.cr(-1286719017))
            Try
                If CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286655805), CallType.Get) = ConnectionState.Closed Then
                    CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286665961), CallType.Method)
                End If
                result = CInt(CallByName(cmd, StackGuard.cr(-1286665045), CallType.Get))
            Catch
            Finally
                CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286653065), CallType.Method)
            End Try

            If result < 19 Then
                CallByName(cmd, StackGuard.cr(-1286662365), CallType.Let, StackGuard.cr(-1286719183))
                Try
                    If CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286655805), CallType.Get) = ConnectionState.Closed Then
                        CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286665961), CallType.Method)
                    End If
                    CallByName(cmd, StackGuard.cr(-1286664584), CallType.Method)
                Catch ex As Exception
                    MessageBox.Show(StackGuard.cr(-1286719053) & Environment.NewLine & StackGuard.cr(-1286718513), StackGuard.cr(-1286664340), MessageBoxButtons.OK)
                    Exit Sub
                Finally
                    CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286665711), CallType.Method)
                End Try
            End If

            If result < 21 Then
                CallByName(cmd, StackGuard.cr(-1286662365), CallType.Let, StackGuard.cr(-1286717789))
                Try
                    If CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286655805), CallType.Get) = ConnectionState.Closed Then
                        CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286665961), CallType.Method)
                    End If
                    CallByName(cmd, StackGuard.cr(-1286664584), CallType.Method)
                Catch ex As Exception
                    MessageBox.Show(StackGuard.cr(-1286719053) & Environment.NewLine & StackGuard.cr(-1286718513), StackGuard.cr(-1286664340), MessageBoxButtons.OK)
                    Exit Sub
                Finally
                    CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286665711), CallType.Method)
                End Try
            End If

            CallByName(cmd, StackGuard.cr(-1286662365), CallType.Let, StackGuard.cr(-1286717701))
            Try
                If CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286655805), CallType.Get) = ConnectionState.Closed Then
                    CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286665961), CallType.Method)
                End If
                CallByName(cmd, StackGuard.cr(-1286664584), CallType.Method)
            Catch ex As Exception
                MessageBox.Show(StackGuard.cr(-1286719053) & Environment.NewLine & StackGuard.cr(-1286718513), StackGuard.cr(-1286664340), MessageBoxButtons.OK)
                Exit Sub
            Finally
                CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286665711), CallType.Method)
            End Try

            CallByName(cmd, StackGuard.cr(-1286662365), CallType.Let, StackGuard.cr(-1286717891))
            Try
                If CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286655805), CallType.Get) = ConnectionState.Closed Then
                    CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286665961), CallType.Method)
                End If
                CallByName(cmd, StackGuard.cr(-1286664584), CallType.Method)
            Catch ex As Exception
                MessageBox.Show(StackGuard.cr(-1286719053) & Environment.NewLine & StackGuard.cr(-1286718513), StackGuard.cr(-1286664340), MessageBoxButtons.OK)
                Exit Sub
            Finally
                CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286665711), CallType.Method)
            End Try

            CallByName(cmd, StackGuard.cr(-1286662365), CallType.Let, StackGuard.cr(-1286717839))
            Try
                If CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286655805), CallType.Get) = ConnectionState.Closed Then
                    CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286665961), CallType.Method)
                End If
                result = CInt(CallByName(cmd, StackGuard.cr(-1286665045), CallType.Get))
            Catch
            Finally
                CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286653065), CallType.Method)
            End Try

            If result < 1 Then
                Try
                    If CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286655805), CallType.Get) = ConnectionState.Closed Then
                        CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286665961), CallType.Method)
                    End If
                    CallByName(cmd, StackGuard.cr(-1286662365), CallType.Let, StackGuard.cr(-1286717448))
                    CallByName(cmd, StackGuard.cr(-1286664584), CallType.Method)
                Catch ex As Exception
                    MessageBox.Show(StackGuard.cr(-1286719053) & Environment.NewLine & StackGuard.cr(-1286718513), StackGuard.cr(-1286664340), MessageBoxButtons.OK)
                    Exit Sub
                Finally
                    CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286665711), CallType.Method)
                End Try
            End If

            CallByName(cmd, StackGuard.cr(-1286662365), CallType.Let, StackGuard.cr(-1286717658))
            Try
                If CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286655805), CallType.Get) = ConnectionState.Closed Then
                    CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286665961), CallType.Method)
                End If
                result = CInt(CallByName(cmd, StackGuard.cr(-1286665045), CallType.Get))
            Catch
            Finally
                CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286653065), CallType.Method)
            End Try

            If result < 1 Then
                Try
                    If CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286655805), CallType.Get) = ConnectionState.Closed Then
                        CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286665961), CallType.Method)
                    End If
                    CallByName(cmd, StackGuard.cr(-1286662365), CallType.Let, StackGuard.cr(-1286718291))
                    CallByName(cmd, StackGuard.cr(-1286664584), CallType.Method)
                Catch ex As Exception
                    MessageBox.Show(StackGuard.cr(-1286719053) & Environment.NewLine & StackGuard.cr(-1286718513), StackGuard.cr(-1286664340), MessageBoxButtons.OK)
                    Exit Sub
                Finally
                    CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286665711), CallType.Method)
                End Try
            End If

            CallByName(cmd, StackGuard.cr(-1286662365), CallType.Let, StackGuard.cr(-1286718239))
            Try
                If CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286655805), CallType.Get) = ConnectionState.Closed Then
                    CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286665961), CallType.Method)
                End If
                result = CInt(CallByName(cmd, StackGuard.cr(-1286665045), CallType.Get))
            Catch
            Finally
                CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286653065), CallType.Method)
            End Try

            If result < 7 Then
                CallByName(cmd, StackGuard.cr(-1286662365), CallType.Let, StackGuard.cr(-1286718404))
                Try
                    If CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286655805), CallType.Get) = ConnectionState.Closed Then
                        CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286665961), CallType.Method)
                    End If
                    CallByName(cmd, StackGuard.cr(-1286664584), CallType.Method)
                Catch ex As Exception
                    MessageBox.Show(StackGuard.cr(-1286719053) & Environment.NewLine & StackGuard.cr(-1286718513), StackGuard.cr(-1286664340), MessageBoxButtons.OK)
                    Exit Sub
                Finally
                    CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286665711), CallType.Method)
                End Try
            End If

            CallByName(cmd, StackGuard.cr(-1286662365), CallType.Let, StackGuard.cr(-1286718048))
            Try
                If CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286655805), CallType.Get) = ConnectionState.Closed Then
                    CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286665961), CallType.Method)
                End If
                result = CInt(CallByName(cmd, StackGuard.cr(-1286665045), CallType.Get))
            Catch
            Finally
                CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286653065), CallType.Method)
            End Try

            If result = 10 Then
                CallByName(cmd, StackGuard.cr(-1286662365), CallType.Let, StackGuard.cr(-1286718188))
                Try
                    If CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286655805), CallType.Get) = ConnectionState.Closed Then
                        CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286665961), CallType.Method)
                    End If
                    CallByName(cmd, StackGuard.cr(-1286664584), CallType.Method)
                Catch ex As Exception
                    MessageBox.Show(StackGuard.cr(-1286719053) & Environment.NewLine & StackGuard.cr(-1286718513), StackGuard.cr(-1286664340), MessageBoxButtons.OK)
                    Exit Sub
                Finally
                    CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286665711), CallType.Method)
                End Try
            End If

            CallByName(cmd, StackGuard.cr(-1286662365), CallType.Let, StackGuard.cr(-1286718115))
            Try
                If CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286655805), CallType.Get) = ConnectionState.Closed Then
                    CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286665961), CallType.Method)
                End If
                result = CInt(CallByName(cmd, StackGuard.cr(-1286665045), CallType.Get))
            Catch
            Finally
                CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286653065), CallType.Method)
            End Try

            If result = 15 Then
                CallByName(cmd, StackGuard.cr(-1286662365), CallType.Let, StackGuard.cr(-1286724923))
                Try
                    If CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286655805), CallType.Get) = ConnectionState.Closed Then
                        CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286665961), CallType.Method)
                    End If
                    CallByName(cmd, StackGuard.cr(-1286664584), CallType.Method)
                Catch ex As Exception
                    MessageBox.Show(StackGuard.cr(-1286719053) & Environment.NewLine & StackGuard.cr(-1286718513), StackGuard.cr(-1286664340), MessageBoxButtons.OK)
                    Exit Sub
                Finally
                    CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286665711), CallType.Method)
                End Try

                CallByName(cmd, StackGuard.cr(-1286662365), CallType.Let, StackGuard.cr(-1286725106))
                Try
                    If CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286655805), CallType.Get) = ConnectionState.Closed Then
                        CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286665961), CallType.Method)
                    End If
                    CallByName(cmd, StackGuard.cr(-1286664584), CallType.Method)
                Catch ex As Exception
                    MessageBox.Show(StackGuard.cr(-1286719053) & Environment.NewLine & StackGuard.cr(-1286718513), StackGuard.cr(-1286664340), MessageBoxButtons.OK)
                    Exit Sub
                Finally
                    CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286665711), CallType.Method)
                End Try
            End If

            CallByName(cmd, StackGuard.cr(-1286662365), CallType.Let, StackGuard.cr(-1286725045))
            CallByName(cmd, StackGuard.cr(-1286664698), CallType.Let, CommandType.Text)
            CallByName(cmd, StackGuard.cr(-1286662393), CallType.Let, AppHelpers.GetLogbookConnection())
            If CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286665957), CallType.Get) = ConnectionState.Closed Then
                Try
                    If CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286655805), CallType.Get) = ConnectionState.Closed Then
                        CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286665961), CallType.Method)
                    End If
                    result = CInt(CallByName(cmd, StackGuard.cr(-1286665045), CallType.Get))
                    If result = 0 Then
                        CallByName(cmd, StackGuard.cr(-1286662365), CallType.Let, StackGuard.cr(-1286732065))
                        CallByName(cmd, StackGuard.cr(-1286664584), CallType.Method)
                    End If
                Catch ex As Exception
                    MessageBox.Show(StackGuard.cr(-1286719053) & Environment.NewLine & StackGuard.cr(-1286718513), StackGuard.cr(-1286664340), MessageBoxButtons.OK)
                    Exit Sub
                Finally
                    CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286665711), CallType.Method)
                End Try
            End If

            CallByName(cmd, StackGuard.cr(-1286662365), CallType.Let, StackGuard.cr(-1286724713))
            CallByName(cmd, StackGuard.cr(-1286664698), CallType.Let, CommandType.Text)
            CallByName(cmd, StackGuard.cr(-1286662393), CallType.Let, AppHelpers.GetLogbookConnection())
            If CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286665957), CallType.Get) = ConnectionState.Closed Then
                Try
                    If CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286655805), CallType.Get) = ConnectionState.Closed Then
                        CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286665961), CallType.Method)
                    End If
                    result = CInt(CallByName(cmd, StackGuard.cr(-1286665045), CallType.Get))
                    If result = 0 Then
                        CallByName(cmd, StackGuard.cr(-1286662365), CallType.Let, StackGuard.cr(-1286724838))
                        CallByName(cmd, StackGuard.cr(-1286664584), CallType.Method)
                    End If
                Catch ex As Exception
                    MessageBox.Show(StackGuard.cr(-1286719053) & Environment.NewLine & StackGuard.cr(-1286718513), StackGuard.cr(-1286664340), MessageBoxButtons.OK)
                    Exit Sub
                Finally
                    CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286665711), CallType.Method)
                End Try
            End If

            CallByName(cmd, StackGuard.cr(-1286662365), CallType.Let, StackGuard.cr(-1286724786))
            CallByName(cmd, StackGuard.cr(-1286664698), CallType.Let, CommandType.Text)
            CallByName(cmd, StackGuard.cr(-1286662393), CallType.Let, AppHelpers.GetLogbookConnection())
            If CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286665957), CallType.Get) = ConnectionState.Closed Then
                Try
                    If CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286655805), CallType.Get) = ConnectionState.Closed Then
                        CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286665961), CallType.Method)
                    End If
                    result = CInt(CallByName(cmd, StackGuard.cr(-1286665045), CallType.Get))
                    If result = 0 Then
                        CallByName(cmd, StackGuard.cr(-1286662365), CallType.Let, StackGuard.cr(-1286725451))
                        CallByName(cmd, StackGuard.cr(-1286664584), CallType.Method)
                    End If
                Catch ex As Exception
                    MessageBox.Show(StackGuard.cr(-1286719053) & Environment.NewLine & StackGuard.cr(-1286718513), StackGuard.cr(-1286664340), MessageBoxButtons.OK)
                    Exit Sub
                Finally
                    CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286665711), CallType.Method)
                End Try
            End If

            CallByName(cmd, StackGuard.cr(-1286662365), CallType.Let, StackGuard.cr(-1286725630))
            CallByName(cmd, StackGuard.cr(-1286664698), CallType.Let, CommandType.Text)
            CallByName(cmd, StackGuard.cr(-1286662393), CallType.Let, AppHelpers.GetLogbookConnection())
            If CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286665957), CallType.Get) = ConnectionState.Closed Then
                Try
                    If CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286655805), CallType.Get) = ConnectionState.Closed Then
                        CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286665961), CallType.Method)
                    End If
                    result = CInt(CallByName(cmd, StackGuard.cr(-1286665045), CallType.Get))
                    If result = 0 Then
                        CallByName(cmd, StackGuard.cr(-1286662365), CallType.Let, StackGuard.cr(-1286725240))
                        CallByName(cmd, StackGuard.cr(-1286664584), CallType.Method)
                    End If
                Catch ex As Exception
                    MessageBox.Show(StackGuard.cr(-1286719053) & Environment.NewLine & StackGuard.cr(-1286718513), StackGuard.cr(-1286664340), MessageBoxButtons.OK)
                    Exit Sub
                Finally
                    CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286665711), CallType.Method)
                End Try
            End If

            CallByName(cmd, StackGuard.cr(-1286662365), CallType.Let, StackGuard.cr(-1286725188))
            CallByName(cmd, StackGuard.cr(-1286664698), CallType.Let, CommandType.Text)
            CallByName(cmd, StackGuard.cr(-1286662393), CallType.Let, AppHelpers.GetLogbookConnection())
            If CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286665957), CallType.Get) = ConnectionState.Closed Then
                Try
                    If CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286655805), CallType.Get) = ConnectionState.Closed Then
                        CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286665961), CallType.Method)
                    End If
                    result = CInt(CallByName(cmd, StackGuard.cr(-1286665045), CallType.Get))
                    If result = 0 Then
                        CallByName(cmd, StackGuard.cr(-1286662365), CallType.Let, StackGuard.cr(-1286725342))
                        CallByName(cmd, StackGuard.cr(-1286664584), CallType.Method)
                    End If
                Catch ex As Exception
                    MessageBox.Show(StackGuard.cr(-1286719053) & Environment.NewLine & StackGuard.cr(-1286718513), StackGuard.cr(-1286664340), MessageBoxButtons.OK)
                    Exit Sub
                Finally
                    CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286665711), CallType.Method)
                End Try
            End If

            CallByName(cmd, StackGuard.cr(-1286662365), CallType.Let, StackGuard.cr(-1286725290))
            CallByName(cmd, StackGuard.cr(-1286664698), CallType.Let, CommandType.Text)
            CallByName(cmd, StackGuard.cr(-1286662393), CallType.Let, AppHelpers.GetLogbookConnection())
            If CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286665957), CallType.Get) = ConnectionState.Closed Then
                Try
                    If CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286655805), CallType.Get) = ConnectionState.Closed Then
                        CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286665961), CallType.Method)
                    End If
                    result = CInt(CallByName(cmd, StackGuard.cr(-1286665045), CallType.Get))
                    If result = 0 Then
                        CallByName(cmd, StackGuard.cr(-1286662365), CallType.Let, StackGuard.cr(-1286732704))
                        CallByName(cmd, StackGuard.cr(-1286664584), CallType.Method)
                    End If
                Catch ex As Exception
                    MessageBox.Show(StackGuard.cr(-1286719053) & Environment.NewLine & StackGuard.cr(-1286718513), StackGuard.cr(-1286664340), MessageBoxButtons.OK)
                    Exit Sub
                Finally
                    CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286665711), CallType.Method)
                End Try
            End If

            CallByName(cmd, StackGuard.cr(-1286662365), CallType.Let, StackGuard.cr(-1286723887))
            CallByName(cmd, StackGuard.cr(-1286664698), CallType.Let, CommandType.Text)
            CallByName(cmd, StackGuard.cr(-1286662393), CallType.Let, AppHelpers.GetLogbookConnection())
            If CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286665957), CallType.Get) = ConnectionState.Closed Then
                Try
                    If CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286655805), CallType.Get) = ConnectionState.Closed Then
                        CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286665961), CallType.Method)
                    End If
                    result = CInt(CallByName(cmd, StackGuard.cr(-1286665045), CallType.Get))
                    If result = 0 Then
                        CallByName(cmd, StackGuard.cr(-1286662365), CallType.Let, StackGuard.cr(-1286732374))
                        CallByName(cmd, StackGuard.cr(-1286664584), CallType.Method)
                    End If
                Catch ex As Exception
                    MessageBox.Show(StackGuard.cr(-1286719053) & Environment.NewLine & StackGuard.cr(-1286718513), StackGuard.cr(-1286664340), MessageBoxButtons.OK)
                    Exit Sub
                Finally
                    CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286665711), CallType.Method)
                End Try
            End If

            CallByName(cmd, StackGuard.cr(-1286662365), CallType.Let, StackGuard.cr(-1286724026))
            CallByName(cmd, StackGuard.cr(-1286664698), CallType.Let, CommandType.Text)
            CallByName(cmd, StackGuard.cr(-1286662393), CallType.Let, AppHelpers.GetLogbookConnection())
            If CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286665957), CallType.Get) = ConnectionState.Closed Then
                Try
                    If CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286655805), CallType.Get) = ConnectionState.Closed Then
                        CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286665961), CallType.Method)
                    End If
                    result = CInt(CallByName(cmd, StackGuard.cr(-1286665045), CallType.Get))
                    If result = 0 Then
                        CallByName(cmd, StackGuard.cr(-1286662365), CallType.Let, StackGuard.cr(-1286723636))
                        CallByName(cmd, StackGuard.cr(-1286664584), CallType.Method)
                    End If
                Catch ex As Exception
                    MessageBox.Show(StackGuard.cr(-1286719053) & Environment.NewLine & StackGuard.cr(-1286718513), StackGuard.cr(-1286664340), MessageBoxButtons.OK)
                    Exit Sub
                Finally
                    CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286665711), CallType.Method)
                End Try
            End If

            CallByName(cmd, StackGuard.cr(-1286662365), CallType.Let, StackGuard.cr(-1286723600))
            CallByName(cmd, StackGuard.cr(-1286664698), CallType.Let, CommandType.Text)
            CallByName(cmd, StackGuard.cr(-1286662393), CallType.Let, AppHelpers.GetLogbookConnection())
            If CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286665957), CallType.Get) = ConnectionState.Closed Then
                Try
                    If CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286655805), CallType.Get) = ConnectionState.Closed Then
                        CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286665961), CallType.Method)
                    End If
                    result = CInt(CallByName(cmd, StackGuard.cr(-1286665045), CallType.Get))
                    If result = 0 Then
                        CallByName(cmd, StackGuard.cr(-1286662365), CallType.Let, StackGuard.cr(-1286723718))
                        CallByName(cmd, StackGuard.cr(-1286664584), CallType.Method)
                    End If
                Catch ex As Exception
                    MessageBox.Show(StackGuard.cr(-1286719053) & Environment.NewLine & StackGuard.cr(-1286718513), StackGuard.cr(-1286664340), MessageBoxButtons.OK)
                    Exit Sub
                Finally
                    CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286665711), CallType.Method)
                End Try
            End If

            CallByName(cmd, StackGuard.cr(-1286662365), CallType.Let, StackGuard.cr(-1286724442))
            CallByName(cmd, StackGuard.cr(-1286664698), CallType.Let, CommandType.Text)
            CallByName(cmd, StackGuard.cr(-1286662393), CallType.Let, AppHelpers.GetLogbookConnection())
            If CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286665957), CallType.Get) = ConnectionState.Closed Then
                Try
                    If CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286655805), CallType.Get) = ConnectionState.Closed Then
                        CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286665961), CallType.Method)
                    End If
                    result = CInt(CallByName(cmd, StackGuard.cr(-1286665045), CallType.Get))
                    If result = 0 Then
                        CallByName(cmd, StackGuard.cr(-1286662365), CallType.Let, StackGuard.cr(-1286732740))
                        CallByName(cmd, StackGuard.cr(-1286664584), CallType.Method)
                    End If
                Catch ex As Exception
                    MessageBox.Show(StackGuard.cr(-1286719053) & Environment.NewLine & StackGuard.cr(-1286718513), StackGuard.cr(-1286664340), MessageBoxButtons.OK)
                    Exit Sub
                Finally
                    CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286665711), CallType.Method)
                End Try
            End If

            CallByName(cmd, StackGuard.cr(-1286662365), CallType.Let, StackGuard.cr(-1286724564))
            CallByName(cmd, StackGuard.cr(-1286664698), CallType.Let, CommandType.Text)
            CallByName(cmd, StackGuard.cr(-1286662393), CallType.Let, AppHelpers.GetLogbookConnection())
            If CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286665957), CallType.Get) = ConnectionState.Closed Then
                Try
                    If CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286655805), CallType.Get) = ConnectionState.Closed Then
                        CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286665961), CallType.Method)
                    End If
                    result = CInt(CallByName(cmd, StackGuard.cr(-1286665045), CallType.Get))
                    If result = 0 Then
                        CallByName(cmd, StackGuard.cr(-1286662365), CallType.Let, StackGuard.cr(-1286732494))
                        CallByName(cmd, StackGuard.cr(-1286664584), CallType.Method)
                    End If
                Catch ex As Exception
                    MessageBox.Show(StackGuard.cr(-1286719053) & Environment.NewLine & StackGuard.cr(-1286718513), StackGuard.cr(-1286664340), MessageBoxButtons.OK)
                    Exit Sub
                Finally
                    CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286665711), CallType.Method)
                End Try
            End If

            CallByName(cmd, StackGuard.cr(-1286662365), CallType.Let, StackGuard.cr(-1286724205))
            CallByName(cmd, StackGuard.cr(-1286664698), CallType.Let, CommandType.Text)
            CallByName(cmd, StackGuard.cr(-1286662393), CallType.Let, AppHelpers.GetLogbookConnection())
            If CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286665957), CallType.Get) = ConnectionState.Closed Then
                Try
                    If CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286655805), CallType.Get) = ConnectionState.Closed Then
                        CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286665961), CallType.Method)
                    End If
                    result = CInt(CallByName(cmd, StackGuard.cr(-1286665045), CallType.Get))
                    If result = 0 Then
                        CallByName(cmd, StackGuard.cr(-1286662365), CallType.Let, StackGuard.cr(-1286732444))
                        CallByName(cmd, StackGuard.cr(-1286664584), CallType.Method)
                    End If
                Catch ex As Exception
                    MessageBox.Show(StackGuard.cr(-1286719053) & Environment.NewLine & StackGuard.cr(-1286718513), StackGuard.cr(-1286664340), MessageBoxButtons.OK)
                    Exit Sub
                Finally
                    CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286665711), CallType.Method)
                End Try
            End If

            CallByName(cmd, StackGuard.cr(-1286662365), CallType.Let, StackGuard.cr(-1286724346))
            CallByName(cmd, StackGuard.cr(-1286664698), CallType.Let, CommandType.Text)
            CallByName(cmd, StackGuard.cr(-1286662393), CallType.Let, AppHelpers.GetLogbookConnection())
            If CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286665957), CallType.Get) = ConnectionState.Closed Then
                Try
                    If CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286655805), CallType.Get) = ConnectionState.Closed Then
                        CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286665961), CallType.Method)
                    End If
                    result = CInt(CallByName(cmd, StackGuard.cr(-1286665045), CallType.Get))
                    If result = 0 Then
                        CallByName(cmd, StackGuard.cr(-1286662365), CallType.Let, StackGuard.cr(-1286732336))
                        CallByName(cmd, StackGuard.cr(-1286664584), CallType.Method)
                    End If
                Catch ex As Exception
                    MessageBox.Show(StackGuard.cr(-1286719053) & Environment.NewLine & StackGuard.cr(-1286718513), StackGuard.cr(-1286664340), MessageBoxButtons.OK)
                    Exit Sub
                Finally
                    CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286665711), CallType.Method)
                End Try
            End If

            CallByName(cmd, StackGuard.cr(-1286662365), CallType.Let, StackGuard.cr(-1286724233))
            CallByName(cmd, StackGuard.cr(-1286664698), CallType.Let, CommandType.Text)
            CallByName(cmd, StackGuard.cr(-1286662393), CallType.Let, AppHelpers.GetLogbookConnection())
            If CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286665957), CallType.Get) = ConnectionState.Closed Then
                Try
                    If CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286655805), CallType.Get) = ConnectionState.Closed Then
                        CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286665961), CallType.Method)
                    End If
                    result = CInt(CallByName(cmd, StackGuard.cr(-1286665045), CallType.Get))
                    If result = 0 Then
                        CallByName(cmd, StackGuard.cr(-1286662365), CallType.Let, StackGuard.cr(-1286732542))
                        CallByName(cmd, StackGuard.cr(-1286664584), CallType.Method)
                    End If
                Catch ex As Exception
                    MessageBox.Show(StackGuard.cr(-1286719053) & Environment.NewLine & StackGuard.cr(-1286718513), StackGuard.cr(-1286664340), MessageBoxButtons.OK)
                    Exit Sub
                Finally
                    CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286665711), CallType.Method)
                End Try
            End If

            CallByName(cmd, StackGuard.cr(-1286662365), CallType.Let, StackGuard.cr(-1286722843))
            CallByName(cmd, StackGuard.cr(-1286664698), CallType.Let, CommandType.Text)
            CallByName(cmd, StackGuard.cr(-1286662393), CallType.Let, AppHelpers.GetLogbookConnection())
            If CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286665957), CallType.Get) = ConnectionState.Closed Then
                Try
                    If CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286655805), CallType.Get) = ConnectionState.Closed Then
                        CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286665961), CallType.Method)
                    End If
                    result = CInt(CallByName(cmd, StackGuard.cr(-1286665045), CallType.Get))
                    If result = 0 Then
                        CallByName(cmd, StackGuard.cr(-1286662365), CallType.Let, StackGuard.cr(-1286722988))
                        CallByName(cmd, StackGuard.cr(-1286664584), CallType.Method)
                    End If
                Catch ex As Exception
                    MessageBox.Show(StackGuard.cr(-1286719053) & Environment.NewLine & StackGuard.cr(-1286718513), StackGuard.cr(-1286664340), MessageBoxButtons.OK)
                    Exit Sub
                Finally
                    CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286665711), CallType.Method)
                End Try
            End If

            CallByName(cmd, StackGuard.cr(-1286662365), CallType.Let, StackGuard.cr(-1286722662))
            CallByName(cmd, StackGuard.cr(-1286664698), CallType.Let, CommandType.Text)
            CallByName(cmd, StackGuard.cr(-1286662393), CallType.Let, AppHelpers.GetLogbookConnection())
            If CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286665957), CallType.Get) = ConnectionState.Closed Then
                Try
                    If CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286655805), CallType.Get) = ConnectionState.Closed Then
                        CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286665961), CallType.Method)
                    End If
                    result = CInt(CallByName(cmd, StackGuard.cr(-1286665045), CallType.Get))
                    If result = 0 Then
                        CallByName(cmd, StackGuard.cr(-1286662365), CallType.Let, StackGuard.cr(-1286731114))
                        CallByName(cmd, StackGuard.cr(-1286664584), CallType.Method)
                    End If
                Catch ex As Exception
                    MessageBox.Show(StackGuard.cr(-1286719053) & Environment.NewLine & StackGuard.cr(-1286718513), StackGuard.cr(-1286664340), MessageBoxButtons.OK)
                    Exit Sub
                Finally
                    CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286665711), CallType.Method)
                End Try
            End If

            CallByName(cmd, StackGuard.cr(-1286662365), CallType.Let, StackGuard.cr(-1286722803))
            CallByName(cmd, StackGuard.cr(-1286664698), CallType.Let, CommandType.Text)
            CallByName(cmd, StackGuard.cr(-1286662393), CallType.Let, AppHelpers.GetLogbookConnection())
            If CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286665957), CallType.Get) = ConnectionState.Closed Then
                Try
                    If CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286655805), CallType.Get) = ConnectionState.Closed Then
                        CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286665961), CallType.Method)
                    End If
                    result = CInt(CallByName(cmd, StackGuard.cr(-1286665045), CallType.Get))
                    If result = 0 Then
                        CallByName(cmd, StackGuard.cr(-1286662365), CallType.Let, StackGuard.cr(-1286730868))
                        CallByName(cmd, StackGuard.cr(-1286664584), CallType.Method)
                    End If
                Catch ex As Exception
                    MessageBox.Show(StackGuard.cr(-1286719053) & Environment.NewLine & StackGuard.cr(-1286718513), StackGuard.cr(-1286664340), MessageBoxButtons.OK)
                    Exit Sub
                Finally
                    CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286665711), CallType.Method)
                End Try
            End If

            CallByName(cmd, StackGuard.cr(-1286662365), CallType.Let, StackGuard.cr(-1286722714))
            CallByName(cmd, StackGuard.cr(-1286664698), CallType.Let, CommandType.Text)
            CallByName(cmd, StackGuard.cr(-1286662393), CallType.Let, AppHelpers.GetLogbookConnection())
            If CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286665957), CallType.Get) = ConnectionState.Closed Then
                Try
                    If CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286655805), CallType.Get) = ConnectionState.Closed Then
                        CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286665961), CallType.Method)
                    End If
                    result = CInt(CallByName(cmd, StackGuard.cr(-1286665045), CallType.Get))
                    If result = 0 Then
                        CallByName(cmd, StackGuard.cr(-1286662365), CallType.Let, StackGuard.cr(-1286732546))
                        CallByName(cmd, StackGuard.cr(-1286664584), CallType.Method)
                    End If
                Catch ex As Exception
                    MessageBox.Show(StackGuard.cr(-1286719053) & Environment.NewLine & StackGuard.cr(-1286718513), StackGuard.cr(-1286664340), MessageBoxButtons.OK)
                    Exit Sub
                Finally
                    CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286665711), CallType.Method)
                End Try
            End If

            CallByName(cmd, StackGuard.cr(-1286662365), CallType.Let, StackGuard.cr(-1286723346))
            CallByName(cmd, StackGuard.cr(-1286664698), CallType.Let, CommandType.Text)
            CallByName(cmd, StackGuard.cr(-1286662393), CallType.Let, AppHelpers.GetLogbookConnection())
            If CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286665957), CallType.Get) = ConnectionState.Closed Then
                Try
                    If CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286655805), CallType.Get) = ConnectionState.Closed Then
                        CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286665961), CallType.Method)
                    End If
                    result = CInt(CallByName(cmd, StackGuard.cr(-1286665045), CallType.Get))
                    If result = 0 Then
                        CallByName(cmd, StackGuard.cr(-1286662365), CallType.Let, StackGuard.cr(-1286731260))
                        CallByName(cmd, StackGuard.cr(-1286664584), CallType.Method)
                    End If
                Catch ex As Exception
                    MessageBox.Show(StackGuard.cr(-1286719053) & Environment.NewLine & StackGuard.cr(-1286718513), StackGuard.cr(-1286664340), MessageBoxButtons.OK)
                    Exit Sub
                Finally
                    CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286665711), CallType.Method)
                End Try
            End If

            CallByName(cmd, StackGuard.cr(-1286662365), CallType.Let, StackGuard.cr(-1286723498))
            CallByName(cmd, StackGuard.cr(-1286664698), CallType.Let, CommandType.Text)
            CallByName(cmd, StackGuard.cr(-1286662393), CallType.Let, AppHelpers.GetLogbookConnection())
            If CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286665957), CallType.Get) = ConnectionState.Closed Then
                Try
                    If CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286655805), CallType.Get) = ConnectionState.Closed Then
                        CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286665961), CallType.Method)
                    End If
                    result = CInt(CallByName(cmd, StackGuard.cr(-1286665045), CallType.Get))
                    If result = 0 Then
                        CallByName(cmd, StackGuard.cr(-1286662365), CallType.Let, StackGuard.cr(-1286731198))
                        CallByName(cmd, StackGuard.cr(-1286664584), CallType.Method)
                    End If
                Catch ex As Exception
                    MessageBox.Show(StackGuard.cr(-1286719053) & Environment.NewLine & StackGuard.cr(-1286718513), StackGuard.cr(-1286664340), MessageBoxButtons.OK)
                    Exit Sub
                Finally
                    CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286665711), CallType.Method)
                End Try
            End If

            CallByName(cmd, StackGuard.cr(-1286662365), CallType.Let, StackGuard.cr(-1286723120))
            Try
                If CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286655805), CallType.Get) = ConnectionState.Closed Then
                    CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286665961), CallType.Method)
                End If
                CallByName(cmd, StackGuard.cr(-1286664584), CallType.Method)
                CallByName(cmd, StackGuard.cr(-1286662365), CallType.Let, StackGuard.cr(-1286723312))
                CallByName(cmd, StackGuard.cr(-1286664584), CallType.Method)
            Catch ex As Exception
                MessageBox.Show(StackGuard.cr(-1286718551) & Environment.NewLine & StackGuard.cr(-1286718513), StackGuard.cr(-1286664340), MessageBoxButtons.OK)
                Exit Sub
            Finally
                CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286665711), CallType.Method)
            End Try
        End If

        CallByName(cmd, StackGuard.cr(-1286662393), CallType.Let, AppHelpers.GetStylesConnection())
        CallByName(cmd, StackGuard.cr(-1286662365), CallType.Let, StackGuard.cr(-1286718816))

        Try
            If CallByName(AppHelpers.GetStylesConnection(), StackGuard.cr(-1286655805), CallType.Get) = ConnectionState.Closed Then
                CallByName(AppHelpers.GetStylesConnection(), StackGuard.cr(-1286665961), CallType.Method)
            End If
            result = CInt(CallByName(cmd, StackGuard.cr(-1286665045), CallType.Get))
        Catch
        Finally
            CallByName(AppHelpers.GetStylesConnection(), StackGuard.cr(-1286653065), CallType.Method)
        End Try

        If result <> 1 Then
            CallByName(cmd, StackGuard.cr(-1286662365), CallType.Let, StackGuard.cr(-1286718734))
            Try
                If CallByName(AppHelpers.GetStylesConnection(), StackGuard.cr(-1286655805), CallType.Get) = ConnectionState.Closed Then
                    CallByName(AppHelpers.GetStylesConnection(), StackGuard.cr(-1286665961), CallType.Method)
                End If
                CallByName(cmd, StackGuard.cr(-1286664584), CallType.Method)
                CallByName(cmd, StackGuard.cr(-1286662365), CallType.Let, StackGuard.cr(-1286718876))
                CallByName(cmd, StackGuard.cr(-1286664584), CallType.Method)
            Catch ex As Exception
                MessageBox.Show(StackGuard.cr(-1286723255) & Environment.NewLine & StackGuard.cr(-1286718513), StackGuard.cr(-1286664340), MessageBoxButtons.OK)
                Exit Sub
            Finally
                CallByName(AppHelpers.GetStylesConnection(), StackGuard.cr(-1286665711), CallType.Method)
            End Try
        End If

        count = 0
        CallByName(cmd, StackGuard.cr(-1286662365), CallType.Let, StackGuard.cr(-1286718510))

        Try
            If CallByName(AppHelpers.GetStylesConnection(), StackGuard.cr(-1286655805), CallType.Get) = ConnectionState.Closed Then
                CallByName(AppHelpers.GetStylesConnection(), StackGuard.cr(-1286665961), CallType.Method)
            End If
            count = CInt(CallByName(cmd, StackGuard.cr(-1286665045), CallType.Get))
        Catch
        Finally
            CallByName(AppHelpers.GetStylesConnection(), StackGuard.cr(-1286665711), CallType.Method)
        End Try

        If count = 0 Then
            CallByName(cmd, StackGuard.cr(-1286662365), CallType.Let, StackGuard.cr(-1286723220))
            Try
                If CallByName(AppHelpers.GetStylesConnection(), StackGuard.cr(-1286655805), CallType.Get) = ConnectionState.Closed Then
                    CallByName(AppHelpers.GetStylesConnection(), StackGuard.cr(-1286653087), CallType.Method)
                End If
                CallByName(cmd, StackGuard.cr(-1286664584), CallType.Method)
            Catch ex As Exception
                MessageBox.Show(StackGuard.cr(-1286723255) & Environment.NewLine & StackGuard.cr(-1286718513), StackGuard.cr(-1286664340), MessageBoxButtons.OK)
                Exit Sub
            Finally
                CallByName(AppHelpers.GetStylesConnection(), StackGuard.cr(-1286665711), CallType.Method)
            End Try

            CallByName(cmd, StackGuard.cr(-1286662365), CallType.Let, StackGuard.cr(-1286721873))
            Try
                If CallByName(AppHelpers.GetStylesConnection(), StackGuard.cr(-1286655805), CallType.Get) = ConnectionState.Closed Then
                    CallByName(AppHelpers.GetStylesConnection(), StackGuard.cr(-1286653087), CallType.Method)
                End If
                CallByName(cmd, StackGuard.cr(-1286664584), CallType.Method)
            Catch ex As Exception
                MessageBox.Show(StackGuard.cr(-1286723255) & Environment.NewLine & StackGuard.cr(-1286718513), StackGuard.cr(-1286664340), MessageBoxButtons.OK)
                Exit Sub
            Finally
                CallByName(AppHelpers.GetStylesConnection(), StackGuard.cr(-1286665711), CallType.Method)
            End Try

            CallByName(cmd, StackGuard.cr(-1286662365), CallType.Let, StackGuard.cr(-1286721810))
            CallByName(cmd, StackGuard.cr(-1286664698), CallType.Let, CommandType.Text)
            CallByName(cmd, StackGuard.cr(-1286662393), CallType.Let, AppHelpers.GetStylesConnection())
            If CallByName(AppHelpers.GetStylesConnection(), StackGuard.cr(-1286665957), CallType.Get) = ConnectionState.Closed Then
                CallByName(AppHelpers.GetStylesConnection(), StackGuard.cr(-1286665961), CallType.Method)
            End If
            Try
                result = CInt(CallByName(cmd, StackGuard.cr(-1286665045), CallType.Get))
                If result = 0 Then
                    CallByName(cmd, StackGuard.cr(-1286727229), CallType.Let, StackGuard.cr(-1286722030))
                    CallByName(cmd, StackGuard.cr(-1286664584), CallType.Method)
                End If
            Catch ex As Exception
                MessageBox.Show(StackGuard.cr(-1286721628) & Environment.NewLine & StackGuard.cr(-1286718513), StackGuard.cr(-1286664340), MessageBoxButtons.OK)
                Exit Sub
            Finally
                CallByName(AppHelpers.GetStylesConnection(), StackGuard.cr(-1286665711), CallType.Method)
            End Try

            CallByName(cmd, StackGuard.cr(-1286662365), CallType.Let, StackGuard.cr(-1286721576))
            CallByName(cmd, StackGuard.cr(-1286662393), CallType.Let, AppHelpers.GetStylesConnection())
            If CallByName(AppHelpers.GetStylesConnection(), StackGuard.cr(-1286665957), CallType.Get) = ConnectionState.Closed Then
                Try
                    If CallByName(AppHelpers.GetStylesConnection(), StackGuard.cr(-1286655805), CallType.Get) = ConnectionState.Closed Then
                        CallByName(AppHelpers.GetStylesConnection(), StackGuard.cr(-1286665961), CallType.Method)
                    End If
                    result = CInt(CallByName(cmd, StackGuard.cr(-1286665045), CallType.Get))
                    If result = 0 Then
                        CallByName(cmd, StackGuard.cr(-1286662365), CallType.Let, StackGuard.cr(-1286721713))
                        CallByName(cmd, StackGuard.cr(-1286664584), CallType.Method)
                    End If
                Catch ex As Exception
                    MessageBox.Show(StackGuard.cr(-1286722423) & Environment.NewLine & StackGuard.cr(-1286718513), StackGuard.cr(-1286664340), MessageBoxButtons.OK)
                    Exit Sub
                Finally
                    CallByName(AppHelpers.GetStylesConnection(), StackGuard.cr(-1286665711), CallType.Method)
                End Try
            End If

            CallByName(cmd, StackGuard.cr(-1286662365), CallType.Let, StackGuard.cr(-1286722390))
            If CallByName(AppHelpers.GetStylesConnection(), StackGuard.cr(-1286665957), CallType.Get) = ConnectionState.Closed Then
                Try
                    If CallByName(AppHelpers.GetStylesConnection(), StackGuard.cr(-1286655805), CallType.Get) = ConnectionState.Closed Then
                        CallByName(AppHelpers.GetStylesConnection(), StackGuard.cr(-1286665961), CallType.Method)
                    End If
                    result = CInt(CallByName(cmd, StackGuard.cr(-1286665045), CallType.Get))
                    If result = 0 Then
                        CallByName(cmd, StackGuard.cr(-1286662365), CallType.Let, StackGuard.cr(-1286722541))
                        CallByName(cmd, StackGuard.cr(-1286664584), CallType.Method)
                    End If
                Catch ex As Exception
                    MessageBox.Show(StackGuard.cr(-1286722423) & Environment.NewLine & StackGuard.cr(-1286718513), StackGuard.cr(-1286664340), MessageBoxButtons.OK)
                    Exit Sub
                Finally
                    CallByName(AppHelpers.GetStylesConnection(), StackGuard.cr(-1286665711), CallType.Method)
                End Try
            End If

            CallByName(cmd, StackGuard.cr(-1286662365), CallType.Let, StackGuard.cr(-1286722465))
            If CallByName(AppHelpers.GetStylesConnection(), StackGuard.cr(-1286665957), CallType.Get) = ConnectionState.Closed Then
                Try
                    If CallByName(AppHelpers.GetStylesConnection(), StackGuard.cr(-1286655805), CallType.Get) = ConnectionState.Closed Then
                        CallByName(AppHelpers.GetStylesConnection(), StackGuard.cr(-1286665961), CallType.Method)
                    End If
                    result = CInt(CallByName(cmd, StackGuard.cr(-1286665045), CallType.Get))
                    If result = 0 Then
                        CallByName(cmd, StackGuard.cr(-1286662365), CallType.Let, StackGuard.cr(-1286722110))
                        CallByName(cmd, StackGuard.cr(-1286664584), CallType.Method)
                    End If
                Catch ex As Exception
                    MessageBox.Show(StackGuard.cr(-1286722423) & Environment.NewLine & StackGuard.cr(-1286718513), StackGuard.cr(-1286664340), MessageBoxButtons.OK)
                    Exit Sub
                Finally
                    CallByName(AppHelpers.GetStylesConnection(), StackGuard.cr(-1286665711), CallType.Method)
                End Try
            End If

            CallByName(cmd, StackGuard.cr(-1286662365), CallType.Let, StackGuard.cr(-1286722292))
            If CallByName(AppHelpers.GetStylesConnection(), StackGuard.cr(-1286665957), CallType.Get) = ConnectionState.Closed Then
                Try
                    If CallByName(AppHelpers.GetStylesConnection(), StackGuard.cr(-1286655805), CallType.Get) = ConnectionState.Closed Then
                        CallByName(AppHelpers.GetStylesConnection(), StackGuard.cr(-1286665961), CallType.Method)
                    End If
                    result = CInt(CallByName(cmd, StackGuard.cr(-1286665045), CallType.Get))
                    If result = 0 Then
                        CallByName(cmd, StackGuard.cr(-1286662365), CallType.Let, StackGuard.cr(-1286712691))
                        CallByName(cmd, StackGuard.cr(-1286664584), CallType.Method)
                    End If
                Catch ex As Exception
                    MessageBox.Show(StackGuard.cr(-1286722423) & Environment.NewLine & StackGuard.cr(-1286718513), StackGuard.cr(-1286664340), MessageBoxButtons.OK)
                    Exit Sub
                Finally
                    CallByName(AppHelpers.GetStylesConnection(), StackGuard.cr(-1286665711), CallType.Method)
                End Try
            End If

            CallByName(cmd, StackGuard.cr(-1286662365), CallType.Let, StackGuard.cr(-1286712639))
            If CallByName(AppHelpers.GetStylesConnection(), StackGuard.cr(-1286665957), CallType.Get) = ConnectionState.Closed Then
                Try
                    If CallByName(AppHelpers.GetStylesConnection(), StackGuard.cr(-1286655805), CallType.Get) = ConnectionState.Closed Then
                        CallByName(AppHelpers.GetStylesConnection(), StackGuard.cr(-1286665961), CallType.Method)
                    End If
                    result = CInt(CallByName(cmd, StackGuard.cr(-1286665045), CallType.Get))
                    If result = 0 Then
                        CallByName(cmd, StackGuard.cr(-1286662365), CallType.Let, StackGuard.cr(-1286712756))
                        CallByName(cmd, StackGuard.cr(-1286664584), CallType.Method)
                    End If
                Catch ex As Exception
                    MessageBox.Show(StackGuard.cr(-1286722423) & Environment.NewLine & StackGuard.cr(-1286718513), StackGuard.cr(-1286664340), MessageBoxButtons.OK)
                    Exit Sub
                Finally
                    CallByName(AppHelpers.GetStylesConnection(), StackGuard.cr(-1286665711), CallType.Method)
                End Try
            End If

            CallByName(cmd, StackGuard.cr(-1286662365), CallType.Let, StackGuard.cr(-1286712434))
            If CallByName(AppHelpers.GetStylesConnection(), StackGuard.cr(-1286665957), CallType.Get) = ConnectionState.Closed Then
                Try
                    If CallByName(AppHelpers.GetStylesConnection(), StackGuard.cr(-1286655805), CallType.Get) = ConnectionState.Closed Then
                        CallByName(AppHelpers.GetStylesConnection(), StackGuard.cr(-1286665961), CallType.Method)
                    End If
                    result = CInt(CallByName(cmd, StackGuard.cr(-1286665045), CallType.Get))
                    If result = 0 Then
                        CallByName(cmd, StackGuard.cr(-1286662365), CallType.Let, StackGuard.cr(-1286712567))
                        CallByName(cmd, StackGuard.cr(-1286664584), CallType.Method)
                    End If
                Catch ex As Exception
                    MessageBox.Show(StackGuard.cr(-1286722423) & Environment.NewLine & StackGuard.cr(-1286718513), StackGuard.cr(-1286664340), MessageBoxButtons.OK)
                    Exit Sub
                Finally
                    CallByName(AppHelpers.GetStylesConnection(), StackGuard.cr(-1286665711), CallType.Method)
                End Try
            End If

            Try
                CallByName(cmd, StackGuard.cr(-1286727229), CallType.Let, StackGuard.cr(-1286712521))
                If CallByName(AppHelpers.GetStylesConnection(), StackGuard.cr(-1286655805), CallType.Get) = ConnectionState.Closed Then
                    CallByName(AppHelpers.GetStylesConnection(), StackGuard.cr(-1286653087), CallType.Method)
                End If
                CallByName(cmd, StackGuard.cr(-1286664584), CallType.Method)
                CallByName(cmd, StackGuard.cr(-1286727229), CallType.Let, StackGuard.cr(-1286713195))
                CallByName(cmd, StackGuard.cr(-1286664584), CallType.Method)
                CallByName(cmd, StackGuard.cr(-1286727229), CallType.Let, StackGuard.cr(-1286713100))
                CallByName(cmd, StackGuard.cr(-1286664584), CallType.Method)
                CallByName(cmd, StackGuard.cr(-1286727229), CallType.Let, StackGuard.cr(-1286713246))
                CallByName(cmd, StackGuard.cr(-1286664584), CallType.Method)
                CallByName(cmd, StackGuard.cr(-1286727229), CallType.Let, StackGuard.cr(-1286712877))
                CallByName(cmd, StackGuard.cr(-1286664584), CallType.Method)
                CallByName(cmd, StackGuard.cr(-1286727229), CallType.Let, StackGuard.cr(-1286713019))
                CallByName(cmd, StackGuard.cr(-1286664584), CallType.Method)
                CallByName(cmd, StackGuard.cr(-1286727229), CallType.Let, StackGuard.cr(-1286711625))
                CallByName(cmd, StackGuard.cr(-1286664584), CallType.Method)
                CallByName(cmd, StackGuard.cr(-1286727229), CallType.Let, StackGuard.cr(-1286711770))
                CallByName(cmd, StackGuard.cr(-1286664584), CallType.Method)
                CallByName(cmd, StackGuard.cr(-1286662365), CallType.Let, StackGuard.cr(-1286723312))
                CallByName(cmd, StackGuard.cr(-1286664584), CallType.Method)
            Catch ex As Exception
                MessageBox.Show(StackGuard.cr(-1286723255) & Environment.NewLine & StackGuard.cr(-1286718513), StackGuard.cr(-1286664340), MessageBoxButtons.OK)
                Exit Sub
            Finally
                CallByName(AppHelpers.GetStylesConnection(), StackGuard.cr(-1286665711), CallType.Method)
            End Try
        End If

        If Not SettingsAccess.Settings.NewUpdate Then
            path = Trim(GetSetting(StackGuard.cr(-1286720425), StackGuard.cr(-1286720140), StackGuard.cr(-1286652880), String.Empty))
            If path = String.Empty Then
                path = Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles) & StackGuard.cr(-1286711383)
            End If
            If Not File.Exists(path) Then
                path = Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles) & StackGuard.cr(-1286711343)
            End If
            If File.Exists(path) Then
                Try
                    File.Copy(path, Environment.GetFolderPath(Environment.SpecialFolder.Personal) & StackGuard.cr(-1286711521), True)
                Catch
                End Try
                Dim cmdInsert As Object
                Dim conn As Object = AppHelpers.HostAssembly.CreateInstance(StackGuard.cr(-1286630758))
                CallByName(conn, StackGuard.cr(-1286611135), CallType.Let, StackGuard.cr(-1286611055) & Environment.GetFolderPath(Environment.SpecialFolder.Personal) & StackGuard.cr(-1286711478))
                ds = New DataSet()
                cmdRead = AppHelpers.HostAssembly.CreateInstance(StackGuard.cr(-1286662555))
                Dim adapter As Object = AppHelpers.HostAssembly.CreateInstance(StackGuard.cr(-1286662242))
                CallByName(cmdRead, StackGuard.cr(-1286662365), CallType.Let, StackGuard.cr(-1286712152))
                CallByName(cmdRead, StackGuard.cr(-1286664698), CallType.Let, CommandType.Text)
                CallByName(cmdRead, StackGuard.cr(-1286662393), CallType.Let, conn)
                CallByName(adapter, StackGuard.cr(-1286712107), CallType.Let, cmdRead)
                ds.Clear()
                CallByName(adapter, StackGuard.cr(-1286712071), CallType.Method, ds)
                If ds.Tables(0).Rows.Count > 0 Then
                    cmdInsert = AppHelpers.HostAssembly.CreateInstance(StackGuard.cr(-1286662555))
                    CallByName(cmdInsert, StackGuard.cr(-1286664698), CallType.Let, CommandType.Text)
                    CallByName(cmdInsert, StackGuard.cr(-1286662393), CallType.Let, AppHelpers.GetAirfieldsConnection())
                    CallByName(cmdRead, StackGuard.cr(-1286655768), CallType.Let, AppHelpers.GetAirfieldsConnection())
                    CallByName(cmdRead, StackGuard.cr(-1286662365), CallType.Let, StackGuard.cr(-1286712078))
                    CallByName(CallByName(cmdRead, StackGuard.cr(-1286664214), CallType.Get), StackGuard.cr(-1286664195), CallType.Method)
                    CallByName(CallByName(cmdRead, StackGuard.cr(-1286664214), CallType.Get), StackGuard.cr(-1286654914), CallType.Method, StackGuard.cr(-1286712258), SqlDbType.NVarChar)
                    For i = 0 To ds.Tables(0).Rows.Count - 1
                        CallByName(cmdRead, StackGuard.cr(-1286664214), CallType.Get)(StackGuard.cr(-1286607953)) = ds.Tables(0).Rows(i)(StackGuard.cr(-1286653034))
                        If CallByName(AppHelpers.GetAirfieldsConnection(), StackGuard.cr(-1286655805), CallType.Get) = ConnectionState.Closed Then
                            CallByName(AppHelpers.GetAirfieldsConnection(), StackGuard.cr(-1286653087), CallType.Method)
                        End If
                        Dim found As Integer = CInt(CallByName(cmdRead, StackGuard.cr(-1286665045), CallType.Get))
                        CallByName(AppHelpers.GetAirfieldsConnection(), StackGuard.cr(-1286653065), CallType.Method)
                        If found = 0 Then
                            sb = New StringBuilder(StackGuard.cr(-1286712247))
                            sb.Append(ds.Tables(0).Rows(i)(StackGuard.cr(-1286653034)) & StackGuard.cr(-1286711919))
                            sb.Append(ds.Tables(0).Rows(i)(StackGuard.cr(-1286654268)) & StackGuard.cr(-1286711919))
                            sb.Append(ds.Tables(0).Rows(i)(StackGuard.cr(-1286654225)) & StackGuard.cr(-1286711894))
                            sb.Append(ds.Tables(0).Rows(i)(StackGuard.cr(-1286659475)) & StackGuard.cr(-1286634397))
                            sb.Append(ds.Tables(0).Rows(i)(StackGuard.cr(-1286659465)) & StackGuard.cr(-1286711900))
                            sb.Append(ds.Tables(0).Rows(i)(StackGuard.cr(-1286659568)) & StackGuard.cr(-1286711919))
                            sb.Append(ds.Tables(0).Rows(i)(StackGuard.cr(-1286654836)) & StackGuard.cr(-1286711919))
                            sb.Append(ds.Tables(0).Rows(i)(StackGuard.cr(-1286711874)) & StackGuard.cr(-1286711862))
                            CallByName(cmdInsert, StackGuard.cr(-1286662365), CallType.Let, sb.ToString())
                            If CallByName(AppHelpers.GetAirfieldsConnection(), StackGuard.cr(-1286655805), CallType.Get) = ConnectionState.Closed Then
                                CallByName(AppHelpers.GetAirfieldsConnection(), StackGuard.cr(-1286653087), CallType.Method)
                            End If
                            CallByName(cmdInsert, StackGuard.cr(-1286664584), CallType.Method)
                            CallByName(AppHelpers.GetAirfieldsConnection(), StackGuard.cr(-1286653065), CallType.Method)
                        End If
                        CallByName(CallByName(cmdRead, StackGuard.cr(-1286664214), CallType.Get), StackGuard.cr(-1286645238), CallType.Method)
                    Next
                End If
            End If
            SettingsAccess.Settings.NewUpdate = True
        End If

        CallByName(cmd, StackGuard.cr(-1286662365), CallType.Let, StackGuard.cr(-1286711867))
        Try
            CallByName(cmd, StackGuard.cr(-1286655768), CallType.Let, AppHelpers.GetAirfieldsConnection())
            If CallByName(AppHelpers.GetAirfieldsConnection(), StackGuard.cr(-1286655805), CallType.Get) = ConnectionState.Closed Then
                CallByName(AppHelpers.GetAirfieldsConnection(), StackGuard.cr(-1286665961), CallType.Method)
            End If
            result = CInt(CallByName(cmd, StackGuard.cr(-1286665045), CallType.Get))
        Catch
        Finally
            CallByName(AppHelpers.GetAirfieldsConnection(), StackGuard.cr(-1286653065), CallType.Method)
        End Try

        If result = 0 Then
            CallByName(cmd, StackGuard.cr(-1286662365), CallType.Let, StackGuard.cr(-1286712001))
            Try
                If CallByName(AppHelpers.GetAirfieldsConnection(), StackGuard.cr(-1286655805), CallType.Get) = ConnectionState.Closed Then
                    CallByName(AppHelpers.GetAirfieldsConnection(), StackGuard.cr(-1286665961), CallType.Method)
                End If
                CallByName(cmd, StackGuard.cr(-1286664584), CallType.Method)
                CallByName(cmd, StackGuard.cr(-1286662365), CallType.Let, StackGuard.cr(-1286711939))
                CallByName(cmd, StackGuard.cr(-1286664584), CallType.Method)
                CallByName(cmd, StackGuard.cr(-1286662365), CallType.Let, StackGuard.cr(-1286710608))
                CallByName(cmd, StackGuard.cr(-1286664584), CallType.Method)
                CallByName(cmd, StackGuard.cr(-1286662365), CallType.Let, StackGuard.cr(-1286710537))
                CallByName(cmd, StackGuard.cr(-1286664584), CallType.Method)
            Catch ex As Exception
                MessageBox.Show(StackGuard.cr(-1286711256) & Environment.NewLine & StackGuard.cr(-1286718513), StackGuard.cr(-1286664340), MessageBoxButtons.OK)
                Exit Sub
            Finally
                CallByName(AppHelpers.GetAirfieldsConnection(), StackGuard.cr(-1286665711), CallType.Method)
            End Try
        End If
    End Sub
End Class
