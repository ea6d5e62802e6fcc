' Stand-in for Outlook (ProgId Outlook.Application), a host program not on this machine: a calendar
' that keeps the appointments saved in it for as long as the process runs, with the members the program calls.
Imports System.Runtime.InteropServices

Namespace Outlook

    <ProgId("Outlook.Application")>
    Public Class Application
        ' One store for the process, so each new Application sees what an earlier one saved.
        Private Shared ReadOnly Folders As New Dictionary(Of Integer, MAPIFolder)

        ' Only the MAPI namespace exists.
        Public Function GetNamespace(Type As String) As [NameSpace]
            If Type <> "MAPI" Then Throw New ArgumentException("Unknown namespace " & Type)
            Return New [NameSpace](Me)
        End Function

        Friend Function Folder(FolderType As Integer) As MAPIFolder
            SyncLock Folders
                If Not Folders.ContainsKey(FolderType) Then Folders(FolderType) = New MAPIFolder()
                Return Folders(FolderType)
            End SyncLock
        End Function

        ' 1 is an appointment, which Save files in the calendar (folder 9).
        Public Function CreateItem(ItemType As Integer) As AppointmentItem
            If ItemType <> 1 Then Throw New NotSupportedException("Item type " & ItemType)
            Return New AppointmentItem(Folder(9))
        End Function
    End Class

    Public Class [NameSpace]
        Private ReadOnly _app As Application

        Friend Sub New(app As Application)
            _app = app
        End Sub

        Public Function GetDefaultFolder(FolderType As Integer) As MAPIFolder
            Return _app.Folder(FolderType)
        End Function
    End Class

    Public Class MAPIFolder
        Public ReadOnly Property Items As New Items()
    End Class

    Public Class Items
        Friend ReadOnly List As New List(Of AppointmentItem)

        Public ReadOnly Property Count As Integer
            Get
                Return List.Count
            End Get
        End Property

        ' Outlook counts items from 1.
        Default Public ReadOnly Property Item(Index As Integer) As AppointmentItem
            Get
                Return List(Index - 1)
            End Get
        End Property
    End Class

    Public Class AppointmentItem
        Private ReadOnly _folder As MAPIFolder

        Friend Sub New(folder As MAPIFolder)
            _folder = folder
        End Sub

        Public Property Subject As String = ""
        Public Property Body As String = ""
        Public Property Location As String = ""
        Public Property Start As Date
        Public Property AllDayEvent As Boolean
        Public Property ReminderSet As Boolean
        Public Property ReminderPlaySound As Boolean
        Public Property IsOnlineMeeting As Boolean

        Public Sub Save()
            SyncLock _folder.Items.List
                If Not _folder.Items.List.Contains(Me) Then _folder.Items.List.Add(Me)
            End SyncLock
        End Sub

        Public Sub Delete()
            SyncLock _folder.Items.List
                _folder.Items.List.Remove(Me)
            End SyncLock
        End Sub
    End Class

End Namespace
