Imports System.ComponentModel

''' <summary>
''' The rows of a DataTable that pass a filter, in a sort order, with the columns named in a list:
''' "column header" takes the row's own column, "Relation.column header" the column of the row's
''' parent through that relation. A grid binds to it; List holds a JoinViewRow for each row shown.
''' </summary>
Public Class JoinView
    Implements IListSource

    Public ReadOnly List As New ArrayList
    Private ReadOnly view As New DataTable

    Public Sub New(ByVal table As DataTable, ByVal columns As String, ByVal filter As String, ByVal sort As String)
        Dim sources As New ArrayList
        For Each part As String In columns.Split(","c)
            Dim words() As String = part.Trim.Split(" "c)
            Dim source() As String = words(0).Split("."c)
            Dim relation As String = If(source.Length > 1, source(0), "")
            Dim column As String = source(source.Length - 1)
            Dim owner As DataTable = If(relation = "", table, table.DataSet.Relations(relation).ParentTable)
            view.Columns.Add(words(words.Length - 1), owner.Columns(column).DataType)
            sources.Add(New String() {relation, column})
        Next
        For Each item As DataRowView In New DataView(table, filter, sort, DataViewRowState.CurrentRows)
            Dim values(sources.Count - 1) As Object
            For i As Integer = 0 To sources.Count - 1
                Dim source() As String = CType(sources(i), String())
                Dim row As DataRow = If(source(0) = "", item.Row, item.Row.GetParentRow(source(0)))
                values(i) = If(row Is Nothing, DBNull.Value, row(source(1)))
            Next
            view.Rows.Add(values)
            List.Add(New JoinViewRow(item.Row))
        Next
    End Sub

    Public ReadOnly Property ContainsListCollection As Boolean Implements IListSource.ContainsListCollection
        Get
            Return False
        End Get
    End Property

    Public Function GetList() As IList Implements IListSource.GetList
        Return view.DefaultView
    End Function
End Class

''' <summary>One row of a JoinView: BaseRow is the row of the underlying table.</summary>
Public Class JoinViewRow
    Public ReadOnly BaseRow As DataRow

    Public Sub New(ByVal row As DataRow)
        BaseRow = row
    End Sub
End Class
