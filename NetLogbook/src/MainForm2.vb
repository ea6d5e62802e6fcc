' Keeps RefreshButtonClick attached to the Click event of the current active menu item, detaching
' it from the item being replaced.
Imports System.Runtime.CompilerServices

Partial Public NotInheritable Class MainForm2
    Inherits Form

    Private _activeMenuItem As ToolStripMenuItem

    <MethodImpl(MethodImplOptions.Synchronized)>
    Friend Sub SetActiveMenuItem(item As ToolStripMenuItem)
        Dim handler As New EventHandler(AddressOf RefreshButtonClick)
        Dim current As ToolStripMenuItem = _activeMenuItem
        If current IsNot Nothing Then
            ' A new delegate for the same method and form instance compares equal, so this removes
            ' the handler added earlier.
            RemoveHandler current.Click, handler
        End If
        ' Passing Nothing just detaches the previous item.
        _activeMenuItem = item
        current = _activeMenuItem
        If current IsNot Nothing Then
            AddHandler current.Click, handler
        End If
    End Sub

End Class
