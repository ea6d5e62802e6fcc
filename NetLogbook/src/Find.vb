' Lets the user pick logbook columns and up to two filter conditions, then lists the matching
' flights and a one-row grid of summed flying times and counts. Find_Load must run first: it
' creates the late-bound command and adapter that Find_Shown and ButGenerate_Click reuse. Columns
' move between ListSource and ListSelected by buttons or by right-button drag, and the order in
' ListSelected becomes the projection handed to JoinView. On Generate, entries in the date range
' are filled together with their aircraft and all airports, linked by two relations, filtered and
' sorted through JoinView, and summed into FGTotal. Chosen columns, criteria and window bounds are
' kept in My.Settings and restored on the next opening.
Imports MyEval.myval
Imports System.reflection
Imports System.Data.Common
Imports System.Windows.Forms

Public Class Find
    ''' <summary>
    ''' Declared without a type, so every member call on it is late-bound; Find_Load creates it and
    ''' it is reused for every query, with Connection and CommandText reset before each use.
    ''' </summary>
    Private SelectCom
    ''' <summary>
    ''' Adapter created in Find_Load; it takes SelectCom as its SelectCommand before each Fill.
    ''' </summary>
    Private logDA
    Private dr1, dr2 As DataRelation
    Private ds As DataSet
    Private jv As JoinView
    ''' <summary>
    ''' Left at its default, it is filled by Find_Shown with the earliest atd. Because it is public,
    ''' a value set before the form is shown is kept and used as the start date.
    ''' </summary>
    Public FirstDate As Date = Nothing
    ''' <summary>
    ''' Set by the CbField1 handler: FieldName1 is the column that the first condition tests, and
    ''' Quotes1 says whether its value is wrapped in single quotes.
    ''' </summary>
    Private Quotes1 As Boolean = False
    Private FieldName1 As String
    Private Quotes2 As Boolean = False
    Private FieldName2 As String
    ''' <summary>
    ''' Holds the list a drag started from only while DoDragDrop runs. DragOver uses it to accept
    ''' only drags from these lists, and MoveItem removes the item from it.
    ''' </summary>
    Private m_dragsource As ListBox = Nothing
    ''' <summary>
    ''' Nineteen header captions, indexes 0 to 18, one for each FGTotal column.
    ''' </summary>
    Private tl(18) As String
    ''' <summary>
    ''' The grid last right-clicked, read by the copy menu handlers and cleared after each copy.
    ''' </summary>
    Private FG As DataGridView

    ''' <summary>
    ''' Builds the result in order: a new DataSet, the two relations, the projection string, the
    ''' filter string, the JoinView bound to dgDetails, the saved settings, and the totals row.
    ''' </summary>
    Private Sub ButGenerate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButGenerate.Click
        'Check if any more entries remain in the Display List
        Dim i As Integer
        ' Duration sums go through MinToStr4fig for display, while takeoff and landing counts stay
        ' integers.
        Dim DP1, DP1S, DP2, DD, NP1, NP1S, NP2, ND, IFR, Other, Xctry, InstD, InstN As Double
        Dim TOday, TOnight, LAday, LAnight As Integer
        ' Runs backwards so RemoveAt does not shift items that are still to be checked.
        For i = ListSelected.Items.Count - 1 To 0 Step -1
            If ListSelected.Items(i).ToString.Trim = "" Then ListSelected.Items.RemoveAt(i)
        Next
        If ListSelected.Items.Count = 0 Then
            MsgBox("Select some display Columns", MsgBoxStyle.OkOnly, "Error")
            Exit Sub
        End If

        ' Log entries come from LogEntryCon and airports from SecureCon, so the shared command
        ' must be pointed at the right connection before each Fill.
        SelectCom.Connection = LogEntryCon
        ds = New DataSet()
        ds.Clear()
        'Select Log according to Dates and addd Airports for dept/dest
        SelectCom.CommandText = "SELECT aircraft.*, log_entry.* FROM (Log_Entry inner join aircraft on log_entry.reg=aircraft.registration) where atd>=@FDate and ata<=@TDate and substring ([registration],1,5) <> 'Multi' and  substring ([registration],1,6) <> 'Single' order by atd;"
        SelectCom.Parameters.Clear()
        SelectCom.Parameters.Add("@FDate", FromDate.Value)
        SelectCom.Parameters.Add("@TDate", ToDate.Value)
        logDA.SelectCommand = SelectCom
        ' The Log_Entry table holds the aircraft and log_entry columns side by side, and the
        ' projection and BaseRow lookups below use those column names.
        logDA.Fill(ds, "Log_Entry")

        SelectCom.Connection = SecureCon
        SelectCom.CommandText = "SELECT * from AIRPORTS;"
        logDA.SelectCommand = SelectCom
        'Select Log according to Dates and addd Airports for dept/dest
        logDA.Fill(ds, "Airports")

        ' Each click builds a new DataSet, so these relation names never collide. The relations
        ' are made without constraints, so a FromID or ToID with no matching Ident does not make
        ' Add throw. The names must match the DeptRelation and DestRelation
        ' prefixes used in Proj.
        dr1 = New DataRelation("DeptRelation", ds.Tables("Airports").Columns("Ident"), ds.Tables("Log_Entry").Columns("FromID"), False)
        ds.Relations.Add(dr1)
        dr2 = New DataRelation("DestRelation", ds.Tables("Airports").Columns("Ident"), ds.Tables("Log_Entry").Columns("ToID"), False)
        ds.Relations.Add(dr2)
        ' Collects one "expression alias" pair per chosen column, separated by commas, in the
        ' order shown in ListSelected.
        Dim Proj As String = ""
        For i = 0 To ListSelected.Items.Count - 1
            Dim Item As String = ListSelected.Items.Item(i).ToString
            ' Turns a display label into the column JoinView should read and the alias it shows.
            ' For example, "Departure ICAO" becomes "DeptRelation.ICAO Dept_ICAO", which reads
            ' ICAO from the airport row matched through FromID. A label with no case here is
            ' passed on unchanged as a column name.
            Select Case Item
                Case "P1 Name"
                    Item = "P1 P1_Name"
                Case "P2 Name"
                    Item = "P2 P2_Name"
                Case "Departure ICAO"
                    Item = "DeptRelation.ICAO Dept_ICAO"
                Case "Departure IATA"
                    Item = "DeptRelation.IATA Dept_IATA"
                Case "Departure FAA"
                    Item = "DeptRelation.FAA Dept_FAA"
                Case "Departure Short Name"
                    Item = "DeptRelation.SName Dept_Short_Name"
                Case "Departure Name"
                    Item = "DeptRelation.AName Dept_Name"

                Case "Destination ICAO"
                    Item = "DestRelation.ICAO Dest_ICAO"
                Case "Destination IATA"
                    Item = "DestRelation.IATA Dest_IATA"
                Case "Destination FAA"
                    Item = "DestRelation.FAA Dest_FAA"
                Case "Destination Short Name"
                    Item = "DestRelation.SName Dest_Short_Name"
                Case "Destination Name"
                    Item = "DestRelation.AName Dest_Name"

                Case "Registration"
                    Item = "registration Registration"
                Case "Make"
                    Item = "make Make"
                Case "Engine Number"
                    Item = "EngNo Engine_Number"
                ' Here the label already is the column name, so no alias is added.
                Case "Category"
                    Item = "Category"
                Case "Class"
                    Item = "Class"
                Case "Use"
                    Item = "Use"
                Case "Crew"
                    Item = "Crew"
                Case "MTOM"
                    Item = "mtom MTOM"
                Case "Engine Type"
                    Item = "EngType Engine_Type"
                Case "Engine Model"
                    Item = "EngModel Engine_Model"
                Case "Engine Size"
                    Item = "EngSize Engine_Size"
                Case "Propeller"
                    Item = "Prop Propeller"
                Case "Undercarriage"
                    Item = "UC Undercarriage"
                Case "Wing Number"
                    Item = "WingNo Wing_Number"
                Case "Wing Shape"
                    Item = "WingShape Wing_Shape"
                Case "Wing Position"
                    Item = "WingPosn Wing_Position"
                Case "Instruments"
                    Item = "Instruments"
                Case "Pressurised"
                    Item = "Press Pressurised"

                Case "Approach"
                    Item = "App Approach"
                Case "Remarks"
                    Item = "remarks Remarks"
                Case "ATA"
                    Item = "ata ATA"
                Case "ATD"
                    Item = "atd ATD"

            End Select
            Proj = Proj & Item & ", "
        Next


        ' Drops the trailing ", ". The empty-list check above ensures there is at least one item,
        ' so for "atd ATD, remarks Remarks, " this leaves "atd ATD, remarks Remarks".
        Proj = Mid$(Proj, 1, Len(Proj) - 2)
        'Quotes will be required for strings
        If Me.TxtValue1.Text.StartsWith("""") Then Me.TxtValue1.Text = Me.TxtValue1.Text.Remove(0, 1)
        If Me.TxtValue2.Text.StartsWith("""") Then Me.TxtValue2.Text = Me.TxtValue2.Text.Remove(0, 1)
        If Me.TxtValue1.Text.EndsWith("""") Then Me.TxtValue1.Text = Me.TxtValue1.Text.Remove(Me.TxtValue1.TextLength - 1, 1)
        If Me.TxtValue2.Text.EndsWith("""") Then Me.TxtValue2.Text = Me.TxtValue2.Text.Remove(Me.TxtValue2.TextLength - 1, 1)
        ' Stays empty unless field 1, comparison 1 and value 1 are all set. For example,
        ' registration, "=" and G-ABCD give "registration='G-ABCD'". The second condition is
        ' appended only when the combiner and all three of its own parts are filled, giving
        ' something like "registration='G-ABCD' AND MTOM>5700".
        Dim Critr As String = ""
        ' FieldName1 is empty when the CbField1 text matched none of the labels in its handler,
        ' and then no filter is applied at all.
        If FieldName1 <> "" Then
            If Me.CbComp1.Text <> "" Then
                If Me.TxtValue1.Text <> "" Then
                    If Quotes1 = True Then
                        Critr = FieldName1 & Me.CbComp1.Text & "'" & Me.TxtValue1.Text & "'"
                    Else
                        Critr = FieldName1 & Me.CbComp1.Text & Me.TxtValue1.Text
                    End If
                    If Me.CbCombine.Text <> "" Then
                        If FieldName2 <> "" Then
                            If Me.CbComp2.Text <> "" Then
                                If Me.TxtValue2.Text <> "" Then
                                    Critr = Critr & " " & CbCombine.Text & " "
                                    If Quotes2 = True Then
                                        Critr = Critr & FieldName2 & Me.CbComp2.Text & "'" & Me.TxtValue2.Text & "'"
                                    Else
                                        Critr = Critr & FieldName2 & Me.CbComp2.Text & Me.TxtValue2.Text
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If

        Try

            ' JoinView receives the base table, the projection, the filter and the sort column
            ' atd. Any exception raised while building or binding it, saving settings or summing
            ' is shown by the Catch below and ends the handler.
            jv = New JoinView(ds.Tables("Log_Entry"), Proj, Critr, "atd")
            dgDetails.DataMember = ""
            dgDetails.DataSource = jv
            Dim Item As String
            Try
                ' A failing Clear is ignored so that the rest of the settings are still saved.
                My.Settings.FindSelectedFields.Clear()
            Catch
            End Try
            ' Saves the chosen columns in display order, and Find_Shown moves them back into
            ' ListSelected in the same order.
            For Each Item In ListSelected.Items
                My.Settings.FindSelectedFields.Add(Item)
            Next
            My.Settings.FindName1 = CbField1.Text
            My.Settings.FindName2 = CbField2.Text
            My.Settings.FindComp1 = CbComp1.Text
            My.Settings.FindComp2 = CbComp2.Text
            My.Settings.FindVal1 = TxtValue1.Text
            My.Settings.FindVal2 = TxtValue2.Text
            My.Settings.FindComb = CbCombine.Text
            My.Settings.Save()
            Label4.Text = "Total Found :" & dgDetails.RowCount
            'Calculate Total SubTotals
            For i = 0 To jv.List.Count - 1
                Dim drv As JoinViewRow = CType(jv.List(i), JoinViewRow)
                DP1 = DP1 + drv.BaseRow("dp1")
                DP1S = DP1S + drv.BaseRow("dp1s")
                DP2 = DP2 + drv.BaseRow("dp2")
                DD = DD + drv.BaseRow("dd")
                NP1 = NP1 + drv.BaseRow("np1")
                NP1S = NP1S + drv.BaseRow("np1s")
                NP2 = NP2 + drv.BaseRow("np2")
                ND = ND + drv.BaseRow("nd")
                IFR = IFR + drv.BaseRow("IFR")
                Other = Other + drv.BaseRow("other")
                Xctry = Xctry + drv.BaseRow("Xctry")
                InstD = InstD + drv.BaseRow("InstD")
                InstN = InstN + drv.BaseRow("InstN")
                TOday = TOday + drv.BaseRow("TOday")
                TOnight = TOnight + drv.BaseRow("TOnight")
                LAday = LAday + drv.BaseRow("LAday")
                LAnight = LAnight + drv.BaseRow("LAnight")
            Next
            ' Setting the count to 0 and then 1 discards the previous totals and leaves a single
            ' empty row to fill.
            FGTotal.RowCount = 0
            FGTotal.RowCount = 1
            ' Cell positions follow the tl captions set in Find_Load. Cells 4 and 9 hold the day
            ' and night sums of the four role columns, so DP1 of 90, DP2 of 30 and zero for the
            ' others gives MinToStr4fig(120) in cell 4.
            FGTotal.Rows(0).Cells(0).Value = MinToStr4fig(DP1)
            FGTotal.Rows(0).Cells(1).Value = MinToStr4fig(DP1S)
            FGTotal.Rows(0).Cells(2).Value = MinToStr4fig(DP2)
            FGTotal.Rows(0).Cells(3).Value = MinToStr4fig(DD)
            FGTotal.Rows(0).Cells(4).Value = MinToStr4fig(DP1 + DP1S + DP2 + DD)
            FGTotal.Rows(0).Cells(5).Value = MinToStr4fig(NP1)
            FGTotal.Rows(0).Cells(6).Value = MinToStr4fig(NP1S)
            FGTotal.Rows(0).Cells(7).Value = MinToStr4fig(NP2)
            FGTotal.Rows(0).Cells(8).Value = MinToStr4fig(ND)
            FGTotal.Rows(0).Cells(9).Value = MinToStr4fig(NP1 + NP1S + NP2 + ND)
            FGTotal.Rows(0).Cells(10).Value = MinToStr4fig(IFR)
            FGTotal.Rows(0).Cells(11).Value = MinToStr4fig(Other)
            ' Counts are written as plain integer text, not through MinToStr4fig.
            FGTotal.Rows(0).Cells(12).Value = TOday.ToString("")
            FGTotal.Rows(0).Cells(13).Value = TOnight.ToString("")
            FGTotal.Rows(0).Cells(14).Value = LAday.ToString("")
            FGTotal.Rows(0).Cells(15).Value = LAnight.ToString("")
            FGTotal.Rows(0).Cells(16).Value = MinToStr4fig(Xctry)
            FGTotal.Rows(0).Cells(17).Value = MinToStr4fig(InstD)
            FGTotal.Rows(0).Cells(18).Value = MinToStr4fig(InstN)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly, "Error")
            Exit Sub
        End Try

    End Sub

    Private Sub Find_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'needs to know if the window is maximized since we want to convert it back to 'normal' to find its non-maximized position, then save that
        If Me.WindowState = FormWindowState.Normal Then
            My.Settings.FindLocation = Me.Location
            My.Settings.FindSize = Me.Size
        Else
            My.Settings.FindLocation = Me.RestoreBounds.Location
            My.Settings.FindSize = Me.RestoreBounds.Size
        End If
        My.Settings.Save()

    End Sub

    ''' <summary>
    ''' Restores the saved bounds, creates the data objects by type name, wires both lists for drag
    ''' and drop, and lays out the 19 totals columns with fixed headings.
    ''' </summary>
    Private Sub Find_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Location = My.Settings.FindLocation
        Me.Size = My.Settings.FindSize

        ' Created through asm35 by type name, so the command and adapter are only reached through
        ' late binding.
        SelectCom = asm35.CreateInstance("System.Data.SqlServerCe.SqlCeCommand")
        logDA = asm35.CreateInstance("System.Data.SqlServerCe.SqlCeDataAdapter")
        Me.ListSource.AllowDrop = True
        Me.ListSelected.AllowDrop = True
        ' Both lists share the same four handlers, and sender tells them which list raised the
        ' event.
        AddHandler Me.ListSource.MouseDown, AddressOf List_MouseDown
        AddHandler Me.ListSource.DragDrop, AddressOf List_DragDrop
        AddHandler Me.ListSource.DragOver, AddressOf List_DragOver
        AddHandler Me.ListSource.DragLeave, AddressOf List_DragLeave

        AddHandler Me.ListSelected.MouseDown, AddressOf List_MouseDown
        AddHandler Me.ListSelected.DragDrop, AddressOf List_DragDrop
        AddHandler Me.ListSelected.DragOver, AddressOf List_DragOver
        AddHandler Me.ListSelected.DragLeave, AddressOf List_DragLeave
        ' Each heading has two lines joined by vbCrLf; single-word headings end with vbCrLf.
        tl(0) = "Day" & vbCrLf & "PIC"
        tl(1) = "Day" & vbCrLf & "PICUS"
        tl(2) = "Day" & vbCrLf & "P2"
        tl(3) = "Day" & vbCrLf & "PUT"
        tl(4) = "Day" & vbCrLf & "Total"
        tl(5) = "Night" & vbCrLf & "PIC"
        tl(6) = "Night" & vbCrLf & "PICUS"
        tl(7) = "Night" & vbCrLf & "P2"
        tl(8) = "Night" & vbCrLf & "PUT"
        tl(9) = "Night" & vbCrLf & "Total"
        tl(10) = "IFR" & vbCrLf
        tl(11) = "Other" & vbCrLf
        tl(12) = "Day" & vbCrLf & "Takeoffs"
        tl(13) = "Night" & vbCrLf & "Takeoffs"
        tl(14) = "Day" & vbCrLf & "Landings"
        tl(15) = "Night" & vbCrLf & "Landings"
        tl(16) = "X-Country" & vbCrLf
        tl(17) = "Day" & vbCrLf & "Instructor"
        tl(18) = "Night" & vbCrLf & "Instructor"
        Dim i As Integer
        ' Nineteen columns, matching tl indexes 0 to 18, non-sortable, 60 pixels wide.
        FGTotal.ColumnCount = 19
        For i = 0 To 18
            FGTotal.Columns(i).HeaderCell.Value = tl(i)
            FGTotal.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
            FGTotal.Columns(i).Width = 60
        Next

    End Sub

    ''' <summary>
    ''' Maps the chosen label to a column name and a quote flag for the first condition. MTOM and
    ''' Engine Number are written without quotes. Any other label leaves FieldName1 empty, which
    ''' turns filtering off in Generate.
    ''' </summary>
    Private Sub CbField1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CbField1.SelectedIndexChanged
        'Called when name1 changed
        FieldName1 = ""
        Quotes1 = False
        Dim Itm As String = Me.CbField1.Text
        Select Case Itm
            Case "Make"
                Quotes1 = True
                FieldName1 = "Make"
            Case "Registration"
                Quotes1 = True
                FieldName1 = "registration"
            Case "MTOM"
                Quotes1 = False
                FieldName1 = "MTOM"
            Case "P1 Name"
                Quotes1 = True
                FieldName1 = "P1"
            Case "P2 Name"
                Quotes1 = True
                FieldName1 = "P2"
            Case "Engine Number"
                Quotes1 = False
                FieldName1 = "EngNo"
            Case "Category"
                Quotes1 = True
                FieldName1 = "Category"
            Case "Class"
                Quotes1 = True
                FieldName1 = "Class"
            Case "Use"
                Quotes1 = True
                FieldName1 = "Use"
            Case "Crew"
                Quotes1 = True
                FieldName1 = "Crew"
            Case "Engine Type"
                Quotes1 = True
                FieldName1 = "EngType"
            Case "Engine Model"
                Quotes1 = True
                FieldName1 = "EngModel"
            Case "Engine Size"
                Quotes1 = True
                FieldName1 = "EngSize"
            Case "Propeller"
                Quotes1 = True
                FieldName1 = "Prop"
            Case "Undercarriage"
                Quotes1 = True
                FieldName1 = "UC"
            Case "Wing Number"
                Quotes1 = True
                FieldName1 = "WingNo"
            Case "Wing Shape"
                Quotes1 = True
                FieldName1 = "WingShape"
            Case "Wing Position"
                Quotes1 = True
                FieldName1 = "WingPosn"
            Case "Instruments"
                Quotes1 = True
                FieldName1 = "Instruments"
            Case "Pressurised"
                Quotes1 = True
                FieldName1 = "Press"
            Case "Approach"
                Quotes1 = True
                FieldName1 = "App"
            Case "Remarks"
                Quotes1 = True
                FieldName1 = "remarks"
        End Select


    End Sub
    ''' <summary>
    ''' Only the right button starts a drag, leaving the left button for normal selection. Clicking
    ''' below the last item gives index -1 and starts nothing. DoDragDrop returns only when the drop
    ''' has been handled, so m_dragsource is still set while MoveItem runs and is cleared
    ''' afterwards.
    ''' </summary>
    Private Sub List_MouseDown( _
            ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)

        Dim lst As ListBox
        Dim dropEffect As DragDropEffects

        If e.Button = Windows.Forms.MouseButtons.Right Then
            lst = sender
            lst.SelectedIndex = lst.IndexFromPoint(e.X, e.Y)
            If lst.SelectedIndex >= 0 Then
                m_dragsource = lst
                Me.Cursor = Cursors.Hand
                dropEffect = lst.DoDragDrop( _
                    lst.SelectedItem.ToString, DragDropEffects.Move)
                m_dragsource = Nothing
                Me.Cursor = Cursors.Default
            End If
        End If
    End Sub

    ''' <summary>
    ''' The insertion position is not taken from the drop point but from the target's SelectedIndex,
    ''' which List_DragOver keeps on the item under the pointer.
    ''' </summary>
    Private Sub List_DragDrop( _
            ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs)

        Dim drop_target As ListBox = sender
        MoveItem(e.Data.GetData( _
            DataFormats.Text).ToString, m_dragsource, drop_target, e.X, e.Y)
    End Sub

    ''' <summary>
    ''' Inserts txt before the selected item of the target, or appends it when nothing is selected,
    ''' then removes the original from the source list.
    ''' </summary>
    Private Sub MoveItem( _
            ByVal txt As String, _
            ByVal drag_source As ListBox, _
            ByVal drop_target As ListBox, _
            ByVal x As Integer, _
            ByVal y As Integer)

        ' See where to insert the dragged item. 
        Dim new_index As Integer = drop_target.SelectedIndex
        ' An index of -1 means the pointer was not over an item, so the text goes to the end, and
        ' Add returns its new index.
        If new_index < 0 Then
            new_index = drop_target.Items.Add(txt)
        Else
            drop_target.Items.Insert(new_index, txt)
        End If
        drop_target.SelectedIndex = new_index

        ' Remove the dragged item from the old list. 
        If drag_source Is drop_target Then
            ' This is the same control. Adjust the index
            ' in case we just added an item before
            ' the one that we need to delete.
            Dim item_num As Integer = _
                 drag_source.FindStringExact(txt)
            ' FindStringExact finds the first match. If that is the copy just inserted, searching
            ' again from it finds the original. For example, with A,B,C, dropping C on A gives
            ' C,A,B,C; the first match is 0, the new index, so the search from 0 finds 3, and
            ' removing it leaves C,A,B.
            If item_num = new_index Then
                item_num = _
                    drag_source.FindStringExact(txt, _
                    item_num)
            End If
            ' Dropping A on C in A,B,C gives A,B,A,C; the first match 0 differs from new index 2,
            ' so index 0 is removed, leaving B,A,C.
            drag_source.Items.RemoveAt(item_num)
        Else
            ' This is a different control.
            ' Simply remove the item.
            drag_source.Items.Remove(txt)
        End If
    End Sub

    ''' <summary>
    ''' Accepts only drags begun in one of these lists; any other drag keeps the default effect and
    ''' is refused. The screen point is converted to client coordinates to find and select the item
    ''' under the pointer, which sets where MoveItem will insert.
    ''' </summary>
    Private Sub List_DragOver( _
            ByVal sender As Object, _
            ByVal e As System.Windows.Forms.DragEventArgs)
        If m_dragsource IsNot Nothing Then
            e.Effect = DragDropEffects.Move
            ' Get the item under the drag point.
            Dim lst As ListBox = sender
            Dim pt As Point = lst.PointToClient( _
                  New Point(e.X, e.Y))
            Dim item_num As Integer = _
                  lst.IndexFromPoint(pt.X, pt.Y)
            lst.SelectedIndex = item_num
        End If
    End Sub

    ''' <summary>
    ''' Clears the selection when a drag leaves a list so that no earlier index is kept as an
    ''' insertion point.
    ''' </summary>
    Private Sub List_DragLeave( _
            ByVal sender As Object, ByVal e As System.EventArgs)

        ' Deselect.
        Dim lst As ListBox = sender
        lst.SelectedIndex = -1
    End Sub

    ''' <summary>
    ''' Copies every selected item, then removes them from the end backwards, because SelectedItems
    ''' shrinks as items are removed.
    ''' </summary>
    Private Sub ButSel1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButSel1.Click
        Dim cnt As Integer
        If ListSource.SelectedIndex <> -1 Then
            For cnt = 0 To ListSource.SelectedItems.Count - 1
                ListSelected.Items.Add(ListSource.SelectedItems.Item(cnt).ToString)
            Next
            For cnt = ListSource.SelectedItems.Count - 1 To 0 Step -1
                ListSource.Items.Remove(ListSource.SelectedItems(cnt))
            Next
        End If
    End Sub

    ''' <summary>
    ''' Works only with a single selection. An index below 1 means nothing is selected (-1) or the
    ''' item is already at the top (0).
    ''' </summary>
    Private Sub ButMoveUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButMoveUp.Click
        If Me.ListSelected.SelectedItems.Count > 1 Then Exit Sub
        Dim i As Integer
        i = Me.ListSelected.SelectedIndex
        If i < 1 Then Exit Sub
        Dim Txt As String = Me.ListSelected.SelectedItem.ToString

        ListSelected.Items.RemoveAt(i)
        ListSelected.Items.Insert(i - 1, Txt)
        Me.ListSelected.SelectedIndex = i - 1
    End Sub

    Private Sub ButMoveDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButMoveDown.Click
        If Me.ListSelected.SelectedItems.Count > 1 Then Exit Sub
        Dim i As Integer
        i = Me.ListSelected.SelectedIndex
        ' The last item cannot move down, and -1 means nothing is selected.
        If i > Me.ListSelected.Items.Count - 2 Then Exit Sub
        If i < 0 Then Exit Sub
        Dim Txt As String = Me.ListSelected.SelectedItem.ToString
        ListSelected.Items.RemoveAt(i)
        ListSelected.Items.Insert(i + 1, Txt)
        Me.ListSelected.SelectedIndex = i + 1
    End Sub

    ''' <summary>
    ''' Returns the selected items to ListSource, appending them at its end and removing them
    ''' backwards as in ButSel1_Click.
    ''' </summary>
    Private Sub ButUSel1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButUSel1.Click
        Dim cnt As Integer
        If ListSelected.SelectedIndex <> -1 Then
            For cnt = 0 To ListSelected.SelectedItems.Count - 1
                ListSource.Items.Add(ListSelected.SelectedItems.Item(cnt).ToString)
            Next
            For cnt = ListSelected.SelectedItems.Count - 1 To 0 Step -1
                ListSelected.Items.Remove(ListSelected.SelectedItems(cnt))
            Next
        End If
    End Sub

    ''' <summary>
    ''' Moves every item to ListSelected, keeping their order, then empties ListSource from the end.
    ''' </summary>
    Private Sub ButSelAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButSelAll.Click
        Dim cnt As Integer
        If ListSource.Items.Count < 1 Then Exit Sub
        For cnt = 0 To ListSource.Items.Count - 1
            ListSelected.Items.Add(ListSource.Items.Item(cnt).ToString)
        Next
        For cnt = ListSource.Items.Count - 1 To 0 Step -1
            ListSource.Items.Remove(ListSource.Items(cnt))
        Next
    End Sub

    ''' <summary>
    ''' Moves every item back to ListSource, keeping their order, then empties ListSelected from the
    ''' end.
    ''' </summary>
    Private Sub ButUSelAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButUSelAll.Click
        Dim cnt As Integer
        If ListSelected.Items.Count < 1 Then Exit Sub
        For cnt = 0 To ListSelected.Items.Count - 1
            ListSource.Items.Add(ListSelected.Items.Item(cnt).ToString)
        Next
        For cnt = ListSelected.Items.Count - 1 To 0 Step -1
            ListSelected.Items.Remove(ListSelected.Items(cnt))
        Next
    End Sub

    ''' <summary>
    ''' Same label-to-column map as the CbField1 handler, feeding the second condition.
    ''' </summary>
    Private Sub CbField2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CbField2.SelectedIndexChanged
        FieldName2 = ""
        Quotes2 = False
        Dim Itm As String = Me.CbField2.Text
        Select Case Itm
            Case "Make"
                Quotes2 = True
                FieldName2 = "Make"
            Case "Registration"
                Quotes2 = True
                FieldName2 = "registration"
            Case "MTOM"
                Quotes2 = False
                FieldName2 = "MTOM"
            Case "P1 Name"
                Quotes2 = True
                FieldName2 = "P1"
            Case "P2 Name"
                Quotes2 = True
                FieldName2 = "P2"
            Case "Engine Number"
                Quotes2 = False
                FieldName2 = "EngNo"
            Case "Category"
                Quotes2 = True
                FieldName2 = "Category"
            Case "Class"
                Quotes2 = True
                FieldName2 = "Class"
            Case "Use"
                Quotes2 = True
                FieldName2 = "Use"
            Case "Crew"
                Quotes2 = True
                FieldName2 = "Crew"
            Case "Engine Type"
                Quotes2 = True
                FieldName2 = "EngType"
            Case "Engine Model"
                Quotes2 = True
                FieldName2 = "EngModel"
            Case "Engine Size"
                Quotes2 = True
                FieldName2 = "EngSize"
            Case "Propeller"
                Quotes2 = True
                FieldName2 = "Prop"
            Case "Undercarriage"
                Quotes2 = True
                FieldName2 = "UC"
            Case "Wing Number"
                Quotes2 = True
                FieldName2 = "WingNo"
            Case "Wing Shape"
                Quotes2 = True
                FieldName2 = "WingShape"
            Case "Wing Position"
                Quotes2 = True
                FieldName2 = "WingPosn"
            Case "Instruments"
                Quotes2 = True
                FieldName2 = "Instruments"
            Case "Pressurised"
                Quotes2 = True
                FieldName2 = "Press"
            Case "Approach"
                Quotes2 = True
                FieldName2 = "App"
            Case "Remarks"
                Quotes2 = True
                FieldName2 = "remarks"
        End Select


    End Sub

    ''' <summary>
    ''' Runs after Find_Load, which created SelectCom. It sets the default start date, restores the
    ''' saved columns, and either restores the saved criteria or runs Generate at once.
    ''' </summary>
    Private Sub Find_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown

        SelectCom.Connection = LogEntryCon
        ' Ascending order with top (1) returns the earliest departure time.
        SelectCom.CommandText = "SELECT top (1) atd FROM Log_Entry ORDER BY atd;"
        SelectCom.CommandType = CommandType.Text
        SelectCom.Connection = LogEntryCon
        ds = New DataSet()
        ' ExecuteScalar needs an open connection, which is closed again right after.
        LogEntryCon.Open()
        ' Queries only while FirstDate still holds its default, so a date set before showing is
        ' kept.
        If FirstDate = Nothing Then
            FirstDate = SelectCom.ExecuteScalar
        End If
        LogEntryCon.Close()
        ' Any earlier date is raised to 1 January 1900 before it is given to FromDate.
        If FirstDate < #1/1/1900# Then FirstDate = #1/1/1900#
        FromDate.Value = FirstDate
        Dim Item As String
        Try
            ' Moves each saved column from ListSource to ListSelected in saved order; any failure
            ' here is ignored and the form still opens.
            For Each Item In My.Settings.FindSelectedFields
                ListSource.Items.Remove(Item)
                ListSelected.Items.Add(Item)
            Next
        Catch
        End Try
        ' An empty CbField1 gets the saved criteria and waits for the user; when CbField1 already
        ' has text, Generate runs at once.
        If CbField1.Text = "" Then
            CbField1.Text = My.Settings.FindName1
            CbField2.Text = My.Settings.FindName2
            CbComp1.Text = My.Settings.FindComp1
            CbComp2.Text = My.Settings.FindComp2
            TxtValue1.Text = My.Settings.FindVal1
            TxtValue2.Text = My.Settings.FindVal2
            CbCombine.Text = My.Settings.FindComb
        Else
            ButGenerate.PerformClick()
        End If
    End Sub


    ''' <summary>
    ''' A right-click on a grid with rows opens the CopyGrid menu and records this grid in FG for
    ''' the copy items.
    ''' </summary>
    Private Sub dgDetails_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgDetails.MouseDown
        Try
            If e.Button = Windows.Forms.MouseButtons.Right Then
                If dgDetails.Rows.Count > 0 Then
                    CopyGrid.Show(sender, e.Location)
                    FG = dgDetails
                End If
            End If
        Catch ex As Exception
            FG = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Same as the dgDetails handler, but for the totals grid.
    ''' </summary>
    Private Sub FGTotal_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles FGTotal.MouseDown
        Try
            If e.Button = Windows.Forms.MouseButtons.Right Then
                If FGTotal.Rows.Count > 0 Then
                    CopyGrid.Show(sender, e.Location)
                    FG = FGTotal
                End If
            End If
        Catch ex As Exception
            FG = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Copies the cells currently selected in the recorded grid; any failure, such as FG being
    ''' Nothing, is ignored.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        Try
            Clipboard.SetDataObject(FG.GetClipboardContent)
            FG = Nothing
        Catch
        End Try
    End Sub

    Private Sub CopyAllDataToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyAllDataToolStripMenuItem.Click
        Try
            ' Selects every cell first so the whole grid is copied.
            FG.SelectAll()
            Clipboard.SetDataObject(FG.GetClipboardContent)
            FG = Nothing
        Catch
        End Try
    End Sub

End Class
